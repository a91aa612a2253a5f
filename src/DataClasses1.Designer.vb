Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions
Imports System.Reflection


<Global.System.Data.Linq.Mapping.DatabaseAttribute(Name:="StickerDB_Torlano")>  _
Partial Public Class ContatoriMatricoleDataContext
	Inherits System.Data.Linq.DataContext
	
	Private Shared mappingSource As System.Data.Linq.Mapping.MappingSource = New AttributeMappingSource()
	
  #Region "Extensibility Method Definitions"
  Partial Private Sub OnCreated()
  End Sub
  #End Region
	
	Public Sub New()
		MyBase.New(My.MySettings.Default.stickerDBConnectionString, mappingSource)
		OnCreated
	End Sub
	
	Public Sub New(ByVal connection As String)
		MyBase.New(connection, mappingSource)
		OnCreated
	End Sub
	
	Public Sub New(ByVal connection As System.Data.IDbConnection)
		MyBase.New(connection, mappingSource)
		OnCreated
	End Sub
	
	Public Sub New(ByVal connection As String, ByVal mappingSource As System.Data.Linq.Mapping.MappingSource)
		MyBase.New(connection, mappingSource)
		OnCreated
	End Sub
	
	Public Sub New(ByVal connection As System.Data.IDbConnection, ByVal mappingSource As System.Data.Linq.Mapping.MappingSource)
		MyBase.New(connection, mappingSource)
		OnCreated
	End Sub
	
	Public ReadOnly Property Matricole() As System.Data.Linq.Table(Of Matricole)
		Get
			Return Me.GetTable(Of Matricole)
		End Get
	End Property
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.getContatore")>  _
	Public Function getContatore(<Global.System.Data.Linq.Mapping.ParameterAttribute(DbType:="NVarChar(50)")> ByVal tabella As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodBase.GetCurrentMethod,MethodInfo), tabella)
		Return CType(result.ReturnValue,Integer)
	End Function
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.getMatricola")>  _
	Public Function getMatricola(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="ChiaveArticolo", DbType:="NVarChar(50)")> ByVal chiaveArticolo As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="NumeroSettimana", DbType:="Int")> ByVal numeroSettimana As System.Nullable(Of Integer), <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Anno", DbType:="NVarChar(4)")> ByVal anno As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="NumeroDiMatricole", DbType:="Int")> ByVal numeroDiMatricole As System.Nullable(Of Integer)) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodBase.GetCurrentMethod,MethodInfo), chiaveArticolo, numeroSettimana, anno, numeroDiMatricole)
		Return CType(result.ReturnValue,Integer)
	End Function
End Class

<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.Matricole")>  _
Public Class Matricole
	
	Private _ChiaveArticolo As String
	
	Private _NumeroSettimana As System.Nullable(Of Integer)
	
	Private _Anno As String
	
	Private _Contatore As System.Nullable(Of Integer)
	
	Public Sub New()
		MyBase.New
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ChiaveArticolo", DbType:="NVarChar(50)")>  _
	Public Property ChiaveArticolo() As String
		Get
			Return Me._ChiaveArticolo
		End Get
		Set
			If (String.Equals(Me._ChiaveArticolo, value) = false) Then
				Me._ChiaveArticolo = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_NumeroSettimana", DbType:="Int")>  _
	Public Property NumeroSettimana() As System.Nullable(Of Integer)
		Get
			Return Me._NumeroSettimana
		End Get
		Set
			If (Me._NumeroSettimana.Equals(value) = false) Then
				Me._NumeroSettimana = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Anno", DbType:="NVarChar(4)")>  _
	Public Property Anno() As String
		Get
			Return Me._Anno
		End Get
		Set
			If (String.Equals(Me._Anno, value) = false) Then
				Me._Anno = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Contatore", DbType:="Int")>  _
	Public Property Contatore() As System.Nullable(Of Integer)
		Get
			Return Me._Contatore
		End Get
		Set
			If (Me._Contatore.Equals(value) = false) Then
				Me._Contatore = value
			End If
		End Set
	End Property
End Class

<Global.System.Data.Linq.Mapping.DatabaseAttribute(Name:="StickerDB_Torlano")>  _
Partial Public Class EditArticoliDataContext
	Inherits System.Data.Linq.DataContext
	
	Private Shared mappingSource As System.Data.Linq.Mapping.MappingSource = New AttributeMappingSource()
	
  #Region "Extensibility Method Definitions"
  Partial Private Sub OnCreated()
  End Sub
  #End Region
	
	Public Sub New()
		MyBase.New(My.MySettings.Default.stickerDBConnectionString, mappingSource)
		OnCreated
	End Sub
	
	Public Sub New(ByVal connection As String)
		MyBase.New(connection, mappingSource)
		OnCreated
	End Sub
	
	Public Sub New(ByVal connection As System.Data.IDbConnection)
		MyBase.New(connection, mappingSource)
		OnCreated
	End Sub
	
	Public Sub New(ByVal connection As String, ByVal mappingSource As System.Data.Linq.Mapping.MappingSource)
		MyBase.New(connection, mappingSource)
		OnCreated
	End Sub
	
	Public Sub New(ByVal connection As System.Data.IDbConnection, ByVal mappingSource As System.Data.Linq.Mapping.MappingSource)
		MyBase.New(connection, mappingSource)
		OnCreated
	End Sub
	
	Public ReadOnly Property EDTraduzioneCampo() As System.Data.Linq.Table(Of EDTraduzioneCampo)
		Get
			Return Me.GetTable(Of EDTraduzioneCampo)
		End Get
	End Property
	
	Public ReadOnly Property EDEstensioneArticolo() As System.Data.Linq.Table(Of EDEstensioneArticolo)
		Get
			Return Me.GetTable(Of EDEstensioneArticolo)
		End Get
	End Property
	
	Public ReadOnly Property EDAllegati() As System.Data.Linq.Table(Of EDAllegati)
		Get
			Return Me.GetTable(Of EDAllegati)
		End Get
	End Property
	
	Public ReadOnly Property EDArticolo() As System.Data.Linq.Table(Of EDArticolo)
		Get
			Return Me.GetTable(Of EDArticolo)
		End Get
	End Property
	
	Public ReadOnly Property EDStoricoArticolo() As System.Data.Linq.Table(Of EDStoricoArticolo)
		Get
			Return Me.GetTable(Of EDStoricoArticolo)
		End Get
	End Property
	
	Public ReadOnly Property EDCategoriaCampo() As System.Data.Linq.Table(Of EDCategoriaCampo)
		Get
			Return Me.GetTable(Of EDCategoriaCampo)
		End Get
	End Property
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.getTraduzioneCampo")>  _
	Public Function getTraduzioneCampo(<Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Tabella", DbType:="NVarChar(50)")> ByVal tabella As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Campo", DbType:="NVarChar(50)")> ByVal campo As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Lingua", DbType:="NVarChar(50)")> ByVal lingua As String, <Global.System.Data.Linq.Mapping.ParameterAttribute(Name:="Traduzione", DbType:="NVarChar(50)")> ByRef traduzione As String) As Integer
		Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodBase.GetCurrentMethod,MethodInfo), tabella, campo, lingua, traduzione)
		traduzione = CType(result.GetParameterValue(3),String)
		Return CType(result.ReturnValue,Integer)
	End Function
End Class

<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.TraduzioneCampo")>  _
Public Class EDTraduzioneCampo
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	Private _Tabella As String
	
	Private _Campo As String
	
	Private _Lingua As String
	
	Private _Traduzione As String
	
	Public Sub New()
		MyBase.New
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Tabella", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false, IsPrimaryKey:=true)>  _
	Public Property Tabella() As String
		Get
			Return Me._Tabella
		End Get
		Set
			If (String.Equals(Me._Tabella, value) = false) Then
				Me.SendPropertyChanging
				Me._Tabella = value
				Me.SendPropertyChanged("Tabella")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Campo", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false, IsPrimaryKey:=true)>  _
	Public Property Campo() As String
		Get
			Return Me._Campo
		End Get
		Set
			If (String.Equals(Me._Campo, value) = false) Then
				Me.SendPropertyChanging
				Me._Campo = value
				Me.SendPropertyChanged("Campo")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Lingua", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false, IsPrimaryKey:=true)>  _
	Public Property Lingua() As String
		Get
			Return Me._Lingua
		End Get
		Set
			If (String.Equals(Me._Lingua, value) = false) Then
				Me.SendPropertyChanging
				Me._Lingua = value
				Me.SendPropertyChanged("Lingua")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Traduzione", DbType:="NVarChar(50)")>  _
	Public Property Traduzione() As String
		Get
			Return Me._Traduzione
		End Get
		Set
			If (String.Equals(Me._Traduzione, value) = false) Then
				Me.SendPropertyChanging
				Me._Traduzione = value
				Me.SendPropertyChanged("Traduzione")
			End If
		End Set
	End Property

	Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	
	Protected Overridable Sub SendPropertyChanging()
		If (Not (Me.PropertyChangingEvent) Is Nothing) Then
			RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
		End If
	End Sub
	
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
		If (Not (Me.PropertyChangedEvent) Is Nothing) Then
			RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
		End If
	End Sub
End Class

<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.EstensioneArticolo")>  _
Public Class EDEstensioneArticolo
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	Private _ChiaveArticolo As String
	
	Private _E001 As String
	
	Private _E002 As String
	
	Private _E003 As String
	
	Private _E004 As String
	
	Private _E005 As String
	
	Private _E006 As String
	
	Private _E007 As String
	
	Private _E008 As String
	
	Private _E009 As String
	
	Private _E010 As String
	
	Public Sub New()
		MyBase.New
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ChiaveArticolo", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false, IsPrimaryKey:=true)>  _
	Public Property ChiaveArticolo() As String
		Get
			Return Me._ChiaveArticolo
		End Get
		Set
			If (String.Equals(Me._ChiaveArticolo, value) = false) Then
				Me.SendPropertyChanging
				Me._ChiaveArticolo = value
				Me.SendPropertyChanged("ChiaveArticolo")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_E001", DbType:="NVarChar(50)")>  _
	Public Property E001() As String
		Get
			Return Me._E001
		End Get
		Set
			If (String.Equals(Me._E001, value) = false) Then
				Me.SendPropertyChanging
				Me._E001 = value
				Me.SendPropertyChanged("E001")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_E002", DbType:="NVarChar(50)")>  _
	Public Property E002() As String
		Get
			Return Me._E002
		End Get
		Set
			If (String.Equals(Me._E002, value) = false) Then
				Me.SendPropertyChanging
				Me._E002 = value
				Me.SendPropertyChanged("E002")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_E003", DbType:="NVarChar(50)")>  _
	Public Property E003() As String
		Get
			Return Me._E003
		End Get
		Set
			If (String.Equals(Me._E003, value) = false) Then
				Me.SendPropertyChanging
				Me._E003 = value
				Me.SendPropertyChanged("E003")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_E004", DbType:="NVarChar(50)")>  _
	Public Property E004() As String
		Get
			Return Me._E004
		End Get
		Set
			If (String.Equals(Me._E004, value) = false) Then
				Me.SendPropertyChanging
				Me._E004 = value
				Me.SendPropertyChanged("E004")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_E005", DbType:="NVarChar(50)")>  _
	Public Property E005() As String
		Get
			Return Me._E005
		End Get
		Set
			If (String.Equals(Me._E005, value) = false) Then
				Me.SendPropertyChanging
				Me._E005 = value
				Me.SendPropertyChanged("E005")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_E006", DbType:="NVarChar(50)")>  _
	Public Property E006() As String
		Get
			Return Me._E006
		End Get
		Set
			If (String.Equals(Me._E006, value) = false) Then
				Me.SendPropertyChanging
				Me._E006 = value
				Me.SendPropertyChanged("E006")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_E007", DbType:="NVarChar(50)")>  _
	Public Property E007() As String
		Get
			Return Me._E007
		End Get
		Set
			If (String.Equals(Me._E007, value) = false) Then
				Me.SendPropertyChanging
				Me._E007 = value
				Me.SendPropertyChanged("E007")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_E008", DbType:="NVarChar(50)")>  _
	Public Property E008() As String
		Get
			Return Me._E008
		End Get
		Set
			If (String.Equals(Me._E008, value) = false) Then
				Me.SendPropertyChanging
				Me._E008 = value
				Me.SendPropertyChanged("E008")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_E009", DbType:="NVarChar(50)")>  _
	Public Property E009() As String
		Get
			Return Me._E009
		End Get
		Set
			If (String.Equals(Me._E009, value) = false) Then
				Me.SendPropertyChanging
				Me._E009 = value
				Me.SendPropertyChanged("E009")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_E010", DbType:="NVarChar(50)")>  _
	Public Property E010() As String
		Get
			Return Me._E010
		End Get
		Set
			If (String.Equals(Me._E010, value) = false) Then
				Me.SendPropertyChanging
				Me._E010 = value
				Me.SendPropertyChanged("E010")
			End If
		End Set
	End Property

	Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	
	Protected Overridable Sub SendPropertyChanging()
		If (Not (Me.PropertyChangingEvent) Is Nothing) Then
			RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
		End If
	End Sub
	
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
		If (Not (Me.PropertyChangedEvent) Is Nothing) Then
			RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
		End If
	End Sub
End Class

<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.Allegati")>  _
Public Class EDAllegati
	Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
	
	Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
	
	Private _UserIns As String
	
	Private _DataIns As Date
	
	Private _UserMod As String
	
	Private _DataMod As System.Nullable(Of Date)
	
	Private _Stato As String
	
	Private _ID As Integer
	
	Private _ChiaveArticolo As String
	
	Private _NomeDoc As String
	
	Private _TipoDoc As String
	
	Private _LinguaDoc As String
	
	Private _RevisioneDoc As String
	
	Private _PathDoc As String
	
	Private _StatoDoc As System.Nullable(Of Double)
	
	Private _Copie As System.Nullable(Of Integer)
	
	Private _Sequenza As System.Nullable(Of Integer)
	
	Private _Note As String
	
	Private _NumeroDoc As String
	
	Public Sub New()
		MyBase.New
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UserIns", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false)>  _
	Public Property UserIns() As String
		Get
			Return Me._UserIns
		End Get
		Set
			If (String.Equals(Me._UserIns, value) = false) Then
				Me.SendPropertyChanging
				Me._UserIns = value
				Me.SendPropertyChanged("UserIns")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DataIns", DbType:="DateTime NOT NULL")>  _
	Public Property DataIns() As Date
		Get
			Return Me._DataIns
		End Get
		Set
			If ((Me._DataIns = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._DataIns = value
				Me.SendPropertyChanged("DataIns")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UserMod", DbType:="NVarChar(50)")>  _
	Public Property UserMod() As String
		Get
			Return Me._UserMod
		End Get
		Set
			If (String.Equals(Me._UserMod, value) = false) Then
				Me.SendPropertyChanging
				Me._UserMod = value
				Me.SendPropertyChanged("UserMod")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DataMod", DbType:="DateTime")>  _
	Public Property DataMod() As System.Nullable(Of Date)
		Get
			Return Me._DataMod
		End Get
		Set
			If (Me._DataMod.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._DataMod = value
				Me.SendPropertyChanged("DataMod")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Stato", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false)>  _
	Public Property Stato() As String
		Get
			Return Me._Stato
		End Get
		Set
			If (String.Equals(Me._Stato, value) = false) Then
				Me.SendPropertyChanging
				Me._Stato = value
				Me.SendPropertyChanged("Stato")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
	Public Property ID() As Integer
		Get
			Return Me._ID
		End Get
		Set
			If ((Me._ID = value)  _
						= false) Then
				Me.SendPropertyChanging
				Me._ID = value
				Me.SendPropertyChanged("ID")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ChiaveArticolo", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false)>  _
	Public Property ChiaveArticolo() As String
		Get
			Return Me._ChiaveArticolo
		End Get
		Set
			If (String.Equals(Me._ChiaveArticolo, value) = false) Then
				Me.SendPropertyChanging
				Me._ChiaveArticolo = value
				Me.SendPropertyChanged("ChiaveArticolo")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_NomeDoc", DbType:="NVarChar(255)")>  _
	Public Property NomeDoc() As String
		Get
			Return Me._NomeDoc
		End Get
		Set
			If (String.Equals(Me._NomeDoc, value) = false) Then
				Me.SendPropertyChanging
				Me._NomeDoc = value
				Me.SendPropertyChanged("NomeDoc")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TipoDoc", DbType:="NVarChar(255)")>  _
	Public Property TipoDoc() As String
		Get
			Return Me._TipoDoc
		End Get
		Set
			If (String.Equals(Me._TipoDoc, value) = false) Then
				Me.SendPropertyChanging
				Me._TipoDoc = value
				Me.SendPropertyChanged("TipoDoc")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LinguaDoc", DbType:="NVarChar(255)")>  _
	Public Property LinguaDoc() As String
		Get
			Return Me._LinguaDoc
		End Get
		Set
			If (String.Equals(Me._LinguaDoc, value) = false) Then
				Me.SendPropertyChanging
				Me._LinguaDoc = value
				Me.SendPropertyChanged("LinguaDoc")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RevisioneDoc", DbType:="NVarChar(255)")>  _
	Public Property RevisioneDoc() As String
		Get
			Return Me._RevisioneDoc
		End Get
		Set
			If (String.Equals(Me._RevisioneDoc, value) = false) Then
				Me.SendPropertyChanging
				Me._RevisioneDoc = value
				Me.SendPropertyChanged("RevisioneDoc")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PathDoc", DbType:="NVarChar(255)")>  _
	Public Property PathDoc() As String
		Get
			Return Me._PathDoc
		End Get
		Set
			If (String.Equals(Me._PathDoc, value) = false) Then
				Me.SendPropertyChanging
				Me._PathDoc = value
				Me.SendPropertyChanged("PathDoc")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_StatoDoc", DbType:="Float")>  _
	Public Property StatoDoc() As System.Nullable(Of Double)
		Get
			Return Me._StatoDoc
		End Get
		Set
			If (Me._StatoDoc.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._StatoDoc = value
				Me.SendPropertyChanged("StatoDoc")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Copie", DbType:="Int")>  _
	Public Property Copie() As System.Nullable(Of Integer)
		Get
			Return Me._Copie
		End Get
		Set
			If (Me._Copie.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Copie = value
				Me.SendPropertyChanged("Copie")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Sequenza", DbType:="Int")>  _
	Public Property Sequenza() As System.Nullable(Of Integer)
		Get
			Return Me._Sequenza
		End Get
		Set
			If (Me._Sequenza.Equals(value) = false) Then
				Me.SendPropertyChanging
				Me._Sequenza = value
				Me.SendPropertyChanged("Sequenza")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Note", DbType:="NVarChar(255)")>  _
	Public Property Note() As String
		Get
			Return Me._Note
		End Get
		Set
			If (String.Equals(Me._Note, value) = false) Then
				Me.SendPropertyChanging
				Me._Note = value
				Me.SendPropertyChanged("Note")
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_NumeroDoc", DbType:="NVarChar(50)")>  _
	Public Property NumeroDoc() As String
		Get
			Return Me._NumeroDoc
		End Get
		Set
			If (String.Equals(Me._NumeroDoc, value) = false) Then
				Me.SendPropertyChanging
				Me._NumeroDoc = value
				Me.SendPropertyChanged("NumeroDoc")
			End If
		End Set
	End Property

	Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
	
	Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
	
	Protected Overridable Sub SendPropertyChanging()
		If (Not (Me.PropertyChangingEvent) Is Nothing) Then
			RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
		End If
	End Sub
	
	Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
		If (Not (Me.PropertyChangedEvent) Is Nothing) Then
			RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
		End If
	End Sub
End Class
