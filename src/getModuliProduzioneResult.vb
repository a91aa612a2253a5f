' Holds one row of a query result, matching columns to properties through the Column attributes:
' an ID, a Modulo name, an optional PathPDF, optional DatiPDF bytes, a Formato and a Note. Unlike
' a table entity, it has no Table attribute and raises no change events, so its setters only store
' values and nothing tracks edits.
Imports System.Data.Linq
Imports System.Data.Linq.Mapping

Public Class getModuliProduzioneResult

    Private _ID As Integer
    Private _Modulo As String
    Private _PathPDF As String
    Private _DatiPDF As Binary
    Private _Formato As String
    Private _Note As String

    Public Sub New()
        MyBase.New()
    End Sub

    <Column(Storage:="_ID", DbType:="Int NOT NULL")>
    Public Property ID() As Integer
        Get
            Return Me._ID
        End Get
        Set(ByVal value As Integer)
            If ((Me._ID = value) = False) Then
                Me._ID = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' CanBeNull:=False declares the column non-nullable, so a null is not expected here when rows
    ''' are materialized.
    ''' </summary>
    <Column(Storage:="_Modulo", DbType:="NVarChar(50) NOT NULL", CanBeNull:=False)>
    Public Property Modulo() As String
        Get
            Return Me._Modulo
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Modulo, value) = False) Then
                Me._Modulo = value
            End If
        End Set
    End Property

    <Column(Storage:="_PathPDF", DbType:="NVarChar(255)")>
    Public Property PathPDF() As String
        Get
            Return Me._PathPDF
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._PathPDF, value) = False) Then
                Me._PathPDF = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Image is a large binary column that may be null; Object.Equals handles Nothing on either
    ''' side before deferring to the Binary value's own Equals.
    ''' </summary>
    <Column(Storage:="_DatiPDF", DbType:="Image")>
    Public Property DatiPDF() As Binary
        Get
            Return Me._DatiPDF
        End Get
        Set(ByVal value As Binary)
            If (Object.Equals(Me._DatiPDF, value) = False) Then
                Me._DatiPDF = value
            End If
        End Set
    End Property

    <Column(Storage:="_Formato", DbType:="NVarChar(5)")>
    Public Property Formato() As String
        Get
            Return Me._Formato
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Formato, value) = False) Then
                Me._Formato = value
            End If
        End Set
    End Property

    <Column(Storage:="_Note", DbType:="NVarChar(255)")>
    Public Property Note() As String
        Get
            Return Me._Note
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Note, value) = False) Then
                Me._Note = value
            End If
        End Set
    End Property
End Class
