' Maps one row of dbo.ProduzioniVelvoro for LINQ to SQL. Each row is an order identified by
' Ordine, with its line, date, start and end Matricola values, pallet data, quantity, article
' code, an integer Stato, six label strings and an unbounded Distinta text. Every setter compares
' the new value with its field and only on a difference raises PropertyChanging, stores the value
' and raises PropertyChanged with the property name. VelvoroDataContext exposes these rows, and
' its change tracker depends on PropertyChanging coming before each write so it keeps the original
' values for the UPDATE.
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.ComponentModel
Imports System.Linq.Expressions
<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.ProduzioniVelvoro")>  _
Public Class ProduzioniVelvoro
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Shared by every instance and reused for every PropertyChanging event. Its empty property
    ''' name tells listeners that something is changing but not what.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
    
    Private _ID As Long
    
    Private _Ordine As String
    
    Private _Linea As String
    
    Private _DataOrdine As Date
    
    Private _MatricolaStart As String
    
    Private _MatricolaEnd As String
    
    Private _PalletSize As System.Nullable(Of Integer)
    
    Private _PalletNumber As String
    
    Private _QtaOrdine As Integer
    
    Private _CodiceArticolo As String
    
    Private _Stato As Integer
    
    Private _Label1 As String
    
    Private _Label2 As String
    
    Private _Label3 As String
    
    Private _Label4 As String
    
    Private _Label5 As String
    
    Private _Label6 As String
    
    Private _Distinta As String
    
    Public Event PropertyChanging As Global.System.ComponentModel.PropertyChangingEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanging.PropertyChanging
    
    Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' ID is generated by the database but is not the primary key; Ordine is. LINQ to SQL omits ID
    ''' from the INSERT and, with AutoSync.Always, reads it back after every insert and update,
    ''' overwriting any value assigned in code.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ID", AutoSync:=AutoSync.Always, DbType:="BigInt NOT NULL IDENTITY", IsDbGenerated:=true)>  _
    Public Property ID() As Long
        Get
            Return Me._ID
        End Get
        Set
            ' Compares Long values, so assigning the current ID again raises nothing.
            If ((Me._ID = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._ID = value
                Me.SendPropertyChanged("ID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Ordine alone identifies the object to LINQ to SQL, so rows with the same order string
    ''' resolve to one cached instance within a DataContext. Changing Ordine on a tracked object is
    ''' rejected when changes are submitted.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Ordine", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false, IsPrimaryKey:=true)>  _
    Public Property Ordine() As String
        Get
            Return Me._Ordine
        End Get
        Set
            ' The shared String.Equals is ordinal and treats Nothing as equal to Nothing, so "A1"
            ' to "a1" is a change but Nothing to Nothing is not.
            If (String.Equals(Me._Ordine, value) = false) Then
                Me.SendPropertyChanging
                Me._Ordine = value
                Me.SendPropertyChanged("Ordine")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Linea is nullable text up to 50 characters; assigning Nothing stores SQL NULL.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Linea", DbType:="NVarChar(50)")>  _
    Public Property Linea() As String
        Get
            Return Me._Linea
        End Get
        Set
            If (String.Equals(Me._Linea, value) = false) Then
                Me.SendPropertyChanging
                Me._Linea = value
                Me.SendPropertyChanged("Linea")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' A non-nullable Date, so a new object starts at Date.MinValue in year 1. That is below the
    ''' 1753 floor of SQL Server datetime, so the field must be assigned before inserting.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DataOrdine", DbType:="DateTime NOT NULL")>  _
    Public Property DataOrdine() As Date
        Get
            Return Me._DataOrdine
        End Get
        Set
            ' Date equality compares ticks only, so values differing only in Kind raise no events.
            If ((Me._DataOrdine = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._DataOrdine = value
                Me.SendPropertyChanged("DataOrdine")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' MatricolaStart and MatricolaEnd are both NOT NULL, so each needs a string before insert;
    ''' nothing in this class relates the two values to each other.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_MatricolaStart", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false)>  _
    Public Property MatricolaStart() As String
        Get
            Return Me._MatricolaStart
        End Get
        Set
            If (String.Equals(Me._MatricolaStart, value) = false) Then
                Me.SendPropertyChanging
                Me._MatricolaStart = value
                Me.SendPropertyChanged("MatricolaStart")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_MatricolaEnd", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false)>  _
    Public Property MatricolaEnd() As String
        Get
            Return Me._MatricolaEnd
        End Get
        Set
            If (String.Equals(Me._MatricolaEnd, value) = false) Then
                Me.SendPropertyChanging
                Me._MatricolaEnd = value
                Me.SendPropertyChanged("MatricolaEnd")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Nullable.Equals treats Nothing as equal only to Nothing, so clearing a size of 10 to Nothing
    ''' raises both events.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PalletSize", DbType:="Int")>  _
    Public Property PalletSize() As System.Nullable(Of Integer)
        Get
            Return Me._PalletSize
        End Get
        Set
            If (Me._PalletSize.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._PalletSize = value
                Me.SendPropertyChanged("PalletSize")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' PalletNumber is text, not a number, and is compared as a string like the other text columns.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PalletNumber", DbType:="NVarChar(50)")>  _
    Public Property PalletNumber() As String
        Get
            Return Me._PalletNumber
        End Get
        Set
            If (String.Equals(Me._PalletNumber, value) = false) Then
                Me.SendPropertyChanging
                Me._PalletNumber = value
                Me.SendPropertyChanged("PalletNumber")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' A non-nullable Integer, so a new object starts at 0. Assigning 0 to a new object raises no
    ''' events because it equals the default, and 0 is what gets inserted if the value is never set.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_QtaOrdine", DbType:="Int NOT NULL")>  _
    Public Property QtaOrdine() As Integer
        Get
            Return Me._QtaOrdine
        End Get
        Set
            If ((Me._QtaOrdine = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._QtaOrdine = value
                Me.SendPropertyChanged("QtaOrdine")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' NOT NULL, so a string must be assigned before inserting or the database rejects the row.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CodiceArticolo", DbType:="NVarChar(50) NOT NULL", CanBeNull:=false)>  _
    Public Property CodiceArticolo() As String
        Get
            Return Me._CodiceArticolo
        End Get
        Set
            If (String.Equals(Me._CodiceArticolo, value) = false) Then
                Me.SendPropertyChanging
                Me._CodiceArticolo = value
                Me.SendPropertyChanged("CodiceArticolo")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Plain Integer with no range checked here. A new object starts at 0, which is inserted unless
    ''' the value is changed.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Stato", DbType:="Int NOT NULL")>  _
    Public Property Stato() As Integer
        Get
            Return Me._Stato
        End Get
        Set
            If ((Me._Stato = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._Stato = value
                Me.SendPropertyChanged("Stato")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Label1 to Label6 are six independent nullable text columns of up to 50 characters each, all
    ''' using the same compare-then-notify setter.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Label1", DbType:="NVarChar(50)")>  _
    Public Property Label1() As String
        Get
            Return Me._Label1
        End Get
        Set
            If (String.Equals(Me._Label1, value) = false) Then
                Me.SendPropertyChanging
                Me._Label1 = value
                Me.SendPropertyChanged("Label1")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Label2", DbType:="NVarChar(50)")>  _
    Public Property Label2() As String
        Get
            Return Me._Label2
        End Get
        Set
            If (String.Equals(Me._Label2, value) = false) Then
                Me.SendPropertyChanging
                Me._Label2 = value
                Me.SendPropertyChanged("Label2")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Label3", DbType:="NVarChar(50)")>  _
    Public Property Label3() As String
        Get
            Return Me._Label3
        End Get
        Set
            If (String.Equals(Me._Label3, value) = false) Then
                Me.SendPropertyChanging
                Me._Label3 = value
                Me.SendPropertyChanged("Label3")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Label4", DbType:="NVarChar(50)")>  _
    Public Property Label4() As String
        Get
            Return Me._Label4
        End Get
        Set
            If (String.Equals(Me._Label4, value) = false) Then
                Me.SendPropertyChanging
                Me._Label4 = value
                Me.SendPropertyChanged("Label4")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Label5", DbType:="NVarChar(50)")>  _
    Public Property Label5() As String
        Get
            Return Me._Label5
        End Get
        Set
            If (String.Equals(Me._Label5, value) = false) Then
                Me.SendPropertyChanging
                Me._Label5 = value
                Me.SendPropertyChanged("Label5")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Label6", DbType:="NVarChar(50)")>  _
    Public Property Label6() As String
        Get
            Return Me._Label6
        End Get
        Set
            If (String.Equals(Me._Label6, value) = false) Then
                Me.SendPropertyChanging
                Me._Label6 = value
                Me.SendPropertyChanged("Label6")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' NVarChar(MAX) has no fixed length, so Distinta can hold text far longer than the
    ''' 50-character columns above.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Distinta", DbType:="NVarChar(MAX)")>  _
    Public Property Distinta() As String
        Get
            Return Me._Distinta
        End Get
        Set
            If (String.Equals(Me._Distinta, value) = false) Then
                Me.SendPropertyChanging
                Me._Distinta = value
                Me.SendPropertyChanged("Distinta")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Raises nothing while PropertyChangingEvent, the delegate field behind the event, is Nothing.
    ''' Overriding it changes notification for every setter at once.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        If ((Me.PropertyChangingEvent Is Nothing)  _
                    = false) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub
    
    ''' <summary>
    ''' Builds new arguments each time because the property name changes per call.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If ((Me.PropertyChangedEvent Is Nothing)  _
                    = false) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class
