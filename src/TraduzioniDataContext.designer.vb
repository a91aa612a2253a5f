Option Strict On
Option Explicit On

Imports System
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions
Imports System.Reflection


<Database(Name:="stickerDB")> _
Public Class TraduzioniDataContext
	Inherits System.Data.Linq.DataContext
	
	Private Shared mappingSource As MappingSource = New AttributeMappingSource
	
	Public Sub New()
		MyBase.New(My.MySettings.Default.stickerDBConnectionString, mappingSource)
	End Sub
	
	Public Sub New(ByVal connection As String)
		MyBase.New(connection, mappingSource)
	End Sub
	
	Public Sub New(ByVal connection As System.Data.IDbConnection)
		MyBase.New(connection, mappingSource)
	End Sub
	
	Public Sub New(ByVal connection As String, ByVal mappingSource As MappingSource)
		MyBase.New(connection, mappingSource)
	End Sub
	
	Public Sub New(ByVal connection As System.Data.IDbConnection, ByVal mappingSource As MappingSource)
		MyBase.New(connection, mappingSource)
	End Sub
	
	<FunctionAttribute(Name:="dbo.getTraduzioneCampo")> _
	Public Function getTraduzioneCampo(<Parameter(Name:="Tabella", DbType:="NVarChar(50)")> ByVal tabella As String, <Parameter(Name:="Campo", DbType:="NVarChar(50)")> ByVal campo As String, <Parameter(Name:="Lingua", DbType:="NVarChar(50)")> ByVal lingua As String, <Parameter(Name:="Traduzione", DbType:="NVarChar(50)")> ByRef traduzione As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), tabella, campo, lingua, traduzione)
		traduzione = CType(result.GetParameterValue(3),String)
		Return CType(result.ReturnValue,Integer)
	End Function
End Class
