' Maps one row of dbo.DesVar for LINQ to SQL, keyed by a database-generated integer ID. Each row
' carries a Chiave, Codice and Lingua triple with its Descrizione, a Sequenza ordering value and
' insert and modify audit columns. The setters all follow one pattern: compare with the backing
' field, and only on a difference raise PropertyChanging, store the value, then raise
' PropertyChanged with the property name. EditDesvarDataContext exposes these rows through its
' EDDesVar table, and its change tracker relies on the changing event arriving before each write.
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.ComponentModel
Imports System.Linq.Expressions
<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.DesVar")>  _
Public Class EDDesVar
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Shared by all instances and reused for every PropertyChanging event. Its empty property name
    ''' means listeners are not told which member is about to change.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
    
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
    
    Public Event PropertyChanging As Global.System.ComponentModel.PropertyChangingEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' The IDENTITY value comes from the database. LINQ to SQL leaves it out of the INSERT and,
    ''' because of AutoSync.OnInsert, copies the generated number back into _ID afterwards, so a
    ''' value set here before inserting is not stored.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true)>  _
    Public Property ID() As Integer
        Get
            Return Me._ID
        End Get
        Set
            ' Plain integer comparison, so assigning the current ID again raises no events.
            If ((Me._ID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._ID = value
                Me.SendPropertyChanged("ID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Chiave, Codice and Lingua are NOT NULL, so each must hold a string before the row is
    ''' inserted; the database rejects a Nothing here on insert.
    ''' </summary>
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
            ' Same ordinal, Nothing-aware comparison as the other string setters, so only a real
            ' change of characters or case raises events.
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
            ' Nothing to Nothing counts as equal, but Nothing to 1 or 1 to Nothing raises both
            ' events.
            If (Me._Sequenza.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Sequenza = value
                Me.SendPropertyChanged("Sequenza")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Must be set before insert because the column is NOT NULL and this class applies no default.
    ''' </summary>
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
    
    ''' <summary>
    ''' As a non-nullable Date, a new object starts at Date.MinValue in year 1. SQL Server datetime
    ''' only reaches back to 1753, so this must be assigned before inserting.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DataIns", DbType:="DateTime NOT NULL")>  _
    Public Property DataIns() As Date
        Get
            Return Me._DataIns
        End Get
        Set
            ' Date equality compares ticks only, so two values with the same clock time but a
            ' different Kind count as equal and raise no events.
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
    ''' Kept as text of up to 50 characters rather than as a Date and compared as a string, so two
    ''' different spellings of the same moment count as different values.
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
    
    ''' <summary>
    ''' Raises nothing while PropertyChangingEvent, the delegate field behind the event, is Nothing.
    ''' Overriding this changes notification for every setter.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        If ((Me.PropertyChangingEvent Is Nothing)  _
                    = false) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub
    
    ''' <summary>
    ''' Allocates fresh arguments each time because the property name differs per call.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If ((Me.PropertyChangedEvent Is Nothing)  _
                    = false) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class
