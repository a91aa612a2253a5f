' The label-template (ModuliPDF) helper that the printing code calls.
Imports System.IO
Imports iTextSharp.text
Imports iTextSharp.text.pdf

''' <summary>
''' Loads and stores the PDF label templates kept in the ModuliPDF table.
''' </summary>
Public Class PDFManager

    Private ReadOnly dataContext As New ModuliPDFDataContext

    Private Shared ReadOnly formatiISO As KeyValuePair(Of String, iTextSharp.text.Rectangle)() = { _
        New KeyValuePair(Of String, iTextSharp.text.Rectangle)("A0", PageSize.A0), _
        New KeyValuePair(Of String, iTextSharp.text.Rectangle)("A1", PageSize.A1), _
        New KeyValuePair(Of String, iTextSharp.text.Rectangle)("A2", PageSize.A2), _
        New KeyValuePair(Of String, iTextSharp.text.Rectangle)("A3", PageSize.A3), _
        New KeyValuePair(Of String, iTextSharp.text.Rectangle)("A4", PageSize.A4), _
        New KeyValuePair(Of String, iTextSharp.text.Rectangle)("A5", PageSize.A5), _
        New KeyValuePair(Of String, iTextSharp.text.Rectangle)("A6", PageSize.A6), _
        New KeyValuePair(Of String, iTextSharp.text.Rectangle)("A7", PageSize.A7), _
        New KeyValuePair(Of String, iTextSharp.text.Rectangle)("A8", PageSize.A8)}

    ''' <summary>
    ''' The ISO A format ("A0" ... "A8") of the first page, portrait or landscape alike, within 2% on
    ''' each side; "" when the page is of no A format (e.g. a label of its own size).
    ''' </summary>
    Public Shared Function formatoModulo(ByVal reader As PdfReader) As String
        Dim pagina As iTextSharp.text.Rectangle = reader.GetPageSize(1)
        Dim corto As Single = Math.Min(pagina.Width, pagina.Height)
        Dim lungo As Single = Math.Max(pagina.Width, pagina.Height)
        For Each formato In formatiISO
            If Math.Abs(corto - formato.Value.Width) <= formato.Value.Width * 0.02 AndAlso _
               Math.Abs(lungo - formato.Value.Height) <= formato.Value.Height * 0.02 Then
                Return formato.Key
            End If
        Next
        Return ""
    End Function

    ''' <summary>The ModuliPDF row named nomeModulo, or Nothing when there is none.</summary>
    Public Function caricaModulo(ByVal nomeModulo As String) As ModuliPDF
        Return dataContext.ModuliPDF.Where(Function(m) m.Modulo = nomeModulo).FirstOrDefault()
    End Function

    ''' <summary>
    ''' Reads the PDF file filePDF into the ModuliPDF row named after the file (name without
    ''' extension), creating the row or replacing its data, page format and path. With copiaFile the
    ''' file is first copied (overwriting) into cartellaModuli and PathPDF names the copy; otherwise
    ''' PathPDF names filePDF itself. Returns the saved row.
    ''' </summary>
    Public Function leggiModulo(ByVal filePDF As String, ByVal copiaFile As Boolean, ByVal cartellaModuli As String) As ModuliPDF
        ' The callers build the path with "\", which is no separator on Linux.
        Dim nomeFile As String = filePDF.Substring(filePDF.LastIndexOfAny(New Char() {"\"c, "/"c}) + 1)
        Dim nomeModulo As String = Path.GetFileNameWithoutExtension(nomeFile)
        Dim dati As Byte() = File.ReadAllBytes(filePDF)

        Dim reader As New PdfReader(dati)
        Dim formato As String = formatoModulo(reader)
        reader.Close()

        Dim percorso As String = filePDF
        If copiaFile Then
            Directory.CreateDirectory(cartellaModuli)
            percorso = Path.Combine(cartellaModuli, nomeFile)
            File.Copy(filePDF, percorso, True)
        End If

        Dim modulo As ModuliPDF = caricaModulo(nomeModulo)
        If modulo Is Nothing Then
            modulo = New ModuliPDF
            modulo.Modulo = nomeModulo
            modulo.UserIns = My.User.Name
            modulo.DataIns = Now
            dataContext.ModuliPDF.InsertOnSubmit(modulo)
        Else
            modulo.UserMod = My.User.Name
            modulo.DataMod = Now
        End If
        modulo.PathPDF = percorso
        modulo.DatiPDF = New System.Data.Linq.Binary(dati)
        modulo.Formato = formato
        dataContext.SubmitChanges()
        Return modulo
    End Function
End Class
