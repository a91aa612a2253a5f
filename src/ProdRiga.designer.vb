Imports System.ComponentModel
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions



<Table(Name:="dbo.ProdRiga")>  _
Public Class ProdRiga
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
    
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
    
    Private _UserIns As String
    
    Private _DataIns As Date
    
    Private _UserMod As String
    
    Private _DataMod As System.Nullable(Of Date)
    
    Private _IDProduzione As System.Nullable(Of Integer)
    
    Private _ID As Integer
    
    Private _ChiaveArticolo As String
    
    Private _Stato As System.Nullable(Of Integer)
    
    Private _R001 As String
    
    Private _R002 As String
    
    Private _R003 As String
    
    Private _R004 As String
    
    Private _R005 As String
    
    Private _R006 As String
    
    Private _R007 As String
    
    Private _R008 As String
    
    Private _R009 As String
    
    Private _R010 As String
    
    Private _R011 As String
    
    Private _R012 As String
    
    Private _R013 As String
    
    Private _R014 As String
    
    Private _R015 As String
    
    Private _R016 As String
    
    Private _R017 As String
    
    Private _R018 As String
    
    Private _R019 As String
    
    Private _R020 As String
    
    Private _R021 As String
    
    Private _R022 As String
    
    Private _R023 As String
    
    Private _R024 As String
    
    Private _R025 As String
    
    Private _R026 As String
    
    Private _R027 As String
    
    Private _R028 As String
    
    Private _R029 As String
    
    Private _R030 As String
    
    Private _R031 As String
    
    Private _R032 As String
    
    Private _R033 As String
    
    Private _R034 As String
    
    Private _R035 As String
    
    Private _R036 As String
    
    Private _R037 As String
    
    Private _R038 As String
    
    Private _R039 As String
    
    Private _R040 As String
    
    Private _R041 As String
    
    Private _R042 As String
    
    Private _R043 As String
    
    Private _R044 As String
    
    Private _R045 As String
    
    Private _R046 As String
    
    Private _R047 As String
    
    Private _R048 As String
    
    Private _R049 As String
    
    Private _R050 As String
    
    Private _R051 As String
    
    Private _R052 As String
    
    Private _R053 As String
    
    Private _R054 As String
    
    Private _R055 As String
    
    Private _R056 As String
    
    Private _R057 As String
    
    Private _R058 As String
    
    Private _R059 As String
    
    Private _ProdDettaglio As EntitySet(Of ProdDettaglio)
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me._ProdDettaglio = New EntitySet(Of ProdDettaglio)(AddressOf Me.attach_ProdDettaglio, AddressOf Me.detach_ProdDettaglio)
    End Sub
    
    <Column(Storage:="_UserIns", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false)>  _
    Public Property UserIns() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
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
    
    <Column(Storage:="_DataIns", DbType:="SmallDateTime NOT NULL")>  _
    Public Property DataIns() As Date
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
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
    
    <Column(Storage:="_UserMod", DbType:="NVarChar(50)")>  _
    Public Property UserMod() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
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
    
    <Column(Storage:="_DataMod", DbType:="DateTime")>  _
    Public Property DataMod() As System.Nullable(Of Date)
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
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
    
    <Column(Storage:="_IDProduzione", DbType:="Int")>  _
    Public Property IDProduzione() As System.Nullable(Of Integer)
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._IDProduzione
        End Get
        Set
            If (Me._IDProduzione.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._IDProduzione = value
                Me.SendPropertyChanged("IDProduzione")
            End If
        End Set
    End Property
    
    <Column(Storage:="_ID", DbType:="Int NOT NULL", IsPrimaryKey:=true)>  _
    Public Property ID() As Integer
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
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
    
    <Column(Storage:="_ChiaveArticolo", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false)>  _
    Public Property ChiaveArticolo() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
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
    
    <Column(Storage:="_Stato", DbType:="Int")>  _
    Public Property Stato() As System.Nullable(Of Integer)
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._Stato
        End Get
        Set
            If (Me._Stato.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Stato = value
                Me.SendPropertyChanged("Stato")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R001", DbType:="NVarChar(50)")>  _
    Public Property R001() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R001
        End Get
        Set
            If (String.Equals(Me._R001, value) = false) Then
                Me.SendPropertyChanging
                Me._R001 = value
                Me.SendPropertyChanged("R001")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R002", DbType:="NVarChar(50)")>  _
    Public Property R002() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R002
        End Get
        Set
            If (String.Equals(Me._R002, value) = false) Then
                Me.SendPropertyChanging
                Me._R002 = value
                Me.SendPropertyChanged("R002")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R003", DbType:="NVarChar(50)")>  _
    Public Property R003() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R003
        End Get
        Set
            If (String.Equals(Me._R003, value) = false) Then
                Me.SendPropertyChanging
                Me._R003 = value
                Me.SendPropertyChanged("R003")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R004", DbType:="NVarChar(50)")>  _
    Public Property R004() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R004
        End Get
        Set
            If (String.Equals(Me._R004, value) = false) Then
                Me.SendPropertyChanging
                Me._R004 = value
                Me.SendPropertyChanged("R004")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R005", DbType:="NVarChar(50)")>  _
    Public Property R005() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R005
        End Get
        Set
            If (String.Equals(Me._R005, value) = false) Then
                Me.SendPropertyChanging
                Me._R005 = value
                Me.SendPropertyChanged("R005")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R006", DbType:="NVarChar(50)")>  _
    Public Property R006() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R006
        End Get
        Set
            If (String.Equals(Me._R006, value) = false) Then
                Me.SendPropertyChanging
                Me._R006 = value
                Me.SendPropertyChanged("R006")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R007", DbType:="NVarChar(50)")>  _
    Public Property R007() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R007
        End Get
        Set
            If (String.Equals(Me._R007, value) = false) Then
                Me.SendPropertyChanging
                Me._R007 = value
                Me.SendPropertyChanged("R007")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R008", DbType:="NVarChar(50)")>  _
    Public Property R008() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R008
        End Get
        Set
            If (String.Equals(Me._R008, value) = false) Then
                Me.SendPropertyChanging
                Me._R008 = value
                Me.SendPropertyChanged("R008")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R009", DbType:="NVarChar(50)")>  _
    Public Property R009() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R009
        End Get
        Set
            If (String.Equals(Me._R009, value) = false) Then
                Me.SendPropertyChanging
                Me._R009 = value
                Me.SendPropertyChanged("R009")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R010", DbType:="NVarChar(50)")>  _
    Public Property R010() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R010
        End Get
        Set
            If (String.Equals(Me._R010, value) = false) Then
                Me.SendPropertyChanging
                Me._R010 = value
                Me.SendPropertyChanged("R010")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R011", DbType:="NVarChar(50)")>  _
    Public Property R011() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R011
        End Get
        Set
            If (String.Equals(Me._R011, value) = false) Then
                Me.SendPropertyChanging
                Me._R011 = value
                Me.SendPropertyChanged("R011")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R012", DbType:="NVarChar(50)")>  _
    Public Property R012() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R012
        End Get
        Set
            If (String.Equals(Me._R012, value) = false) Then
                Me.SendPropertyChanging
                Me._R012 = value
                Me.SendPropertyChanged("R012")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R013", DbType:="NVarChar(50)")>  _
    Public Property R013() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R013
        End Get
        Set
            If (String.Equals(Me._R013, value) = false) Then
                Me.SendPropertyChanging
                Me._R013 = value
                Me.SendPropertyChanged("R013")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R014", DbType:="NVarChar(50)")>  _
    Public Property R014() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R014
        End Get
        Set
            If (String.Equals(Me._R014, value) = false) Then
                Me.SendPropertyChanging
                Me._R014 = value
                Me.SendPropertyChanged("R014")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R015", DbType:="NVarChar(50)")>  _
    Public Property R015() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R015
        End Get
        Set
            If (String.Equals(Me._R015, value) = false) Then
                Me.SendPropertyChanging
                Me._R015 = value
                Me.SendPropertyChanged("R015")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R016", DbType:="NVarChar(50)")>  _
    Public Property R016() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R016
        End Get
        Set
            If (String.Equals(Me._R016, value) = false) Then
                Me.SendPropertyChanging
                Me._R016 = value
                Me.SendPropertyChanged("R016")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R017", DbType:="NVarChar(50)")>  _
    Public Property R017() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R017
        End Get
        Set
            If (String.Equals(Me._R017, value) = false) Then
                Me.SendPropertyChanging
                Me._R017 = value
                Me.SendPropertyChanged("R017")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R018", DbType:="NVarChar(50)")>  _
    Public Property R018() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R018
        End Get
        Set
            If (String.Equals(Me._R018, value) = false) Then
                Me.SendPropertyChanging
                Me._R018 = value
                Me.SendPropertyChanged("R018")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R019", DbType:="NVarChar(50)")>  _
    Public Property R019() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R019
        End Get
        Set
            If (String.Equals(Me._R019, value) = false) Then
                Me.SendPropertyChanging
                Me._R019 = value
                Me.SendPropertyChanged("R019")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R020", DbType:="NVarChar(50)")>  _
    Public Property R020() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R020
        End Get
        Set
            If (String.Equals(Me._R020, value) = false) Then
                Me.SendPropertyChanging
                Me._R020 = value
                Me.SendPropertyChanged("R020")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R021", DbType:="NVarChar(50)")>  _
    Public Property R021() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R021
        End Get
        Set
            If (String.Equals(Me._R021, value) = false) Then
                Me.SendPropertyChanging
                Me._R021 = value
                Me.SendPropertyChanged("R021")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R022", DbType:="NVarChar(50)")>  _
    Public Property R022() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R022
        End Get
        Set
            If (String.Equals(Me._R022, value) = false) Then
                Me.SendPropertyChanging
                Me._R022 = value
                Me.SendPropertyChanged("R022")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R023", DbType:="NVarChar(50)")>  _
    Public Property R023() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R023
        End Get
        Set
            If (String.Equals(Me._R023, value) = false) Then
                Me.SendPropertyChanging
                Me._R023 = value
                Me.SendPropertyChanged("R023")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R024", DbType:="NVarChar(50)")>  _
    Public Property R024() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R024
        End Get
        Set
            If (String.Equals(Me._R024, value) = false) Then
                Me.SendPropertyChanging
                Me._R024 = value
                Me.SendPropertyChanged("R024")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R025", DbType:="NVarChar(50)")>  _
    Public Property R025() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R025
        End Get
        Set
            If (String.Equals(Me._R025, value) = false) Then
                Me.SendPropertyChanging
                Me._R025 = value
                Me.SendPropertyChanged("R025")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R026", DbType:="NVarChar(50)")>  _
    Public Property R026() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R026
        End Get
        Set
            If (String.Equals(Me._R026, value) = false) Then
                Me.SendPropertyChanging
                Me._R026 = value
                Me.SendPropertyChanged("R026")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R027", DbType:="NVarChar(50)")>  _
    Public Property R027() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R027
        End Get
        Set
            If (String.Equals(Me._R027, value) = false) Then
                Me.SendPropertyChanging
                Me._R027 = value
                Me.SendPropertyChanged("R027")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R028", DbType:="NVarChar(50)")>  _
    Public Property R028() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R028
        End Get
        Set
            If (String.Equals(Me._R028, value) = false) Then
                Me.SendPropertyChanging
                Me._R028 = value
                Me.SendPropertyChanged("R028")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R029", DbType:="NVarChar(50)")>  _
    Public Property R029() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R029
        End Get
        Set
            If (String.Equals(Me._R029, value) = false) Then
                Me.SendPropertyChanging
                Me._R029 = value
                Me.SendPropertyChanged("R029")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R030", DbType:="NVarChar(50)")>  _
    Public Property R030() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R030
        End Get
        Set
            If (String.Equals(Me._R030, value) = false) Then
                Me.SendPropertyChanging
                Me._R030 = value
                Me.SendPropertyChanged("R030")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R031", DbType:="NVarChar(50)")>  _
    Public Property R031() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R031
        End Get
        Set
            If (String.Equals(Me._R031, value) = false) Then
                Me.SendPropertyChanging
                Me._R031 = value
                Me.SendPropertyChanged("R031")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R032", DbType:="NVarChar(50)")>  _
    Public Property R032() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R032
        End Get
        Set
            If (String.Equals(Me._R032, value) = false) Then
                Me.SendPropertyChanging
                Me._R032 = value
                Me.SendPropertyChanged("R032")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R033", DbType:="NVarChar(50)")>  _
    Public Property R033() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R033
        End Get
        Set
            If (String.Equals(Me._R033, value) = false) Then
                Me.SendPropertyChanging
                Me._R033 = value
                Me.SendPropertyChanged("R033")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R034", DbType:="NVarChar(50)")>  _
    Public Property R034() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R034
        End Get
        Set
            If (String.Equals(Me._R034, value) = false) Then
                Me.SendPropertyChanging
                Me._R034 = value
                Me.SendPropertyChanged("R034")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R035", DbType:="NVarChar(50)")>  _
    Public Property R035() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R035
        End Get
        Set
            If (String.Equals(Me._R035, value) = false) Then
                Me.SendPropertyChanging
                Me._R035 = value
                Me.SendPropertyChanged("R035")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R036", DbType:="NVarChar(50)")>  _
    Public Property R036() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R036
        End Get
        Set
            If (String.Equals(Me._R036, value) = false) Then
                Me.SendPropertyChanging
                Me._R036 = value
                Me.SendPropertyChanged("R036")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R037", DbType:="NVarChar(50)")>  _
    Public Property R037() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R037
        End Get
        Set
            If (String.Equals(Me._R037, value) = false) Then
                Me.SendPropertyChanging
                Me._R037 = value
                Me.SendPropertyChanged("R037")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R038", DbType:="NVarChar(50)")>  _
    Public Property R038() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R038
        End Get
        Set
            If (String.Equals(Me._R038, value) = false) Then
                Me.SendPropertyChanging
                Me._R038 = value
                Me.SendPropertyChanged("R038")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R039", DbType:="NVarChar(50)")>  _
    Public Property R039() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R039
        End Get
        Set
            If (String.Equals(Me._R039, value) = false) Then
                Me.SendPropertyChanging
                Me._R039 = value
                Me.SendPropertyChanged("R039")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R040", DbType:="NVarChar(50)")>  _
    Public Property R040() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R040
        End Get
        Set
            If (String.Equals(Me._R040, value) = false) Then
                Me.SendPropertyChanging
                Me._R040 = value
                Me.SendPropertyChanged("R040")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R041", DbType:="NVarChar(50)")>  _
    Public Property R041() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R041
        End Get
        Set
            If (String.Equals(Me._R041, value) = false) Then
                Me.SendPropertyChanging
                Me._R041 = value
                Me.SendPropertyChanged("R041")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R042", DbType:="NVarChar(50)")>  _
    Public Property R042() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R042
        End Get
        Set
            If (String.Equals(Me._R042, value) = false) Then
                Me.SendPropertyChanging
                Me._R042 = value
                Me.SendPropertyChanged("R042")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R043", DbType:="NVarChar(50)")>  _
    Public Property R043() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R043
        End Get
        Set
            If (String.Equals(Me._R043, value) = false) Then
                Me.SendPropertyChanging
                Me._R043 = value
                Me.SendPropertyChanged("R043")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R044", DbType:="NVarChar(50)")>  _
    Public Property R044() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R044
        End Get
        Set
            If (String.Equals(Me._R044, value) = false) Then
                Me.SendPropertyChanging
                Me._R044 = value
                Me.SendPropertyChanged("R044")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R045", DbType:="NVarChar(50)")>  _
    Public Property R045() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R045
        End Get
        Set
            If (String.Equals(Me._R045, value) = false) Then
                Me.SendPropertyChanging
                Me._R045 = value
                Me.SendPropertyChanged("R045")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R046", DbType:="NVarChar(50)")>  _
    Public Property R046() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R046
        End Get
        Set
            If (String.Equals(Me._R046, value) = false) Then
                Me.SendPropertyChanging
                Me._R046 = value
                Me.SendPropertyChanged("R046")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R047", DbType:="NVarChar(50)")>  _
    Public Property R047() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R047
        End Get
        Set
            If (String.Equals(Me._R047, value) = false) Then
                Me.SendPropertyChanging
                Me._R047 = value
                Me.SendPropertyChanged("R047")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R048", DbType:="NVarChar(50)")>  _
    Public Property R048() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R048
        End Get
        Set
            If (String.Equals(Me._R048, value) = false) Then
                Me.SendPropertyChanging
                Me._R048 = value
                Me.SendPropertyChanged("R048")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R049", DbType:="NVarChar(50)")>  _
    Public Property R049() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R049
        End Get
        Set
            If (String.Equals(Me._R049, value) = false) Then
                Me.SendPropertyChanging
                Me._R049 = value
                Me.SendPropertyChanged("R049")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R050", DbType:="NVarChar(50)")>  _
    Public Property R050() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R050
        End Get
        Set
            If (String.Equals(Me._R050, value) = false) Then
                Me.SendPropertyChanging
                Me._R050 = value
                Me.SendPropertyChanged("R050")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R051", DbType:="NVarChar(50)")>  _
    Public Property R051() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R051
        End Get
        Set
            If (String.Equals(Me._R051, value) = false) Then
                Me.SendPropertyChanging
                Me._R051 = value
                Me.SendPropertyChanged("R051")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R052", DbType:="NVarChar(50)")>  _
    Public Property R052() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R052
        End Get
        Set
            If (String.Equals(Me._R052, value) = false) Then
                Me.SendPropertyChanging
                Me._R052 = value
                Me.SendPropertyChanged("R052")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R053", DbType:="NVarChar(50)")>  _
    Public Property R053() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R053
        End Get
        Set
            If (String.Equals(Me._R053, value) = false) Then
                Me.SendPropertyChanging
                Me._R053 = value
                Me.SendPropertyChanged("R053")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R054", DbType:="NVarChar(50)")>  _
    Public Property R054() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R054
        End Get
        Set
            If (String.Equals(Me._R054, value) = false) Then
                Me.SendPropertyChanging
                Me._R054 = value
                Me.SendPropertyChanged("R054")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R055", DbType:="NVarChar(50)")>  _
    Public Property R055() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R055
        End Get
        Set
            If (String.Equals(Me._R055, value) = false) Then
                Me.SendPropertyChanging
                Me._R055 = value
                Me.SendPropertyChanged("R055")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R056", DbType:="NVarChar(50)")>  _
    Public Property R056() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R056
        End Get
        Set
            If (String.Equals(Me._R056, value) = false) Then
                Me.SendPropertyChanging
                Me._R056 = value
                Me.SendPropertyChanged("R056")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R057", DbType:="NVarChar(50)")>  _
    Public Property R057() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R057
        End Get
        Set
            If (String.Equals(Me._R057, value) = false) Then
                Me.SendPropertyChanging
                Me._R057 = value
                Me.SendPropertyChanged("R057")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R058", DbType:="NVarChar(50)")>  _
    Public Property R058() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R058
        End Get
        Set
            If (String.Equals(Me._R058, value) = false) Then
                Me.SendPropertyChanging
                Me._R058 = value
                Me.SendPropertyChanged("R058")
            End If
        End Set
    End Property
    
    <Column(Storage:="_R059", DbType:="NVarChar(50)")>  _
    Public Property R059() As String
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._R059
        End Get
        Set
            If (String.Equals(Me._R059, value) = false) Then
                Me.SendPropertyChanging
                Me._R059 = value
                Me.SendPropertyChanged("R059")
            End If
        End Set
    End Property
    
    <Association(Name:="ProdRiga_ProdDettaglio", Storage:="_ProdDettaglio", ThisKey:="ID", OtherKey:="IDProduzioneRiga")>  _
    Public Property ProdDettaglio() As EntitySet(Of ProdDettaglio)
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Get
            Return Me._ProdDettaglio
        End Get
        Set
            Me._ProdDettaglio.Assign(value)
        End Set
    End Property
    
    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    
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
    
    Private Sub attach_ProdDettaglio(ByVal entity As ProdDettaglio)
        Me.SendPropertyChanging
        entity.ProdRiga = Me
    End Sub
    
    Private Sub detach_ProdDettaglio(ByVal entity As ProdDettaglio)
        Me.SendPropertyChanging
        entity.ProdRiga = Nothing
    End Sub
End Class
