' Maps one row of the dbo.ProdDettaglio table to a LINQ to SQL entity with the columns: insert and
' modify audit fields, an integer key, a nullable link to a ProdRiga row, and the string columns
' D001 to D059. Every column setter works the same way. It compares the new value with the stored
' one, then calls SendPropertyChanging, writes the field and calls SendPropertyChanged, so that
' change tracking and data binding both see the edit. The link to ProdRiga is held twice, as the
' raw IDProduzioneRiga value and as the _ProdRiga reference. The ProdRiga setter writes both and
' keeps the other row's ProdDettaglio collection in step, while the IDProduzioneRiga setter
' refuses to move once the reference has a value. One shared, empty-named
' PropertyChangingEventArgs instance serves every changing notification of every instance.
Option Strict On
Option Explicit On

Imports System
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions


''' <summary>
''' LINQ to SQL persists only the members that carry Column or Association attributes below. The two
''' notification interfaces let a DataContext learn about edits through events instead of having to
''' compare every loaded row against a saved copy.
''' </summary>
<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.ProdDettaglio")>  _
Public Class ProdDettaglio
    Implements INotifyPropertyChanging, INotifyPropertyChanged

    ''' <summary>
    ''' Shared by all instances and never changed, so every PropertyChanging event carries an empty
    ''' property name. A listener can tell that this object is about to change, but not which member
    ''' is changing.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    Private _UserIns As String

    ''' <summary>
    ''' Until it is assigned this holds Date.MinValue, which is earlier than anything the SQL Server
    ''' DateTime type can store. An insert of a row whose DataIns was never set therefore cannot
    ''' succeed, so callers must fill it before submitting.
    ''' </summary>
    Private _DataIns As Date

    Private _UserMod As String

    ''' <summary>
    ''' Nothing here stands for a database NULL, meaning the row has no modify timestamp yet.
    ''' </summary>
    Private _DataMod As Global.System.Nullable(Of Date)

    Private _ID As Integer

    ''' <summary>
    ''' Raw foreign key value. It is written through the IDProduzioneRiga setter or directly by the
    ''' ProdRiga setter, and the two paths must leave it equal to the ID of the entity held in
    ''' _ProdRiga.
    ''' </summary>
    Private _IDProduzioneRiga As Global.System.Nullable(Of Integer)

    Private _D001 As String

    Private _D002 As String

    Private _D003 As String

    Private _D004 As String

    Private _D005 As String

    Private _D006 As String

    Private _D007 As String

    Private _D008 As String

    Private _D009 As String

    Private _D010 As String

    Private _D011 As String

    Private _D012 As String

    Private _D013 As String

    Private _D014 As String

    Private _D015 As String

    Private _D016 As String

    Private _D017 As String

    Private _D018 As String

    Private _D019 As String

    Private _D020 As String

    Private _D021 As String

    Private _D022 As String

    Private _D023 As String

    Private _D024 As String

    Private _D025 As String

    Private _D026 As String

    Private _D027 As String

    Private _D028 As String

    Private _D029 As String

    Private _D030 As String

    Private _D031 As String

    Private _D032 As String

    Private _D033 As String

    Private _D034 As String

    Private _D035 As String

    Private _D036 As String

    Private _D037 As String

    Private _D038 As String

    Private _D039 As String

    Private _D040 As String

    Private _D041 As String

    Private _D042 As String

    Private _D043 As String

    Private _D044 As String

    Private _D045 As String

    Private _D046 As String

    Private _D047 As String

    Private _D048 As String

    Private _D049 As String

    Private _D050 As String

    Private _D051 As String

    Private _D052 As String

    Private _D053 As String

    Private _D054 As String

    Private _D055 As String

    Private _D056 As String

    Private _D057 As String

    Private _D058 As String

    Private _D059 As String

    ''' <summary>
    ''' Holds the related ProdRiga object together with a flag that records whether the object was
    ''' loaded or assigned. That flag is what the IDProduzioneRiga setter checks before it allows a
    ''' change.
    ''' </summary>
    Private _ProdRiga As EntityRef(Of ProdRiga)

    Public Sub New()
        MyBase.New
        ' Starts the reference empty, so HasLoadedOrAssignedValue stays False until the
        ' association is loaded or the ProdRiga property is set.
        Me._ProdRiga = New EntityRef(Of ProdRiga)
    End Sub

    ''' <summary>
    ''' CanBeNull:=false and NOT NULL are mapping metadata only. The setter below still accepts
    ''' Nothing, so the not-null rule is enforced when the row reaches the database, not at
    ''' assignment.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UserIns", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false)>  _
    Public Property UserIns() As String
        Get
            Return Me._UserIns
        End Get
        Set
            ' String.Equals compares contents ordinally. Assigning a different string instance
            ' with the same characters raises no events, and assigning Nothing over Nothing is
            ' also a no-op.
            If (String.Equals(Me._UserIns, value) = false) Then
                Me.SendPropertyChanging
                Me._UserIns = value
                Me.SendPropertyChanged("UserIns")
            End If
        End Set
    End Property

    ''' <summary>
    ''' No CanBeNull flag is needed here because Date is a value type and can never be Nothing.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DataIns", DbType:="DateTime NOT NULL")>  _
    Public Property DataIns() As Date
        Get
            Return Me._DataIns
        End Get
        Set
            ' Equal Date values skip both notifications. Any difference in the time part, even a
            ' single tick, counts as a change and marks the row modified.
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

    ''' <summary>
    ''' Nullable column, so Nothing maps to NULL.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DataMod", DbType:="DateTime")>  _
    Public Property DataMod() As Global.System.Nullable(Of Date)
        Get
            Return Me._DataMod
        End Get
        Set
            ' Nullable.Equals treats two empty values as equal. Nothing to Nothing is a no-op,
            ' while Nothing to a date, or a date to Nothing, raises both events.
            If (Me._DataMod.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._DataMod = value
                Me.SendPropertyChanged("DataMod")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Primary key. LINQ to SQL uses this value to identify the row in its identity cache and in
    ''' UPDATE and DELETE statements, so changing it on a row that is already tracked changes which
    ''' row the entity refers to.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ID", DbType:="Int NOT NULL", IsPrimaryKey:=true)>  _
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

    ''' <summary>
    ''' Nullable foreign key to the ProdRiga association declared further down. Nothing means the
    ''' row is not attached to any ProdRiga.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IDProduzioneRiga", DbType:="Int")>  _
    Public Property IDProduzioneRiga() As Global.System.Nullable(Of Integer)
        Get
            Return Me._IDProduzioneRiga
        End Get
        Set
            ' The guard runs only when the value actually differs. If ProdRiga was set to a row
            ' with ID 7, assigning 7 here again passes silently, but assigning 8 reaches the throw
            ' below.
            If (Me._IDProduzioneRiga.Equals(value) = false) Then
                ' Once the reference holds an entity, changing only the key would leave the key
                ' and the object pointing at different rows. The move must go through the ProdRiga
                ' property, which updates both together.
                If Me._ProdRiga.HasLoadedOrAssignedValue Then
                    Throw New ForeignKeyReferenceAlreadyHasValueException
                End If
                ' The changing notification is sent before the field is written, so the change
                ' tracker records the row as modified while the old key is still in place.
                Me.SendPropertyChanging
                Me._IDProduzioneRiga = value
                Me.SendPropertyChanged("IDProduzioneRiga")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Storage names the private field that LINQ to SQL reads and writes directly when it
    ''' materializes a row. Loading from the database therefore bypasses this setter and raises no
    ''' events, and the Storage string must match the field name exactly.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D001", DbType:="NVarChar(50)")>  _
    Public Property D001() As String
        Get
            Return Me._D001
        End Get
        Set
            ' The comparison is case-sensitive: changing "abc" to "ABC" counts as a change and
            ' raises both events.
            If (String.Equals(Me._D001, value) = false) Then
                Me.SendPropertyChanging
                Me._D001 = value
                Me.SendPropertyChanged("D001")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D002", DbType:="NVarChar(50)")>  _
    Public Property D002() As String
        Get
            Return Me._D002
        End Get
        Set
            ' Nothing and an empty string are not equal here. Assigning "" to a D002 that is still
            ' Nothing raises the events, and the column is then written as an empty string instead
            ' of NULL.
            If (String.Equals(Me._D002, value) = false) Then
                Me.SendPropertyChanging
                Me._D002 = value
                Me.SendPropertyChanged("D002")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D003", DbType:="NVarChar(50)")>  _
    Public Property D003() As String
        Get
            Return Me._D003
        End Get
        Set
            If (String.Equals(Me._D003, value) = false) Then
                Me.SendPropertyChanging
                Me._D003 = value
                Me.SendPropertyChanged("D003")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D004", DbType:="NVarChar(50)")>  _
    Public Property D004() As String
        Get
            Return Me._D004
        End Get
        Set
            ' Values are stored exactly as given, with no trimming. "A " and "A" differ and both
            ' reach the database unchanged.
            If (String.Equals(Me._D004, value) = false) Then
                Me.SendPropertyChanging
                Me._D004 = value
                Me.SendPropertyChanged("D004")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D005", DbType:="NVarChar(50)")>  _
    Public Property D005() As String
        Get
            Return Me._D005
        End Get
        Set
            ' No length check happens in the setter. The 50-character NVarChar limit applies only
            ' to the column, when the row is written.
            If (String.Equals(Me._D005, value) = false) Then
                Me.SendPropertyChanging
                Me._D005 = value
                Me.SendPropertyChanged("D005")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D006", DbType:="NVarChar(50)")>  _
    Public Property D006() As String
        Get
            Return Me._D006
        End Get
        Set
            If (String.Equals(Me._D006, value) = false) Then
                Me.SendPropertyChanging
                Me._D006 = value
                Me.SendPropertyChanged("D006")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D007", DbType:="NVarChar(50)")>  _
    Public Property D007() As String
        Get
            Return Me._D007
        End Get
        Set
            If (String.Equals(Me._D007, value) = false) Then
                Me.SendPropertyChanging
                Me._D007 = value
                Me.SendPropertyChanged("D007")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D008", DbType:="NVarChar(50)")>  _
    Public Property D008() As String
        Get
            Return Me._D008
        End Get
        Set
            If (String.Equals(Me._D008, value) = false) Then
                Me.SendPropertyChanging
                Me._D008 = value
                Me.SendPropertyChanged("D008")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D009", DbType:="NVarChar(50)")>  _
    Public Property D009() As String
        Get
            Return Me._D009
        End Get
        Set
            If (String.Equals(Me._D009, value) = false) Then
                Me.SendPropertyChanging
                Me._D009 = value
                Me.SendPropertyChanged("D009")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D010", DbType:="NVarChar(50)")>  _
    Public Property D010() As String
        Get
            Return Me._D010
        End Get
        Set
            If (String.Equals(Me._D010, value) = false) Then
                Me.SendPropertyChanging
                Me._D010 = value
                Me.SendPropertyChanged("D010")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D011", DbType:="NVarChar(50)")>  _
    Public Property D011() As String
        Get
            Return Me._D011
        End Get
        Set
            If (String.Equals(Me._D011, value) = false) Then
                Me.SendPropertyChanging
                Me._D011 = value
                Me.SendPropertyChanged("D011")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D012", DbType:="NVarChar(50)")>  _
    Public Property D012() As String
        Get
            Return Me._D012
        End Get
        Set
            If (String.Equals(Me._D012, value) = false) Then
                Me.SendPropertyChanging
                Me._D012 = value
                Me.SendPropertyChanged("D012")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D013", DbType:="NVarChar(50)")>  _
    Public Property D013() As String
        Get
            Return Me._D013
        End Get
        Set
            If (String.Equals(Me._D013, value) = false) Then
                Me.SendPropertyChanging
                Me._D013 = value
                Me.SendPropertyChanged("D013")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D014", DbType:="NVarChar(50)")>  _
    Public Property D014() As String
        Get
            Return Me._D014
        End Get
        Set
            If (String.Equals(Me._D014, value) = false) Then
                Me.SendPropertyChanging
                Me._D014 = value
                Me.SendPropertyChanged("D014")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D015", DbType:="NVarChar(50)")>  _
    Public Property D015() As String
        Get
            Return Me._D015
        End Get
        Set
            If (String.Equals(Me._D015, value) = false) Then
                Me.SendPropertyChanging
                Me._D015 = value
                Me.SendPropertyChanged("D015")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D016", DbType:="NVarChar(50)")>  _
    Public Property D016() As String
        Get
            Return Me._D016
        End Get
        Set
            If (String.Equals(Me._D016, value) = false) Then
                Me.SendPropertyChanging
                Me._D016 = value
                Me.SendPropertyChanged("D016")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D017", DbType:="NVarChar(50)")>  _
    Public Property D017() As String
        Get
            Return Me._D017
        End Get
        Set
            If (String.Equals(Me._D017, value) = false) Then
                Me.SendPropertyChanging
                Me._D017 = value
                Me.SendPropertyChanged("D017")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D018", DbType:="NVarChar(50)")>  _
    Public Property D018() As String
        Get
            Return Me._D018
        End Get
        Set
            If (String.Equals(Me._D018, value) = false) Then
                Me.SendPropertyChanging
                Me._D018 = value
                Me.SendPropertyChanged("D018")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D019", DbType:="NVarChar(50)")>  _
    Public Property D019() As String
        Get
            Return Me._D019
        End Get
        Set
            If (String.Equals(Me._D019, value) = false) Then
                Me.SendPropertyChanging
                Me._D019 = value
                Me.SendPropertyChanged("D019")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D020", DbType:="NVarChar(50)")>  _
    Public Property D020() As String
        Get
            Return Me._D020
        End Get
        Set
            If (String.Equals(Me._D020, value) = false) Then
                Me.SendPropertyChanging
                Me._D020 = value
                Me.SendPropertyChanged("D020")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D021", DbType:="NVarChar(50)")>  _
    Public Property D021() As String
        Get
            Return Me._D021
        End Get
        Set
            If (String.Equals(Me._D021, value) = false) Then
                Me.SendPropertyChanging
                Me._D021 = value
                Me.SendPropertyChanged("D021")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D022", DbType:="NVarChar(50)")>  _
    Public Property D022() As String
        Get
            Return Me._D022
        End Get
        Set
            If (String.Equals(Me._D022, value) = false) Then
                Me.SendPropertyChanging
                Me._D022 = value
                Me.SendPropertyChanged("D022")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D023", DbType:="NVarChar(50)")>  _
    Public Property D023() As String
        Get
            Return Me._D023
        End Get
        Set
            If (String.Equals(Me._D023, value) = false) Then
                Me.SendPropertyChanging
                Me._D023 = value
                Me.SendPropertyChanged("D023")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D024", DbType:="NVarChar(50)")>  _
    Public Property D024() As String
        Get
            Return Me._D024
        End Get
        Set
            If (String.Equals(Me._D024, value) = false) Then
                Me.SendPropertyChanging
                Me._D024 = value
                Me.SendPropertyChanged("D024")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D025", DbType:="NVarChar(50)")>  _
    Public Property D025() As String
        Get
            Return Me._D025
        End Get
        Set
            If (String.Equals(Me._D025, value) = false) Then
                Me.SendPropertyChanging
                Me._D025 = value
                Me.SendPropertyChanged("D025")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D026", DbType:="NVarChar(50)")>  _
    Public Property D026() As String
        Get
            Return Me._D026
        End Get
        Set
            If (String.Equals(Me._D026, value) = false) Then
                Me.SendPropertyChanging
                Me._D026 = value
                Me.SendPropertyChanged("D026")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D027", DbType:="NVarChar(50)")>  _
    Public Property D027() As String
        Get
            Return Me._D027
        End Get
        Set
            If (String.Equals(Me._D027, value) = false) Then
                Me.SendPropertyChanging
                Me._D027 = value
                Me.SendPropertyChanged("D027")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D028", DbType:="NVarChar(50)")>  _
    Public Property D028() As String
        Get
            Return Me._D028
        End Get
        Set
            If (String.Equals(Me._D028, value) = false) Then
                Me.SendPropertyChanging
                Me._D028 = value
                Me.SendPropertyChanged("D028")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D029", DbType:="NVarChar(50)")>  _
    Public Property D029() As String
        Get
            Return Me._D029
        End Get
        Set
            If (String.Equals(Me._D029, value) = false) Then
                Me.SendPropertyChanging
                Me._D029 = value
                Me.SendPropertyChanged("D029")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D030", DbType:="NVarChar(50)")>  _
    Public Property D030() As String
        Get
            Return Me._D030
        End Get
        Set
            ' The literal passed to SendPropertyChanged is the only link between the event and
            ' this property. Renaming the property without editing the literal makes bound
            ' listeners watch a name that never fires.
            If (String.Equals(Me._D030, value) = false) Then
                Me.SendPropertyChanging
                Me._D030 = value
                Me.SendPropertyChanged("D030")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D031", DbType:="NVarChar(50)")>  _
    Public Property D031() As String
        Get
            Return Me._D031
        End Get
        Set
            If (String.Equals(Me._D031, value) = false) Then
                Me.SendPropertyChanging
                Me._D031 = value
                Me.SendPropertyChanged("D031")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D032", DbType:="NVarChar(50)")>  _
    Public Property D032() As String
        Get
            Return Me._D032
        End Get
        Set
            If (String.Equals(Me._D032, value) = false) Then
                Me.SendPropertyChanging
                Me._D032 = value
                Me.SendPropertyChanged("D032")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D033", DbType:="NVarChar(50)")>  _
    Public Property D033() As String
        Get
            Return Me._D033
        End Get
        Set
            If (String.Equals(Me._D033, value) = false) Then
                Me.SendPropertyChanging
                Me._D033 = value
                Me.SendPropertyChanged("D033")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D034", DbType:="NVarChar(50)")>  _
    Public Property D034() As String
        Get
            Return Me._D034
        End Get
        Set
            If (String.Equals(Me._D034, value) = false) Then
                Me.SendPropertyChanging
                Me._D034 = value
                Me.SendPropertyChanged("D034")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D035", DbType:="NVarChar(50)")>  _
    Public Property D035() As String
        Get
            Return Me._D035
        End Get
        Set
            If (String.Equals(Me._D035, value) = false) Then
                Me.SendPropertyChanging
                Me._D035 = value
                Me.SendPropertyChanged("D035")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D036", DbType:="NVarChar(50)")>  _
    Public Property D036() As String
        Get
            Return Me._D036
        End Get
        Set
            If (String.Equals(Me._D036, value) = false) Then
                Me.SendPropertyChanging
                Me._D036 = value
                Me.SendPropertyChanged("D036")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D037", DbType:="NVarChar(50)")>  _
    Public Property D037() As String
        Get
            Return Me._D037
        End Get
        Set
            If (String.Equals(Me._D037, value) = false) Then
                Me.SendPropertyChanging
                Me._D037 = value
                Me.SendPropertyChanged("D037")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D038", DbType:="NVarChar(50)")>  _
    Public Property D038() As String
        Get
            Return Me._D038
        End Get
        Set
            If (String.Equals(Me._D038, value) = false) Then
                Me.SendPropertyChanging
                Me._D038 = value
                Me.SendPropertyChanged("D038")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D039", DbType:="NVarChar(50)")>  _
    Public Property D039() As String
        Get
            Return Me._D039
        End Get
        Set
            If (String.Equals(Me._D039, value) = false) Then
                Me.SendPropertyChanging
                Me._D039 = value
                Me.SendPropertyChanged("D039")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D040", DbType:="NVarChar(50)")>  _
    Public Property D040() As String
        Get
            Return Me._D040
        End Get
        Set
            If (String.Equals(Me._D040, value) = false) Then
                Me.SendPropertyChanging
                Me._D040 = value
                Me.SendPropertyChanged("D040")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D041", DbType:="NVarChar(50)")>  _
    Public Property D041() As String
        Get
            Return Me._D041
        End Get
        Set
            If (String.Equals(Me._D041, value) = false) Then
                Me.SendPropertyChanging
                Me._D041 = value
                Me.SendPropertyChanged("D041")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D042", DbType:="NVarChar(50)")>  _
    Public Property D042() As String
        Get
            Return Me._D042
        End Get
        Set
            If (String.Equals(Me._D042, value) = false) Then
                Me.SendPropertyChanging
                Me._D042 = value
                Me.SendPropertyChanged("D042")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D043", DbType:="NVarChar(50)")>  _
    Public Property D043() As String
        Get
            Return Me._D043
        End Get
        Set
            If (String.Equals(Me._D043, value) = false) Then
                Me.SendPropertyChanging
                Me._D043 = value
                Me.SendPropertyChanged("D043")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D044", DbType:="NVarChar(50)")>  _
    Public Property D044() As String
        Get
            Return Me._D044
        End Get
        Set
            If (String.Equals(Me._D044, value) = false) Then
                Me.SendPropertyChanging
                Me._D044 = value
                Me.SendPropertyChanged("D044")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D045", DbType:="NVarChar(50)")>  _
    Public Property D045() As String
        Get
            Return Me._D045
        End Get
        Set
            If (String.Equals(Me._D045, value) = false) Then
                Me.SendPropertyChanging
                Me._D045 = value
                Me.SendPropertyChanged("D045")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D046", DbType:="NVarChar(50)")>  _
    Public Property D046() As String
        Get
            Return Me._D046
        End Get
        Set
            If (String.Equals(Me._D046, value) = false) Then
                Me.SendPropertyChanging
                Me._D046 = value
                Me.SendPropertyChanged("D046")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D047", DbType:="NVarChar(50)")>  _
    Public Property D047() As String
        Get
            Return Me._D047
        End Get
        Set
            If (String.Equals(Me._D047, value) = false) Then
                Me.SendPropertyChanging
                Me._D047 = value
                Me.SendPropertyChanged("D047")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D048", DbType:="NVarChar(50)")>  _
    Public Property D048() As String
        Get
            Return Me._D048
        End Get
        Set
            If (String.Equals(Me._D048, value) = false) Then
                Me.SendPropertyChanging
                Me._D048 = value
                Me.SendPropertyChanged("D048")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D049", DbType:="NVarChar(50)")>  _
    Public Property D049() As String
        Get
            Return Me._D049
        End Get
        Set
            If (String.Equals(Me._D049, value) = false) Then
                Me.SendPropertyChanging
                Me._D049 = value
                Me.SendPropertyChanged("D049")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D050", DbType:="NVarChar(50)")>  _
    Public Property D050() As String
        Get
            Return Me._D050
        End Get
        Set
            If (String.Equals(Me._D050, value) = false) Then
                Me.SendPropertyChanging
                Me._D050 = value
                Me.SendPropertyChanged("D050")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D051", DbType:="NVarChar(50)")>  _
    Public Property D051() As String
        Get
            Return Me._D051
        End Get
        Set
            If (String.Equals(Me._D051, value) = false) Then
                Me.SendPropertyChanging
                Me._D051 = value
                Me.SendPropertyChanged("D051")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D052", DbType:="NVarChar(50)")>  _
    Public Property D052() As String
        Get
            Return Me._D052
        End Get
        Set
            If (String.Equals(Me._D052, value) = false) Then
                Me.SendPropertyChanging
                Me._D052 = value
                Me.SendPropertyChanged("D052")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D053", DbType:="NVarChar(50)")>  _
    Public Property D053() As String
        Get
            Return Me._D053
        End Get
        Set
            If (String.Equals(Me._D053, value) = false) Then
                Me.SendPropertyChanging
                Me._D053 = value
                Me.SendPropertyChanged("D053")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D054", DbType:="NVarChar(50)")>  _
    Public Property D054() As String
        Get
            Return Me._D054
        End Get
        Set
            If (String.Equals(Me._D054, value) = false) Then
                Me.SendPropertyChanging
                Me._D054 = value
                Me.SendPropertyChanged("D054")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D055", DbType:="NVarChar(50)")>  _
    Public Property D055() As String
        Get
            Return Me._D055
        End Get
        Set
            If (String.Equals(Me._D055, value) = false) Then
                Me.SendPropertyChanging
                Me._D055 = value
                Me.SendPropertyChanged("D055")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D056", DbType:="NVarChar(50)")>  _
    Public Property D056() As String
        Get
            Return Me._D056
        End Get
        Set
            If (String.Equals(Me._D056, value) = false) Then
                Me.SendPropertyChanging
                Me._D056 = value
                Me.SendPropertyChanged("D056")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D057", DbType:="NVarChar(50)")>  _
    Public Property D057() As String
        Get
            Return Me._D057
        End Get
        Set
            If (String.Equals(Me._D057, value) = false) Then
                Me.SendPropertyChanging
                Me._D057 = value
                Me.SendPropertyChanged("D057")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D058", DbType:="NVarChar(50)")>  _
    Public Property D058() As String
        Get
            Return Me._D058
        End Get
        Set
            If (String.Equals(Me._D058, value) = false) Then
                Me.SendPropertyChanging
                Me._D058 = value
                Me.SendPropertyChanged("D058")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_D059", DbType:="NVarChar(50)")>  _
    Public Property D059() As String
        Get
            Return Me._D059
        End Get
        Set
            ' A new D column needs four matching pieces: the private field, a Storage string equal
            ' to that field's name, the DbType, and a SendPropertyChanged literal equal to the
            ' property name.
            If (String.Equals(Me._D059, value) = false) Then
                Me.SendPropertyChanging
                Me._D059 = value
                Me.SendPropertyChanged("D059")
            End If
        End Set
    End Property

    ''' <summary>
    ''' ThisKey names the IDProduzioneRiga property of this class, and OtherKey names the ID member
    ''' of ProdRiga. IsForeignKey marks this side as the one holding the key, so this row depends on
    ''' its ProdRiga row.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.AssociationAttribute(Name:="ProdRiga_ProdDettaglio", Storage:="_ProdRiga", ThisKey:="IDProduzioneRiga", OtherKey:="ID", IsForeignKey:=true)>  _
    Public Property ProdRiga() As ProdRiga
        Get
            ' For an entity attached to a DataContext with deferred loading, reading Entity can
            ' run a query the first time. After that, the loaded or assigned object is returned.
            Return Me._ProdRiga.Entity
        End Get
        Set
            ' Reading Entity here can itself trigger that deferred load. This way the old owner is
            ' known before anything is detached.
            Dim previousValue As ProdRiga = Me._ProdRiga.Entity
            ' The second condition lets the body run even when the new value equals the current
            ' one, as long as the reference was never loaded or assigned. Assigning Nothing to a
            ' fresh entity therefore still sets the key to Nothing and marks the reference as
            ' assigned.
            If ((Object.Equals(previousValue, value) = false)  _
                        OrElse (Me._ProdRiga.HasLoadedOrAssignedValue = false)) Then
                Me.SendPropertyChanging
                ' The reference is cleared before the old owner's collection is touched. Any code
                ' run by Remove that reads ProdRiga back sees Nothing, and a re-entrant assignment
                ' of Nothing then finds equal values with an assigned reference, so it returns
                ' without looping.
                If (previousValue IsNot Nothing) Then
                    Me._ProdRiga.Entity = Nothing
                    previousValue.ProdDettaglio.Remove(Me)
                End If
                ' Setting Entity also marks the reference as assigned. From here on, direct
                ' changes to IDProduzioneRiga are rejected until it is cleared through this
                ' property.
                Me._ProdRiga.Entity = value
                If (value IsNot Nothing) Then
                    ' Adding this row to the new owner's collection keeps both sides of the
                    ' relationship in step without the caller touching the collection.
                    value.ProdDettaglio.Add(Me)
                    ' The field is written directly rather than through the IDProduzioneRiga
                    ' setter, which would throw now that the reference has a value. For example, a
                    ' value with ID 12 leaves _IDProduzioneRiga at 12, with no separate
                    ' IDProduzioneRiga notification.
                    Me._IDProduzioneRiga = value.ID
                Else
                    ' Detaching clears the key as well, so the row is saved with a NULL
                    ' IDProduzioneRiga.
                    Me._IDProduzioneRiga = CType(Nothing,Integer?)
                End If
                ' Only "ProdRiga" is reported as changed, even though the key field changed too.
                ' Listeners bound to IDProduzioneRiga are not told about the new key.
                Me.SendPropertyChanged("ProdRiga")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The changing event exists mainly for change tracking, and the changed event for bindings and
    ''' other observers. Both are raised only through the two helper methods below.
    ''' </summary>
    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Overridable, so a derived class can observe or extend every column change from one place.
    ''' Each setter calls it before the field is written, and reordering those calls would make a
    ''' tracker snapshot the new value instead of the old one.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        ' PropertyChangingEvent is the hidden field Visual Basic generates for the event. It is
        ' Nothing while no handler is attached, and in that case nothing is raised.
        If (Not (Me.PropertyChangingEvent) Is Nothing) Then
            ' Reusing the shared empty-named args avoids allocating a new object on every
            ' assignment, at the cost of carrying no property name.
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Called after the field holds its new value, so handlers that read the property see the
    ''' updated state.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If (Not (Me.PropertyChangedEvent) Is Nothing) Then
            ' A new args object is created for each call because the property name differs from
            ' call to call.
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class
