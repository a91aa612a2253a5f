' Maps five database tables to LINQ to SQL entity classes, each keeping one private field per
' column behind a property whose Column attribute names the storage field, SQL type, nullability
' and key role. Every setter follows the same order: compare with the current value, and only if
' it differs raise PropertyChanging, store the value, then raise PropertyChanged with the property
' name, which is the notification pair LINQ to SQL change tracking listens for. TraduzioneCampo
' and CategoriaCampo are linked by a two-column association, with an EntityRef on the child side
' and an EntitySet on the parent side; setters and set callbacks keep both sides and the child's
' key fields in step. The other three classes stand alone.
Imports System.Data.Linq.Mapping
Imports System.Data.Linq
Imports System.ComponentModel
''' <summary>
''' Row of dbo.MappaCampi pairing a source table and field with a destination table and field. The
''' key is only TabellaDestinazione plus CampoDestinazione, so each destination pair identifies one
''' row, while the same source pair may appear in several rows.
''' </summary>
<Table(name:="dbo.MappaCampi")> Public Class MappaCampi
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

    Private _TabellaOrigine As String

    Private _CampoOrigine As String

    Private _TabellaDestinazione As String

    Private _CampoDestinazione As String

    Private _UserIns As String

    Private _UserMod As String

    ''' <summary>
    ''' Non-nullable Date, so a new instance holds Date.MinValue until DataIns is assigned; the
    ''' column is DateTime NOT NULL.
    ''' </summary>
    Private _DataIns As Date

    ''' <summary>
    ''' Nullable so a row that was never modified can carry NULL in the DateTime column.
    ''' </summary>
    Private _DataMod As Nullable(Of Date)

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' String.Equals on two strings compares ordinally, so assigning the same text raises no events
    ''' and does not mark the entity as changed, while a case-only change such as "abc" to "ABC"
    ''' does count.
    ''' </summary>
    <Column(Storage:="_TabellaOrigine", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false)> Public Property TabellaOrigine() As String
        Get
            Return Me._TabellaOrigine
        End Get
        Set(value As String)
            If (String.Equals(Me._TabellaOrigine, value)=false) Then 
                ' PropertyChanging goes out before the field is overwritten so listeners can still
                ' read the old value; swapping these steps would hand them the new value instead.
                Me.SendPropertyChanging
                Me._TabellaOrigine = value
                Me.SendPropertyChanged("TabellaOrigine")
            End If
        End Set
    End Property

    <Column(Storage:="_CampoOrigine", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false)> Public Property CampoOrigine() As String
        Get
            Return Me._CampoOrigine
        End Get
        Set(value As String)
            If (String.Equals(Me._CampoOrigine, value)=false) Then 
                Me.SendPropertyChanging
                Me._CampoOrigine = value
                Me.SendPropertyChanged("CampoOrigine")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Together with CampoDestinazione this forms the identity the DataContext uses to track the
    ''' row.
    ''' </summary>
    <Column(Storage:="_TabellaDestinazione", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false, IsPrimaryKey:=true)> Public Property TabellaDestinazione() As String
        Get
            Return Me._TabellaDestinazione
        End Get
        Set(value As String)
            If (String.Equals(Me._TabellaDestinazione, value)=false) Then 
                Me.SendPropertyChanging
                Me._TabellaDestinazione = value
                Me.SendPropertyChanged("TabellaDestinazione")
            End If
        End Set
    End Property

    <Column(Storage:="_CampoDestinazione", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false, IsPrimaryKey:=true)> Public Property CampoDestinazione() As String
        Get
            Return Me._CampoDestinazione
        End Get
        Set(value As String)
            If (String.Equals(Me._CampoDestinazione, value)=false) Then 
                Me.SendPropertyChanging
                Me._CampoDestinazione = value
                Me.SendPropertyChanged("CampoDestinazione")
            End If
        End Set
    End Property

    <Column(Storage:="_UserIns", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false)> Public Property UserIns() As String
        Get
            Return Me._UserIns
        End Get
        Set(value As String)
            If (String.Equals(Me._UserIns, value)=false) Then 
                Me.SendPropertyChanging
                Me._UserIns = value
                Me.SendPropertyChanged("UserIns")
            End If
        End Set
    End Property

    ''' <summary>
    ''' No CanBeNull is given, so the mapping default of nullable applies, in line with the column
    ''' lacking NOT NULL.
    ''' </summary>
    <Column(Storage:="_UserMod", DbType:="NVarChar(50)")> Public Property UserMod() As String
        Get
            Return Me._UserMod
        End Get
        Set(value As String)
            If (String.Equals(Me._UserMod, value)=false) Then 
                Me.SendPropertyChanging
                Me._UserMod = value
                Me.SendPropertyChanged("UserMod")
            End If
        End Set
    End Property

    <Column(Storage:="_DataIns", DbType:="DateTime NOT NULL")> Public Property DataIns() As Date
        Get
            Return Me._DataIns
        End Get
        Set(value As Date)
            ' Date.Equals compares ticks only, so two values that differ just in DateTimeKind
            ' count as equal and raise nothing.
            If (_DataIns.Equals(value)=false) Then 
                Me.SendPropertyChanging
                Me._DataIns = value
                Me.SendPropertyChanged("DataIns")
            End If
        End Set
    End Property

    <Column(Storage:="_DataMod", DbType:="DateTime")> Public Property DataMod() As Nullable(Of Date)
        Get
            Return Me._DataMod
        End Get
        Set(value As Nullable(Of Date))
            ' Nullable(Of Date).Equals treats two Nothing values as equal and Nothing against a
            ' date as different, so clearing a set date raises the events once and clearing it
            ' again raises none.
            If (Me._DataMod.Equals(value)=false) Then 
                Me.SendPropertyChanging
                Me._DataMod = value
                Me.SendPropertyChanged("DataMod")
            End If
        End Set
    End Property

    Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' One shared args object with an empty property name serves every instance and every property,
    ''' so PropertyChanging handlers learn only that the object is about to change, not which
    ''' member.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    ''' <summary>
    ''' PropertyChangingEvent is the backing delegate VB creates for the event; checking it skips
    ''' the raise when nobody has subscribed.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging() 
        If ((Not (Me.PropertyChangingEvent) Is Nothing)  _
                    = true) Then 
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the Changing notification, a fresh args object carries the property name so handlers
    ''' can tell which member changed.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String]) 
        If ((Not (Me.PropertyChangedEvent) Is Nothing)  _
                    = true) Then 
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class

''' <summary>
''' Row of dbo.TraduzioneCampo keyed by Tabella, Campo and Lingua. Tabella and Campo also form the
''' foreign key to CategoriaCampo's Tabella and CampoInterno, so one CategoriaCampo can own one row
''' for each Lingua value.
''' </summary>
<Table(name:="dbo.TraduzioneCampo")> Public Class TraduzioneCampo
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

    Private _Tabella As String

    Private _Campo As String

    Private _Lingua As String

    Private _Traduzione As String

    ''' <summary>
    ''' Holds the parent row; its HasLoadedOrAssignedValue flag tells the key setters whether the
    ''' link is already fixed.
    ''' </summary>
    Private _CategoriaCampo As EntityRef(Of CategoriaCampo)

    Public Sub New()
        MyBase.New()
        ' Created empty here so CategoriaCampo can be read and set before any DataContext is
        ' involved.
        Me._CategoriaCampo = New EntityRef(Of CategoriaCampo)
    End Sub

    ''' <summary>
    ''' Part of the foreign key: once a parent is linked, change CategoriaCampo instead of this
    ''' property, since that setter rewrites both key fields together.
    ''' </summary>
    <Column(Storage:="_Tabella", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false, IsPrimaryKey:=true)> Public Property Tabella() As String
        Get
            Return Me._Tabella
        End Get
        Set(value As String)
            If (String.Equals(Me._Tabella, value)=false) Then 
                ' Changing the key while the reference is loaded or assigned would leave it
                ' disagreeing with the linked parent, so it throws
                ' ForeignKeyReferenceAlreadyHasValueException instead.
                If (Me._CategoriaCampo.HasLoadedOrAssignedValue = true) Then 
                    Throw New ForeignKeyReferenceAlreadyHasValueException
                End If
                Me.SendPropertyChanging
                Me._Tabella = value
                Me.SendPropertyChanged("Tabella")
            End If
        End Set
    End Property

    <Column(Storage:="_Campo", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false, IsPrimaryKey:=true)> Public Property Campo() As String
        Get
            Return Me._Campo
        End Get
        Set(value As String)
            If (String.Equals(Me._Campo, value)=false) Then 
                If (Me._CategoriaCampo.HasLoadedOrAssignedValue = true) Then 
                    Throw New ForeignKeyReferenceAlreadyHasValueException
                End If
                Me.SendPropertyChanging
                Me._Campo = value
                Me.SendPropertyChanged("Campo")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The only key member outside the association, so it can change even while a parent is linked,
    ''' and detaching a parent leaves it untouched.
    ''' </summary>
    <Column(Storage:="_Lingua", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false, IsPrimaryKey:=true)> Public Property Lingua() As String
        Get
            Return Me._Lingua
        End Get
        Set(value As String)
            If (String.Equals(Me._Lingua, value)=false) Then 
                Me.SendPropertyChanging
                Me._Lingua = value
                Me.SendPropertyChanged("Lingua")
            End If
        End Set
    End Property

    <Column(Storage:="_Traduzione", DbType:="NVarChar(50)")> Public Property Traduzione() As String
        Get
            Return Me._Traduzione
        End Get
        Set(value As String)
            If (String.Equals(Me._Traduzione, value)=false) Then 
                Me.SendPropertyChanging
                Me._Traduzione = value
                Me.SendPropertyChanged("Traduzione")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Setting this moves the row between parents: it unlinks from the old parent's set, links to
    ''' the new one, and copies the parent's key into Tabella and Campo, or clears them for Nothing.
    ''' </summary>
    <Association(Name:="CategoriaCampo_TraduzioneCampo", Storage:="_CategoriaCampo", ThisKey:="Tabella,Campo", OtherKey:="Tabella,CampoInterno", IsForeignKey:=true)> Public Property CategoriaCampo() As CategoriaCampo
        Get
            Return Me._CategoriaCampo.Entity
        End Get
        Set(value As CategoriaCampo)
            ' Reading Entity returns the assigned parent, or loads it if the reference has a
            ' deferred source and has not loaded yet.
            Dim previousValue As CategoriaCampo = Me._CategoriaCampo.Entity
            ' Proceeds when the parent differs, or when nothing has been loaded or assigned yet;
            ' the second case lets a first assignment of Nothing still run and mark the reference
            ' as assigned.
            If (((Object.Equals(previousValue, value)=false)  _
                        OrElse (Me._CategoriaCampo.HasLoadedOrAssignedValue = false))  _
                        = true) Then 
                Me.SendPropertyChanging
                If ((Not (previousValue) Is Nothing)  _
                            = true) Then 
                    ' The reference is cleared before removal because Remove calls the parent's
                    ' detach_TraduzioneCampo, which sets CategoriaCampo to Nothing again; with the
                    ' reference already Nothing and marked assigned, that nested call finds equal
                    ' values and returns without recursing.
                    Me._CategoriaCampo.Entity = Nothing
                    previousValue.TraduzioneCampo.Remove(Me)
                End If
                ' Set before Add for the same reason: Add calls attach_TraduzioneCampo, whose
                ' nested assignment of the same parent then exits on equality.
                Me._CategoriaCampo.Entity = value
                If ((Not (value) Is Nothing)  _
                            = true) Then 
                    value.TraduzioneCampo.Add(Me)
                    ' Keys are copied into the fields directly, because the Tabella and Campo
                    ' setters would throw now that the reference has a value. For example, a
                    ' parent with Tabella "T1" and CampoInterno "C1" leaves this row with Tabella
                    ' "T1" and Campo "C1".
                    Me._Tabella = value.Tabella
                    Me._Campo = value.CampoInterno
                Else 
                    ' Detaching sets both foreign-key fields to Nothing, even though their columns
                    ' are NOT NULL.
                    Me._Tabella = Nothing
                    Me._Campo = Nothing
                End If
                Me.SendPropertyChanged("CategoriaCampo")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The event pair has the same shape as in MappaCampi; the association setter raises both once
    ''' per move between parents.
    ''' </summary>
    Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    Protected Overridable Sub SendPropertyChanging() 
        If ((Not (Me.PropertyChangingEvent) Is Nothing)  _
                    = true) Then 
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String]) 
        If ((Not (Me.PropertyChangedEvent) Is Nothing)  _
                    = true) Then 
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class

''' <summary>
''' Row of dbo.CategoriaCampo keyed by Tabella and CampoInterno; it is the parent side of the
''' association and exposes its TraduzioneCampo children.
''' </summary>
<Table(name:="dbo.CategoriaCampo")> Public Class CategoriaCampo
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

    Private _Tabella As String

    Private _CampoInterno As String

    ''' <summary>
    ''' Nullable Integer, so an unscored row keeps NULL rather than 0; Nullable.Equals in the setter
    ''' treats Nothing and 0 as different.
    ''' </summary>
    Private _Punteggio As Nullable(Of Integer)

    Private _Categoria_1 As String

    Private _Categoria_2 As String

    Private _Categoria_3 As String

    Private _Note As String

    ''' <summary>
    ''' Children of this row; its add and remove callbacks keep each child's CategoriaCampo
    ''' reference pointing here or cleared.
    ''' </summary>
    Private _TraduzioneCampo As EntitySet(Of TraduzioneCampo)

    Public Sub New()
        MyBase.New()
        ' The two callbacks run whenever the set gains or loses an item, whether through Add,
        ' Remove or Assign.
        Me._TraduzioneCampo = New EntitySet(Of TraduzioneCampo)(AddressOf Me.attach_TraduzioneCampo, AddressOf Me.detach_TraduzioneCampo)
    End Sub

    ''' <summary>
    ''' No foreign-key guard here, and changing the key does not rewrite Tabella or Campo on
    ''' children already in the set.
    ''' </summary>
    <Column(Storage:="_Tabella", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false, IsPrimaryKey:=true)> Public Property Tabella() As String
        Get
            Return Me._Tabella
        End Get
        Set(value As String)
            If (String.Equals(Me._Tabella, value)=false) Then 
                Me.SendPropertyChanging
                Me._Tabella = value
                Me.SendPropertyChanged("Tabella")
            End If
        End Set
    End Property

    <Column(Storage:="_CampoInterno", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false, IsPrimaryKey:=true)> Public Property CampoInterno() As String
        Get
            Return Me._CampoInterno
        End Get
        Set(value As String)
            If (String.Equals(Me._CampoInterno, value)=false) Then 
                Me.SendPropertyChanging
                Me._CampoInterno = value
                Me.SendPropertyChanged("CampoInterno")
            End If
        End Set
    End Property

    <Column(Storage:="_Punteggio", DbType:="Int")> Public Property Punteggio() As Nullable(Of Integer)
        Get
            Return Me._Punteggio
        End Get
        Set(value As Nullable(Of Integer))
            If (Me._Punteggio.Equals(value)=false) Then 
                Me.SendPropertyChanging
                Me._Punteggio = value
                Me.SendPropertyChanged("Punteggio")
            End If
        End Set
    End Property

    <Column(Storage:="_Categoria_1", DbType:="NVarChar(50)")> Public Property Categoria_1() As String
        Get
            Return Me._Categoria_1
        End Get
        Set(value As String)
            If (String.Equals(Me._Categoria_1, value)=false) Then 
                Me.SendPropertyChanging
                Me._Categoria_1 = value
                Me.SendPropertyChanged("Categoria_1")
            End If
        End Set
    End Property

    <Column(Storage:="_Categoria_2", DbType:="NVarChar(50)")> Public Property Categoria_2() As String
        Get
            Return Me._Categoria_2
        End Get
        Set(value As String)
            If (String.Equals(Me._Categoria_2, value)=false) Then 
                Me.SendPropertyChanging
                Me._Categoria_2 = value
                Me.SendPropertyChanged("Categoria_2")
            End If
        End Set
    End Property

    <Column(Storage:="_Categoria_3", DbType:="NVarChar(50)")> Public Property Categoria_3() As String
        Get
            Return Me._Categoria_3
        End Get
        Set(value As String)
            If (String.Equals(Me._Categoria_3, value)=false) Then 
                Me.SendPropertyChanging
                Me._Categoria_3 = value
                Me.SendPropertyChanged("Categoria_3")
            End If
        End Set
    End Property

    <Column(Storage:="_Note", DbType:="NVarChar(250)")> Public Property Note() As String
        Get
            Return Me._Note
        End Get
        Set(value As String)
            If (String.Equals(Me._Note, value)=false) Then 
                Me.SendPropertyChanging
                Me._Note = value
                Me.SendPropertyChanged("Note")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Matches children whose Tabella and Campo equal this row's Tabella and CampoInterno,
    ''' mirroring the child's ThisKey and OtherKey.
    ''' </summary>
    <Association(Name:="CategoriaCampo_TraduzioneCampo", Storage:="_TraduzioneCampo", ThisKey:="Tabella,CampoInterno", OtherKey:="Tabella,Campo")> Public Property TraduzioneCampo() As EntitySet(Of TraduzioneCampo)
        Get
            Return Me._TraduzioneCampo
        End Get
        Set(value As EntitySet(Of TraduzioneCampo))
            ' The set object is never replaced; Assign loads the given items into the existing
            ' set, so the getter keeps returning the same instance.
            Me._TraduzioneCampo.Assign(value)
        End Set
    End Property

    Public Event PropertyChanging As System.ComponentModel.PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    Protected Overridable Sub SendPropertyChanging() 
        If ((Not (Me.PropertyChangingEvent) Is Nothing)  _
                    = true) Then 
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String]) 
        If ((Not (Me.PropertyChangedEvent) Is Nothing)  _
                    = true) Then 
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub

    ''' <summary>
    ''' Called by the EntitySet after a child is added. It raises this parent's PropertyChanging,
    ''' then points the child here, which in turn copies Tabella and CampoInterno into the child's
    ''' key fields.
    ''' </summary>
    Private Sub attach_TraduzioneCampo(ByVal entity As TraduzioneCampo)
        Me.SendPropertyChanging
        entity.CategoriaCampo = Me
    End Sub

    ''' <summary>
    ''' Called after a child is removed; clearing the child's reference also sets its Tabella and
    ''' Campo fields to Nothing.
    ''' </summary>
    Private Sub detach_TraduzioneCampo(ByVal entity As TraduzioneCampo)
        Me.SendPropertyChanging
        entity.CategoriaCampo = Nothing
    End Sub
End Class

''' <summary>
''' Row of dbo.DesVar, whose only key is a server-generated integer identity. Chiave, Codice and
''' Lingua are required text but take no part in the row identity the DataContext uses.
''' </summary>
<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.DesVar")>  _
Public Class TestiDesVar
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Stays 0 on a new instance until the database assigns the identity on insert.
    ''' </summary>
    Private _ID As Integer
    
    Private _Chiave As String
    
    Private _Codice As String
    
    Private _Lingua As String
    
    Private _Descrizione As String
    
    Private _Sequenza As System.Nullable(Of Integer)
    
    Private _UserIns As String
    
    Private _DataIns As Date
    
    Private _UserMod As String
    
    Private _DataMod As String
    
    Private _Note As String
    
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' IsDbGenerated leaves the value to the database, and AutoSync.OnInsert makes LINQ to SQL read
    ''' the new identity back into _ID after the insert.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property ID() As Integer
        Get
            Return Me._ID
        End Get
        Set
            ' Integers compare with =, so unlike the string setters there is no Nothing case to
            ' handle.
            If ((Me._ID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._ID = value
                Me.SendPropertyChanged("ID")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Chiave", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false)>  _
    Public Property Chiave() As String
        Get
            Return Me._Chiave
        End Get
        Set
            If (String.Equals(Me._Chiave, value) = false) Then
                Me.SendPropertyChanging
                Me._Chiave = value
                Me.SendPropertyChanged("Chiave")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Codice", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false)>  _
    Public Property Codice() As String
        Get
            Return Me._Codice
        End Get
        Set
            If (String.Equals(Me._Codice, value) = false) Then
                Me.SendPropertyChanging
                Me._Codice = value
                Me.SendPropertyChanged("Codice")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Lingua", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false)>  _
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Descrizione", DbType:="NVarChar(50)")>  _
    Public Property Descrizione() As String
        Get
            Return Me._Descrizione
        End Get
        Set
            If (String.Equals(Me._Descrizione, value) = false) Then
                Me.SendPropertyChanging
                Me._Descrizione = value
                Me.SendPropertyChanged("Descrizione")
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
            ' The Date = operator compares ticks, giving the same result as the Equals call used
            ' for MappaCampi.DataIns.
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
    ''' This column is text, NVarChar(50), unlike the DateTime DataMod in MappaCampi, so any date
    ''' stored here is formatted by the caller and compared ordinally as a string.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DataMod", DbType:="NVarChar(50)")>  _
    Public Property DataMod() As String
        Get
            Return Me._DataMod
        End Get
        Set
            If (String.Equals(Me._DataMod, value) = false) Then
                Me.SendPropertyChanging
                Me._DataMod = value
                Me.SendPropertyChanged("DataMod")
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
    
    Public Event PropertyChanging As Global.System.ComponentModel.PropertyChangingEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Shared across all instances of this class and every property; handlers cannot read a
    ''' property name from it.
    ''' </summary>
    Private Shared emptyChangingEventArgs As Global.System.ComponentModel.PropertyChangingEventArgs = New Global.System.ComponentModel.PropertyChangingEventArgs(String.Empty)
    
    Protected Overridable Sub SendPropertyChanging()
        If ((Not (Me.PropertyChangingEvent) Is Nothing)  _
                    = true) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub
    
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
        If ((Not (Me.PropertyChangedEvent) Is Nothing)  _
                    = true) Then
            RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class

''' <summary>
''' Row of dbo.LingueDisponibili keyed by Lingua alone, up to 100 characters. All other columns are
''' nullable, so Priorita may be unset and Attiva and Disponibile each hold one of three states:
''' Nothing, True or False.
''' </summary>
<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.LingueDisponibili")>  _
Public Class LingueDisponibili
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
    
    Private _Lingua As String
    
    Private _NomeLingua As String
    
    Private _Note As String
    
    Private _Priorita As System.Nullable(Of Integer)
    
    Private _Attiva As System.Nullable(Of Boolean)
    
    Private _Disponibile As System.Nullable(Of Boolean)
    
    Public Sub New()
        MyBase.New
    End Sub
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Lingua", DbType:="NVarChar(100) NOT NULL", CanBeNull:=false, IsPrimaryKey:=true)>  _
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_NomeLingua", DbType:="NVarChar(100)")>  _
    Public Property NomeLingua() As String
        Get
            Return Me._NomeLingua
        End Get
        Set
            If (String.Equals(Me._NomeLingua, value) = false) Then
                Me.SendPropertyChanging
                Me._NomeLingua = value
                Me.SendPropertyChanged("NomeLingua")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Note", DbType:="NVarChar(150)")>  _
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Priorita", DbType:="Int")>  _
    Public Property Priorita() As System.Nullable(Of Integer)
        Get
            Return Me._Priorita
        End Get
        Set
            ' Nullable(Of Integer).Equals counts Nothing against 0 as a change, so setting
            ' Priorita to 0 on an unset row raises the events.
            If (Me._Priorita.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Priorita = value
                Me.SendPropertyChanged("Priorita")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Attiva", DbType:="Bit")>  _
    Public Property Attiva() As System.Nullable(Of Boolean)
        Get
            Return Me._Attiva
        End Get
        Set
            ' Nullable(Of Boolean).Equals tells Nothing apart from False, so setting False on an
            ' unset flag counts as a change and is saved.
            If (Me._Attiva.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Attiva = value
                Me.SendPropertyChanged("Attiva")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Disponibile", DbType:="Bit")>  _
    Public Property Disponibile() As System.Nullable(Of Boolean)
        Get
            Return Me._Disponibile
        End Get
        Set
            If (Me._Disponibile.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Disponibile = value
                Me.SendPropertyChanged("Disponibile")
            End If
        End Set
    End Property
    
    Public Event PropertyChanging As Global.System.ComponentModel.PropertyChangingEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' One shared empty-name args object, as in the other classes; it is never modified, so sharing
    ''' it among instances is harmless.
    ''' </summary>
    Private Shared emptyChangingEventArgs As Global.System.ComponentModel.PropertyChangingEventArgs = New Global.System.ComponentModel.PropertyChangingEventArgs(String.Empty)
    
    ''' <summary>
    ''' Skips the raise when no handler is attached, so an entity outside a DataContext pays nothing
    ''' for the notification.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        If ((Not (Me.PropertyChangingEvent) Is Nothing)  _
                    = true) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub
    
    ''' <summary>
    ''' Builds new args with the name passed by each setter, which matches the property name
    ''' exactly.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
        If ((Not (Me.PropertyChangedEvent) Is Nothing)  _
                    = true) Then
            RaiseEvent PropertyChanged(Me, New Global.System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class
