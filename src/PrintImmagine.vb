' Maps one row of the dbo.PrintImmagine table to an object for LINQ to SQL, with one backing field
' and one mapped property per column. Every setter follows the same order: it skips the assignment
' if the value is unchanged, raises PropertyChanging, stores the value, then raises
' PropertyChanged with the property name. A DataContext tracking the object relies on this order
' to capture original values before the first edit, so it can later work out what to update.
Imports System.Data
Imports System.ComponentModel
Imports System.Data.Linq.Mapping

<Table(Name:="dbo.PrintImmagine")>
Public Class PrintImmagine
    Implements INotifyPropertyChanging, INotifyPropertyChanged

    Private _ID As Integer
    Private _Campo As String
    Private _Layout As Integer
    Private _Posizione As Integer
    Private _Alternativa As String
    Private _Sinistra As Integer
    Private _Sotto As Integer
    Private _Larghezza As Integer
    Private _Altezza As Integer
    Private _Scala As Integer
    Private _Rotazione As Integer
    Private _Note1 As String
    Private _Note2 As String

    ''' <summary>
    ''' One shared instance serves every PropertyChanging event, so its property name is always
    ''' empty; listeners learn only that some property of this object is about to change, not which
    ''' one.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' A new object starts with ID zero and the database assigns the identity value;
    ''' AutoSync.OnInsert copies the generated key back into _ID after the row is inserted.
    ''' </summary>
    <Column(Storage:="_ID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True)>
    Public Property ID() As Integer
        Get
            Return Me._ID
        End Get
        Set(ByVal value As Integer)
            ' Because of the equality guard, assigning the value already held raises neither
            ' event, so listeners see nothing for a no-op assignment.
            If ((Me._ID = value) = False) Then
                Me.SendPropertyChanging()
                Me._ID = value
                Me.SendPropertyChanged("ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' NChar(10) is fixed length, so SQL Server pads stored values with trailing spaces to ten
    ''' characters; a value read back can therefore differ from the one assigned, and longer values
    ''' do not fit the column.
    ''' </summary>
    <Column(Storage:="_Campo", DbType:="NChar(10) NOT NULL", CanBeNull:=False)>
    Public Property Campo() As String
        Get
            Return Me._Campo
        End Get
        Set(ByVal value As String)
            ' The shared String.Equals is ordinal and case-sensitive and treats two Nothing values
            ' as equal, so only a real change of text raises the events, including a change of
            ' case or of trailing spaces.
            If (String.Equals(Me._Campo, value) = False) Then
                Me.SendPropertyChanging()
                Me._Campo = value
                Me.SendPropertyChanged("Campo")
            End If
        End Set
    End Property

    <Column(Storage:="_Layout", DbType:="Int NOT NULL")>
    Public Property Layout() As Integer
        Get
            Return Me._Layout
        End Get
        Set(ByVal value As Integer)
            If ((Me._Layout = value) = False) Then
                Me.SendPropertyChanging()
                Me._Layout = value
                Me.SendPropertyChanged("Layout")
            End If
        End Set
    End Property

    <Column(Storage:="_Posizione", DbType:="Int NOT NULL")>
    Public Property Posizione() As Integer
        Get
            Return Me._Posizione
        End Get
        Set(ByVal value As Integer)
            If ((Me._Posizione = value) = False) Then
                Me.SendPropertyChanging()
                Me._Posizione = value
                Me.SendPropertyChanged("Posizione")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Alternativa, Note1 and Note2 have no NOT NULL, so they may hold Nothing; the other columns
    ''' apart from Campo are Int NOT NULL and hold zero on a new object.
    ''' </summary>
    <Column(Storage:="_Alternativa", DbType:="NVarChar(100)")>
    Public Property Alternativa() As String
        Get
            Return Me._Alternativa
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Alternativa, value) = False) Then
                Me.SendPropertyChanging()
                Me._Alternativa = value
                Me.SendPropertyChanged("Alternativa")
            End If
        End Set
    End Property

    <Column(Storage:="_Sinistra", DbType:="Int NOT NULL")>
    Public Property Sinistra() As Integer
        Get
            Return Me._Sinistra
        End Get
        Set(ByVal value As Integer)
            If ((Me._Sinistra = value) = False) Then
                Me.SendPropertyChanging()
                Me._Sinistra = value
                Me.SendPropertyChanged("Sinistra")
            End If
        End Set
    End Property

    <Column(Storage:="_Sotto", DbType:="Int NOT NULL")>
    Public Property Sotto() As Integer
        Get
            Return Me._Sotto
        End Get
        Set(ByVal value As Integer)
            If ((Me._Sotto = value) = False) Then
                Me.SendPropertyChanging()
                Me._Sotto = value
                Me.SendPropertyChanged("Sotto")
            End If
        End Set
    End Property

    <Column(Storage:="_Larghezza", DbType:="Int NOT NULL")>
    Public Property Larghezza() As Integer
        Get
            Return Me._Larghezza
        End Get
        Set(ByVal value As Integer)
            If ((Me._Larghezza = value) = False) Then
                Me.SendPropertyChanging()
                Me._Larghezza = value
                Me.SendPropertyChanged("Larghezza")
            End If
        End Set
    End Property

    <Column(Storage:="_Altezza", DbType:="Int NOT NULL")>
    Public Property Altezza() As Integer
        Get
            Return Me._Altezza
        End Get
        Set(ByVal value As Integer)
            If ((Me._Altezza = value) = False) Then
                Me.SendPropertyChanging()
                Me._Altezza = value
                Me.SendPropertyChanged("Altezza")
            End If
        End Set
    End Property

    <Column(Storage:="_Scala", DbType:="Int NOT NULL")>
    Public Property Scala() As Integer
        Get
            Return Me._Scala
        End Get
        Set(ByVal value As Integer)
            If ((Me._Scala = value) = False) Then
                Me.SendPropertyChanging()
                Me._Scala = value
                Me.SendPropertyChanged("Scala")
            End If
        End Set
    End Property

    <Column(Storage:="_Rotazione", DbType:="Int NOT NULL")>
    Public Property Rotazione() As Integer
        Get
            Return Me._Rotazione
        End Get
        Set(ByVal value As Integer)
            If ((Me._Rotazione = value) = False) Then
                Me.SendPropertyChanging()
                Me._Rotazione = value
                Me.SendPropertyChanged("Rotazione")
            End If
        End Set
    End Property

    <Column(Storage:="_Note1", DbType:="NVarChar(100)")>
    Public Property Note1() As String
        Get
            Return Me._Note1
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Note1, value) = False) Then
                Me.SendPropertyChanging()
                Me._Note1 = value
                Me.SendPropertyChanged("Note1")
            End If
        End Set
    End Property

    <Column(Storage:="_Note2", DbType:="NVarChar(100)")>
    Public Property Note2() As String
        Get
            Return Me._Note2
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Note2, value) = False) Then
                Me.SendPropertyChanging()
                Me._Note2 = value
                Me.SendPropertyChanged("Note2")
            End If
        End Set
    End Property

    ''' <summary>
    ''' This is raised before the field is overwritten, which lets a change tracker read the old
    ''' value; because it is Overridable, a derived class can replace or extend the notification.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
    End Sub

    ''' <summary>
    ''' This is raised after the field holds the new value, with a fresh event args object carrying
    ''' the property name so bound listeners can refresh just that property.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub
End Class
