' A LINQ to SQL DataContext over the database named stickerDB, exposing the DesVar rows as a
' queryable, updatable table of EDDesVar objects.
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.ComponentModel
Imports System.Linq.Expressions
<Global.System.Data.Linq.Mapping.DatabaseAttribute(Name:="stickerDB")>  _
Public Class EditDesvarDataContext
    Inherits Global.System.Data.Linq.DataContext
    
    ''' <summary>
    ''' Built once and shared by every instance that does not pass its own mapping source, so the
    ''' attribute mapping is not rebuilt per context.
    ''' </summary>
    Private Shared mappingSource As Global.System.Data.Linq.Mapping.MappingSource = New Global.System.Data.Linq.Mapping.AttributeMappingSource
    
    Public Sub New()
        MyBase.New(My.MySettings.Default.stickerDBConnectionString, mappingSource)
    End Sub
    
    Public Sub New(ByVal connection As String)
        MyBase.New(connection, mappingSource)
    End Sub
    
    Public Sub New(ByVal connection As System.Data.IDbConnection)
        MyBase.New(connection, mappingSource)
    End Sub
    
    ''' <summary>
    ''' The parameter named mappingSource hides the shared field, so the caller's mapping source is
    ''' used here.
    ''' </summary>
    Public Sub New(ByVal connection As String, ByVal mappingSource As System.Data.Linq.Mapping.MappingSource)
        MyBase.New(connection, mappingSource)
    End Sub
    
    Public Sub New(ByVal connection As System.Data.IDbConnection, ByVal mappingSource As System.Data.Linq.Mapping.MappingSource)
        MyBase.New(connection, mappingSource)
    End Sub
    
    Public ReadOnly Property EDDesVar() As System.Data.Linq.Table(Of EDDesVar)
        Get
            ' Queries, InsertOnSubmit and DeleteOnSubmit on this table take effect only when
            ' SubmitChanges is called on the same context.
            Return Me.GetTable(Of EDDesVar)
        End Get
    End Property
End Class
