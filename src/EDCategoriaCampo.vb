' Maps one row of the dbo.CategoriaCampo table for LINQ to SQL, identified by the pair Tabella and
' CampoInterno. Every property setter compares the incoming value with its backing field. Only
' when they differ does it call SendPropertyChanging, write the field and then call
' SendPropertyChanged with the property name. A DataContext tracking the object listens to
' PropertyChanging so it can snapshot the row before its first edit. The Storage setting on each
' column lets LINQ to SQL fill the private fields directly when loading, so reading rows raises no
' events.
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.ComponentModel
Imports System.Linq.Expressions
<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.CategoriaCampo")>  _
Public Class EDCategoriaCampo
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' One shared argument object with an empty property name is reused for every PropertyChanging
    ''' event on every instance. Listeners learn that some property is about to change but not which
    ''' one, and no allocation happens per edit.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
    
    Private _Tabella As String
    
    Private _CampoInterno As String
    
    Private _Punteggio As System.Nullable(Of Integer)
    
    Private _Categoria_1 As String
    
    Private _Categoria_2 As String
    
    Private _Categoria_3 As String
    
    Private _Note As String
    
    Private _TipoCampo As String
    
    Private _ElencoValori As String
    
    Public Event PropertyChanging As Global.System.ComponentModel.PropertyChangingEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' Tabella and CampoInterno together form the primary key, so each pair must be unique in the
    ''' table. LINQ to SQL uses the pair as the object's identity and rejects a change to either one
    ''' on a tracked object when changes are submitted.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Tabella", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false, IsPrimaryKey:=true)>  _
    Public Property Tabella() As String
        Get
            Return Me._Tabella
        End Get
        Set
            ' The shared String.Equals treats two Nothing values as equal and compares ordinally.
            ' Setting Nothing over Nothing therefore raises nothing, while changing "abc" to "ABC"
            ' raises both events.
            If (String.Equals(Me._Tabella, value) = false) Then
                ' PropertyChanging must be raised before the field is overwritten so the change
                ' tracker can record the old value; raising it after the assignment would let the
                ' first edit go unnoticed.
                Me.SendPropertyChanging
                Me._Tabella = value
                Me.SendPropertyChanged("Tabella")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CampoInterno", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false, IsPrimaryKey:=true)>  _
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
    
    ''' <summary>
    ''' Nullable to match the nullable Int column; a value of Nothing is stored as SQL NULL.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Punteggio", DbType:="Int")>  _
    Public Property Punteggio() As System.Nullable(Of Integer)
        Get
            Return Me._Punteggio
        End Get
        Set
            ' Nullable.Equals treats an empty value as equal only to another empty one. Going from
            ' Nothing to 0 counts as a change and raises both events, while Nothing to Nothing
            ' raises none.
            If (Me._Punteggio.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Punteggio = value
                Me.SendPropertyChanged("Punteggio")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Categoria_1", DbType:="NVarChar(50)")>  _
    Public Property Categoria_1() As String
        Get
            Return Me._Categoria_1
        End Get
        Set
            If (String.Equals(Me._Categoria_1, value) = false) Then
                Me.SendPropertyChanging
                Me._Categoria_1 = value
                Me.SendPropertyChanged("Categoria_1")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Categoria_2", DbType:="NVarChar(50)")>  _
    Public Property Categoria_2() As String
        Get
            Return Me._Categoria_2
        End Get
        Set
            If (String.Equals(Me._Categoria_2, value) = false) Then
                Me.SendPropertyChanging
                Me._Categoria_2 = value
                Me.SendPropertyChanged("Categoria_2")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Categoria_3", DbType:="NVarChar(50)")>  _
    Public Property Categoria_3() As String
        Get
            Return Me._Categoria_3
        End Get
        Set
            If (String.Equals(Me._Categoria_3, value) = false) Then
                Me.SendPropertyChanging
                Me._Categoria_3 = value
                Me.SendPropertyChanged("Categoria_3")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The length in DbType, 250 here, is not checked by the setter, so a longer string is accepted
    ''' in memory and only the database can reject it.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Note", DbType:="NVarChar(250)")>  _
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
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TipoCampo", DbType:="NVarChar(10)")>  _
    Public Property TipoCampo() As String
        Get
            Return Me._TipoCampo
        End Get
        Set
            If (String.Equals(Me._TipoCampo, value) = false) Then
                Me.SendPropertyChanging
                Me._TipoCampo = value
                Me.SendPropertyChanged("TipoCampo")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ElencoValori", DbType:="NVarChar(255)")>  _
    Public Property ElencoValori() As String
        Get
            Return Me._ElencoValori
        End Get
        Set
            If (String.Equals(Me._ElencoValori, value) = false) Then
                Me.SendPropertyChanging
                Me._ElencoValori = value
                Me.SendPropertyChanged("ElencoValori")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' PropertyChangingEvent is the delegate field Visual Basic generates behind the event and is
    ''' Nothing while no handler is attached, in which case nothing is raised. Because the method is
    ''' Overridable, a subclass can change notification for every setter at once.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        If ((Me.PropertyChangingEvent Is Nothing)  _
                    = false) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub
    
    ''' <summary>
    ''' A new argument object is built on each call because, unlike the changing event, this one
    ''' carries the name of the property just written.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If ((Me.PropertyChangedEvent Is Nothing)  _
                    = false) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class
