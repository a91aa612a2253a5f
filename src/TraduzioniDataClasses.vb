' Defines plain row classes that LINQ to SQL fills from query or stored procedure results, one
' class per result shape. Each Column attribute ties a result column to a private field through
' Storage, so materialized rows write the field directly rather than going through the property
' setter. No instance refers to another and none keeps shared state. Every setter compares the
' incoming value with the stored one and assigns only when they differ, and none of them raises
' change notifications.
Imports System.Data.Linq.Mapping

''' <summary>
''' Holds one attachment row for an article: its key, the name, path, type and language of the
''' document, a copy count, a sequence position, a revision text, a note and a document number.
''' </summary>
Public Class getAllegatiArticoloResult
	
	Private _ChiaveArticolo As String
	
	Private _NomeDoc As String
	
	Private _PathDoc As String
	
	''' <summary>
	''' Nullable because the Int column allows NULL, so a missing copy count stays Nothing rather
	''' than becoming 0.
	''' </summary>
	Private _Copie As System.Nullable(Of Integer)
	
	Private _Sequenza As System.Nullable(Of Integer)
	
	Private _TipoDoc As String
	
	Private _LinguaDoc As String
	
	Private _MaxRev As String
	
	Private _Note As String
	
	Private _NumeroDoc As String
	
	''' <summary>
	''' An explicit parameterless constructor lets LINQ to SQL create the instance before it fills
	''' the fields.
	''' </summary>
	Public Sub New()
		MyBase.New
	End Sub
	
	''' <summary>
	''' CanBeNull:=False marks the key as required in the mapping, but the setter itself accepts
	''' Nothing without a check.
	''' </summary>
	<Column(Storage:="_ChiaveArticolo", DbType:="NVarChar(50) NOT NULL", CanBeNull:=False)> _
	Public Property ChiaveArticolo() As String
		Get
			Return Me._ChiaveArticolo
		End Get
		Set
			' The shared String.Equals is ordinal and handles Nothing on either side: Nothing vs
			' Nothing is equal and skips the assignment, while "ab" vs "AB" differ and are
			' assigned.
			If (String.Equals(Me._ChiaveArticolo, value) = False) Then
				Me._ChiaveArticolo = value
			End If
		End Set
	End Property
	
	<Column(Storage:="_NomeDoc", DbType:="NVarChar(255)")> _
	Public Property NomeDoc() As String
		Get
			Return Me._NomeDoc
		End Get
		Set
			If (String.Equals(Me._NomeDoc, value) = False) Then
				Me._NomeDoc = value
			End If
		End Set
	End Property
	
	<Column(Storage:="_PathDoc", DbType:="NVarChar(255)")> _
	Public Property PathDoc() As String
		Get
			Return Me._PathDoc
		End Get
		Set
			If (String.Equals(Me._PathDoc, value) = False) Then
				Me._PathDoc = value
			End If
		End Set
	End Property
	
	<Column(Storage:="_Copie", DbType:="Int")> _
	Public Property Copie() As System.Nullable(Of Integer)
		Get
			Return Me._Copie
		End Get
		Set
			' Nullable.Equals treats two Nothing values as equal and Nothing vs 0 as different, so
			' setting 0 over Nothing stores 0.
			If (Me._Copie.Equals(value) = False) Then
				Me._Copie = value
			End If
		End Set
	End Property
	
	<Column(Storage:="_Sequenza", DbType:="Int")> _
	Public Property Sequenza() As System.Nullable(Of Integer)
		Get
			Return Me._Sequenza
		End Get
		Set
			If (Me._Sequenza.Equals(value) = False) Then
				Me._Sequenza = value
			End If
		End Set
	End Property
	
	<Column(Storage:="_TipoDoc", DbType:="NVarChar(255)")> _
	Public Property TipoDoc() As String
		Get
			Return Me._TipoDoc
		End Get
		Set
			If (String.Equals(Me._TipoDoc, value) = False) Then
				Me._TipoDoc = value
			End If
		End Set
	End Property
	
	<Column(Storage:="_LinguaDoc", DbType:="NVarChar(255)")> _
	Public Property LinguaDoc() As String
		Get
			Return Me._LinguaDoc
		End Get
		Set
			If (String.Equals(Me._LinguaDoc, value) = False) Then
				Me._LinguaDoc = value
			End If
		End Set
	End Property
	
	<Column(Storage:="_MaxRev", DbType:="NVarChar(255)")> _
	Public Property MaxRev() As String
		Get
			Return Me._MaxRev
		End Get
		Set
			If (String.Equals(Me._MaxRev, value) = False) Then
				Me._MaxRev = value
			End If
		End Set
	End Property
	
	<Column(Storage:="_Note", DbType:="NVarChar(255)")> _
	Public Property Note() As String
		Get
			Return Me._Note
		End Get
		Set
			If (String.Equals(Me._Note, value) = False) Then
				Me._Note = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' The DbType records a length of 50, but the setter checks no length, so a longer string is
	''' held in memory unchanged.
	''' </summary>
	<Column(Storage:="_NumeroDoc", DbType:="NVarChar(50)")> _
	Public Property NumeroDoc() As String
		Get
			Return Me._NumeroDoc
		End Get
		Set
			If (String.Equals(Me._NumeroDoc, value) = False) Then
				Me._NumeroDoc = value
			End If
		End Set
	End Property
End Class

''' <summary>
''' Holds one production line row: the plant, the line and a flag about printing schemes.
''' </summary>
Public Class getGestioneLineeProdResult
	
	Private _stabilimento As String
	
	Private _Linea As String
	
	''' <summary>
	''' Nullable Boolean, so a NULL bit column stays distinct from False.
	''' </summary>
	Private _stampaSchemi As System.Nullable(Of Boolean)
	
	Public Sub New()
		MyBase.New
	End Sub
	
	<Column(Storage:="_stabilimento", DbType:="NVarChar(50)")> _
	Public Property stabilimento() As String
		Get
			Return Me._stabilimento
		End Get
		Set
			If (String.Equals(Me._stabilimento, value) = False) Then
				Me._stabilimento = value
			End If
		End Set
	End Property
	
	<Column(Storage:="_Linea", DbType:="NVarChar(50)")> _
	Public Property Linea() As String
		Get
			Return Me._Linea
		End Get
		Set
			If (String.Equals(Me._Linea, value) = False) Then
				Me._Linea = value
			End If
		End Set
	End Property
	
	<Column(Storage:="_stampaSchemi", DbType:="Bit")> _
	Public Property stampaSchemi() As System.Nullable(Of Boolean)
		Get
			Return Me._stampaSchemi
		End Get
		Set
			' Comparing Nothing with False gives not equal, so the assignment goes ahead.
			If (Me._stampaSchemi.Equals(value) = False) Then
				Me._stampaSchemi = value
			End If
		End Set
	End Property
End Class


''' <summary>
''' Carries the same column mappings as the article attachment row, without the document number, so
''' code that reads NumeroDoc cannot be pointed at this type.
''' </summary>
Public Class getAllegatiProduzioneResult
	
	Private _ChiaveArticolo As String
	
	Private _NomeDoc As String
	
	Private _PathDoc As String
	
	Private _Copie As System.Nullable(Of Integer)
	
	Private _Sequenza As System.Nullable(Of Integer)
	
	Private _TipoDoc As String
	
	Private _LinguaDoc As String
	
	Private _MaxRev As String
	
	Private _Note As String
	
	Public Sub New()
		MyBase.New
	End Sub
	
	''' <summary>
	''' The same required-key mapping as in the article attachment row: CanBeNull:=False in the
	''' attribute only, with no check in the setter.
	''' </summary>
	<Column(Storage:="_ChiaveArticolo", DbType:="NVarChar(50) NOT NULL", CanBeNull:=False)> _
	Public Property ChiaveArticolo() As String
		Get
			Return Me._ChiaveArticolo
		End Get
		Set
			If (String.Equals(Me._ChiaveArticolo, value) = False) Then
				Me._ChiaveArticolo = value
			End If
		End Set
	End Property
	
	<Column(Storage:="_NomeDoc", DbType:="NVarChar(255)")> _
	Public Property NomeDoc() As String
		Get
			Return Me._NomeDoc
		End Get
		Set
			If (String.Equals(Me._NomeDoc, value) = False) Then
				Me._NomeDoc = value
			End If
		End Set
	End Property
	
	<Column(Storage:="_PathDoc", DbType:="NVarChar(255)")> _
	Public Property PathDoc() As String
		Get
			Return Me._PathDoc
		End Get
		Set
			If (String.Equals(Me._PathDoc, value) = False) Then
				Me._PathDoc = value
			End If
		End Set
	End Property
	
	<Column(Storage:="_Copie", DbType:="Int")> _
	Public Property Copie() As System.Nullable(Of Integer)
		Get
			Return Me._Copie
		End Get
		Set
			If (Me._Copie.Equals(value) = False) Then
				Me._Copie = value
			End If
		End Set
	End Property
	
	<Column(Storage:="_Sequenza", DbType:="Int")> _
	Public Property Sequenza() As System.Nullable(Of Integer)
		Get
			Return Me._Sequenza
		End Get
		Set
			If (Me._Sequenza.Equals(value) = False) Then
				Me._Sequenza = value
			End If
		End Set
	End Property
	
	<Column(Storage:="_TipoDoc", DbType:="NVarChar(255)")> _
	Public Property TipoDoc() As String
		Get
			Return Me._TipoDoc
		End Get
		Set
			If (String.Equals(Me._TipoDoc, value) = False) Then
				Me._TipoDoc = value
			End If
		End Set
	End Property
	
	<Column(Storage:="_LinguaDoc", DbType:="NVarChar(255)")> _
	Public Property LinguaDoc() As String
		Get
			Return Me._LinguaDoc
		End Get
		Set
			If (String.Equals(Me._LinguaDoc, value) = False) Then
				Me._LinguaDoc = value
			End If
		End Set
	End Property
	
	<Column(Storage:="_MaxRev", DbType:="NVarChar(255)")> _
	Public Property MaxRev() As String
		Get
			Return Me._MaxRev
		End Get
		Set
			If (String.Equals(Me._MaxRev, value) = False) Then
				Me._MaxRev = value
			End If
		End Set
	End Property
	
	<Column(Storage:="_Note", DbType:="NVarChar(255)")> _
	Public Property Note() As String
		Get
			Return Me._Note
		End Get
		Set
			If (String.Equals(Me._Note, value) = False) Then
				Me._Note = value
			End If
		End Set
	End Property
End Class


''' <summary>
''' Holds one print group row for a production: the user id, the production id, the line, the plant,
''' the year, the week and a format code.
''' </summary>
Public Class getGruppiStampaProduzioneResult
	
	''' <summary>
	''' A plain Integer defaults to 0, so a newly constructed row reports user 0 until a value is
	''' set.
	''' </summary>
	Private _IDUtente As Integer
	
	Private _IDProduzione As String
	
	Private _Linea As String
	
	Private _Stabilimento As String
	
	Private _Anno As String
	
	Private _Settimana As String
	
	Private _Formato As String
	
	Public Sub New()
		MyBase.New
	End Sub
	
	''' <summary>
	''' The column is NOT NULL and the property is non-nullable, so a NULL coming back for this
	''' column cannot be stored in this field.
	''' </summary>
	<Column(Storage:="_IDUtente", DbType:="Int NOT NULL")> _
	Public Property IDUtente() As Integer
		Get
			Return Me._IDUtente
		End Get
		Set
			' Integer comparison, so setting the same id again, for example 5 over 5, is skipped.
			If ((Me._IDUtente = value) = False) Then
				Me._IDUtente = value
			End If
		End Set
	End Property
	
	<Column(Storage:="_IDProduzione", DbType:="NVarChar(200)")> _
	Public Property IDProduzione() As String
		Get
			Return Me._IDProduzione
		End Get
		Set
			If (String.Equals(Me._IDProduzione, value) = False) Then
				Me._IDProduzione = value
			End If
		End Set
	End Property
	
	<Column(Storage:="_Linea", DbType:="NVarChar(200)")> _
	Public Property Linea() As String
		Get
			Return Me._Linea
		End Get
		Set
			If (String.Equals(Me._Linea, value) = False) Then
				Me._Linea = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' VarChar(2) NOT NULL and CanBeNull:=False make the plant code required in the mapping, while
	''' the setter still accepts Nothing or a string of any length.
	''' </summary>
	<Column(Storage:="_Stabilimento", DbType:="VarChar(2) NOT NULL", CanBeNull:=False)> _
	Public Property Stabilimento() As String
		Get
			Return Me._Stabilimento
		End Get
		Set
			If (String.Equals(Me._Stabilimento, value) = False) Then
				Me._Stabilimento = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' Year and week are held as text, so any numeric comparison or arithmetic needs parsing by the
	''' caller, and "10" sorts before "9" as an ordinal string.
	''' </summary>
	<Column(Storage:="_Anno", DbType:="NVarChar(200)")> _
	Public Property Anno() As String
		Get
			Return Me._Anno
		End Get
		Set
			If (String.Equals(Me._Anno, value) = False) Then
				Me._Anno = value
			End If
		End Set
	End Property
	
	<Column(Storage:="_Settimana", DbType:="NVarChar(200)")> _
	Public Property Settimana() As String
		Get
			Return Me._Settimana
		End Get
		Set
			If (String.Equals(Me._Settimana, value) = False) Then
				Me._Settimana = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' The five-character limit in DbType is not enforced here, so values are stored exactly as
	''' given.
	''' </summary>
	<Column(Storage:="_Formato", DbType:="NVarChar(5)")> _
	Public Property Formato() As String
		Get
			Return Me._Formato
		End Get
		Set
			If (String.Equals(Me._Formato, value) = False) Then
				Me._Formato = value
			End If
		End Set
	End Property
End Class
