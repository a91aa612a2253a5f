Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Collections.Generic
Imports System.Reflection
Imports System.ComponentModel
Imports System


<DatabaseAttribute(Name:="stickerDB")>  _
Public Class ImportAnagraficaDataContext
    Inherits System.Data.Linq.DataContext
    
    Private Shared mappingSource As System.Data.Linq.Mapping.MappingSource = New AttributeMappingSource
    
    Public Sub New()
        MyBase.New(My.MySettings.Default.stickerDBConnectionString, mappingSource)
    End Sub
    
    Public Sub New(ByVal connection As String)
        MyBase.New(connection, mappingSource)
    End Sub
    
    Public Sub New(ByVal connection As System.Data.IDbConnection)
        MyBase.New(connection, mappingSource)
    End Sub
    
    Public Sub New(ByVal connection As String, ByVal mappingSource As System.Data.Linq.Mapping.MappingSource)
        MyBase.New(connection, mappingSource)
    End Sub
    
    Public Sub New(ByVal connection As System.Data.IDbConnection, ByVal mappingSource As System.Data.Linq.Mapping.MappingSource)
        MyBase.New(connection, mappingSource)
    End Sub
    
    <FunctionAttribute(Name:="dbo.getContatore")>  _
    Public Function getContatore(<Parameter(DbType:="NVarChar(50)")> ByVal tabella As String) As Integer
        Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), tabella)
        Return CType(result.ReturnValue,Integer)
    End Function
End Class

<DatabaseAttribute(Name:="stickerDB")>  _
Public Class ModuliPDFDataContext
    Inherits System.Data.Linq.DataContext
    
    Private Shared mappingSource As System.Data.Linq.Mapping.MappingSource = New AttributeMappingSource
    
    Public Sub New()
        MyBase.New(My.MySettings.Default.stickerDBConnectionString, mappingSource)
    End Sub
    
    Public Sub New(ByVal connection As String)
        MyBase.New(connection, mappingSource)
    End Sub
    
    Public Sub New(ByVal connection As System.Data.IDbConnection)
        MyBase.New(connection, mappingSource)
    End Sub
    
    Public Sub New(ByVal connection As String, ByVal mappingSource As System.Data.Linq.Mapping.MappingSource)
        MyBase.New(connection, mappingSource)
    End Sub
    
    Public Sub New(ByVal connection As System.Data.IDbConnection, ByVal mappingSource As System.Data.Linq.Mapping.MappingSource)
        MyBase.New(connection, mappingSource)
    End Sub
    
    Public ReadOnly Property CampiProduzione() As System.Data.Linq.Table(Of CampiProduzione)
        Get
            Return Me.GetTable(Of CampiProduzione)
        End Get
    End Property
    
    Public ReadOnly Property MappaModuli() As System.Data.Linq.Table(Of MappaModuli)
        Get
            Return Me.GetTable(Of MappaModuli)
        End Get
    End Property
    
    Public ReadOnly Property ModuliPDF() As System.Data.Linq.Table(Of ModuliPDF)
        Get
            Return Me.GetTable(Of ModuliPDF)
        End Get
    End Property
    
    Public ReadOnly Property GestionaleModuli() As System.Data.Linq.Table(Of GestionaleModuli)
        Get
            Return Me.GetTable(Of GestionaleModuli)
        End Get
    End Property
    
    Public ReadOnly Property GestionaleKit() As System.Data.Linq.Table(Of GestionaleKit)
        Get
            Return Me.GetTable(Of GestionaleKit)
        End Get
    End Property
    
    Public ReadOnly Property GestionaleStabilimento() As System.Data.Linq.Table(Of GestionaleStabilimento)
        Get
            Return Me.GetTable(Of GestionaleStabilimento)
        End Get
    End Property
    
    <FunctionAttribute(Name:="dbo.getCampoTraduzione")>  _
    Public Function getCampoTraduzione(<Parameter(Name:="Tabella", DbType:="NVarChar(50)")> ByVal tabella As String, <Parameter(Name:="Traduzione", DbType:="NVarChar(50)")> ByVal traduzione As String, <Parameter(Name:="Lingua", DbType:="NVarChar(50)")> ByVal lingua As String, <Parameter(Name:="Campo", DbType:="NVarChar(50)")> ByRef campo As String) As Integer
        Dim result As IExecuteResult = Me.ExecuteMethodCall(Me, CType(MethodInfo.GetCurrentMethod,MethodInfo), tabella, traduzione, lingua, campo)
        campo = CType(result.GetParameterValue(3),String)
        Return CType(result.ReturnValue,Integer)
    End Function
End Class

<TableAttribute(Name:="dbo.TraduzioneCampo")>  _
Public Class CampiProduzione
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
    
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
    
    Private _Tabella As String
    
    Private _Campo As String
    
    Private _Lingua As String
    
    Private _Traduzione As String
    
    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    
    Public Sub New()
        MyBase.New
    End Sub
    
    <ColumnAttribute(Storage:="_Tabella", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false, IsPrimaryKey:=true)>  _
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
    
    <ColumnAttribute(Storage:="_Campo", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false, IsPrimaryKey:=true)>  _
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
    
    <ColumnAttribute(Storage:="_Lingua", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false, IsPrimaryKey:=true)>  _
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
    
    <ColumnAttribute(Storage:="_Traduzione", DbType:="NVarChar(50)")>  _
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

<TableAttribute(Name:="dbo.MappaModuli")>  _
Public Class MappaModuli
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
    
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
    
    Private _ID As Integer
    
    Private _CampoModulo As String
    
    Private _CampoInterno As String
    
    Private _ModuliPDF As EntityRef(Of ModuliPDF)
    
    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    
    Public Sub New()
        MyBase.New
        Me._ModuliPDF = New EntityRef(Of ModuliPDF)
    End Sub
    
    <ColumnAttribute(Storage:="_ID", DbType:="Int NOT NULL", IsPrimaryKey:=true)>  _
    Public Property ID() As Integer
        Get
            Return Me._ID
        End Get
        Set
            If ((Me._ID = value)  _
                        = false) Then
                If Me._ModuliPDF.HasLoadedOrAssignedValue Then
                    Throw New ForeignKeyReferenceAlreadyHasValueException
                End If
                Me.SendPropertyChanging
                Me._ID = value
                Me.SendPropertyChanged("ID")
            End If
        End Set
    End Property
    
    <ColumnAttribute(Storage:="_CampoModulo", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false, IsPrimaryKey:=true)>  _
    Public Property CampoModulo() As String
        Get
            Return Me._CampoModulo
        End Get
        Set
            If (String.Equals(Me._CampoModulo, value) = false) Then
                Me.SendPropertyChanging
                Me._CampoModulo = value
                Me.SendPropertyChanged("CampoModulo")
            End If
        End Set
    End Property
    
    <ColumnAttribute(Storage:="_CampoInterno", DbType:="NVarChar(50)")>  _
    Public Property CampoInterno() As String
        Get
            Return Me._CampoInterno
        End Get
        Set
            If (String.Equals(Me._CampoInterno, value) = false) Then
                Me.SendPropertyChanging
                Me._CampoInterno = value
                Me.SendPropertyChanged("CampoInterno")
            End If
        End Set
    End Property
    
    <AssociationAttribute(Name:="ModuliPDF_MappaModuli", Storage:="_ModuliPDF", ThisKey:="ID", OtherKey:="ID", IsForeignKey:=true)>  _
    Public Property ModuliPDF() As ModuliPDF
        Get
            Return Me._ModuliPDF.Entity
        End Get
        Set
            Dim previousValue As ModuliPDF = Me._ModuliPDF.Entity
            If (Object.Equals(previousValue, value)  _
                        = false)  _
                        OrElse (Me._ModuliPDF.HasLoadedOrAssignedValue = false) Then
                Me.SendPropertyChanging
                If (Not (previousValue) Is Nothing) Then
                    Me._ModuliPDF.Entity = Nothing
                    previousValue.MappaModuli.Remove(Me)
                End If
                Me._ModuliPDF.Entity = value
                If (Not (value) Is Nothing) Then
                    value.MappaModuli.Add(Me)
                    Me._ID = value.ID
                Else
                    Me._ID = CType(Nothing,Integer)
                End If
                Me.SendPropertyChanged("ModuliPDF")
            End If
        End Set
    End Property
    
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

<TableAttribute(Name:="dbo.ModuliPDF")>  _
Public Class ModuliPDF
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
    
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
    
    Private _ID As Integer
    
    Private _Modulo As String
    
    Private _PathPDF As String
    
    Private _DatiPDF As System.Data.Linq.Binary
    
    Private _Formato As String
    
    Private _Note As String
    
    Private _UserIns As String
    
    Private _DataIns As Date
    
    Private _UserMod As String
    
    Private _DataMod As System.Nullable(Of Date)
    
    Private _MappaModuli As EntitySet(Of MappaModuli)
    
    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    
    Public Sub New()
        MyBase.New
        Me._MappaModuli = New EntitySet(Of MappaModuli)(AddressOf Me.attach_MappaModuli, AddressOf Me.detach_MappaModuli)
    End Sub
    
    <ColumnAttribute(Storage:="_ID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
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
    
    <ColumnAttribute(Storage:="_Modulo", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false)>  _
    Public Property Modulo() As String
        Get
            Return Me._Modulo
        End Get
        Set
            If (String.Equals(Me._Modulo, value) = false) Then
                Me.SendPropertyChanging
                Me._Modulo = value
                Me.SendPropertyChanged("Modulo")
            End If
        End Set
    End Property
    
    <ColumnAttribute(Storage:="_PathPDF", DbType:="NVarChar(255)")>  _
    Public Property PathPDF() As String
        Get
            Return Me._PathPDF
        End Get
        Set
            If (String.Equals(Me._PathPDF, value) = false) Then
                Me.SendPropertyChanging
                Me._PathPDF = value
                Me.SendPropertyChanged("PathPDF")
            End If
        End Set
    End Property
    
    <ColumnAttribute(Storage:="_DatiPDF", DbType:="Image", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property DatiPDF() As System.Data.Linq.Binary
        Get
            Return Me._DatiPDF
        End Get
        Set
            If (Object.Equals(Me._DatiPDF, value) = false) Then
                Me.SendPropertyChanging
                Me._DatiPDF = value
                Me.SendPropertyChanged("DatiPDF")
            End If
        End Set
    End Property
    
    <ColumnAttribute(Storage:="_Formato", DbType:="NVarChar(5)")>  _
    Public Property Formato() As String
        Get
            Return Me._Formato
        End Get
        Set
            If (String.Equals(Me._Formato, value) = false) Then
                Me.SendPropertyChanging
                Me._Formato = value
                Me.SendPropertyChanged("Formato")
            End If
        End Set
    End Property
    
    <ColumnAttribute(Storage:="_Note", DbType:="NVarChar(255)")>  _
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
    
    <ColumnAttribute(Storage:="_UserIns", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false)>  _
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
    
    <ColumnAttribute(Storage:="_DataIns", DbType:="DateTime NOT NULL")>  _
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
    
    <ColumnAttribute(Storage:="_UserMod", DbType:="NVarChar(50)")>  _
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
    
    <ColumnAttribute(Storage:="_DataMod", DbType:="DateTime")>  _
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
    
    <AssociationAttribute(Name:="ModuliPDF_MappaModuli", Storage:="_MappaModuli", ThisKey:="ID", OtherKey:="ID")>  _
    Public Property MappaModuli() As EntitySet(Of MappaModuli)
        Get
            Return Me._MappaModuli
        End Get
        Set
            Me._MappaModuli.Assign(value)
        End Set
    End Property
    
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
    
    Private Sub attach_MappaModuli(ByVal entity As MappaModuli)
        Me.SendPropertyChanging
        entity.ModuliPDF = Me
    End Sub
    
    Private Sub detach_MappaModuli(ByVal entity As MappaModuli)
        Me.SendPropertyChanging
        entity.ModuliPDF = Nothing
    End Sub
End Class

<TableAttribute(Name:="dbo.GestionaleModuli")>  _
Public Class GestionaleModuli
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
    
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
    
    Private _IDModulo As String
    
    Private _IDStabilimento As String
    
    Private _CodiceSemplice As String
    
    Private _CodiceConKit As String
    
    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    
    Public Sub New()
        MyBase.New
    End Sub
    
    <ColumnAttribute(Storage:="_IDModulo", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false, IsPrimaryKey:=true)>  _
    Public Property IDModulo() As String
        Get
            Return Me._IDModulo
        End Get
        Set
            If (String.Equals(Me._IDModulo, value) = false) Then
                Me.SendPropertyChanging
                Me._IDModulo = value
                Me.SendPropertyChanged("IDModulo")
            End If
        End Set
    End Property
    
    <ColumnAttribute(Storage:="_IDStabilimento", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false, IsPrimaryKey:=true)>  _
    Public Property IDStabilimento() As String
        Get
            Return Me._IDStabilimento
        End Get
        Set
            If (String.Equals(Me._IDStabilimento, value) = false) Then
                Me.SendPropertyChanging
                Me._IDStabilimento = value
                Me.SendPropertyChanged("IDStabilimento")
            End If
        End Set
    End Property
    
    <ColumnAttribute(Storage:="_CodiceSemplice", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false)>  _
    Public Property CodiceSemplice() As String
        Get
            Return Me._CodiceSemplice
        End Get
        Set
            If (String.Equals(Me._CodiceSemplice, value) = false) Then
                Me.SendPropertyChanging
                Me._CodiceSemplice = value
                Me.SendPropertyChanged("CodiceSemplice")
            End If
        End Set
    End Property
    
    <ColumnAttribute(Storage:="_CodiceConKit", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false)>  _
    Public Property CodiceConKit() As String
        Get
            Return Me._CodiceConKit
        End Get
        Set
            If (String.Equals(Me._CodiceConKit, value) = false) Then
                Me.SendPropertyChanging
                Me._CodiceConKit = value
                Me.SendPropertyChanged("CodiceConKit")
            End If
        End Set
    End Property
    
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

<TableAttribute(Name:="dbo.GestionaleKit")>  _
Public Class GestionaleKit
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
    
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
    
    Private _IDStabilimento As String
    
    Private _CodiceKitCliente As String
    
    Private _CodiceKit As String
    
    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    
    Public Sub New()
        MyBase.New
    End Sub
    
    <ColumnAttribute(Storage:="_IDStabilimento", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false, IsPrimaryKey:=true)>  _
    Public Property IDStabilimento() As String
        Get
            Return Me._IDStabilimento
        End Get
        Set
            If (String.Equals(Me._IDStabilimento, value) = false) Then
                Me.SendPropertyChanging
                Me._IDStabilimento = value
                Me.SendPropertyChanged("IDStabilimento")
            End If
        End Set
    End Property
    
    <ColumnAttribute(Storage:="_CodiceKitCliente", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false, IsPrimaryKey:=true)>  _
    Public Property CodiceKitCliente() As String
        Get
            Return Me._CodiceKitCliente
        End Get
        Set
            If (String.Equals(Me._CodiceKitCliente, value) = false) Then
                Me.SendPropertyChanging
                Me._CodiceKitCliente = value
                Me.SendPropertyChanged("CodiceKitCliente")
            End If
        End Set
    End Property
    
    <ColumnAttribute(Storage:="_CodiceKit", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false)>  _
    Public Property CodiceKit() As String
        Get
            Return Me._CodiceKit
        End Get
        Set
            If (String.Equals(Me._CodiceKit, value) = false) Then
                Me.SendPropertyChanging
                Me._CodiceKit = value
                Me.SendPropertyChanged("CodiceKit")
            End If
        End Set
    End Property
    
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
