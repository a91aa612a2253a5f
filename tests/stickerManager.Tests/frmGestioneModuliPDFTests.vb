Imports System.IO
Imports iTextSharp.text
Imports iTextSharp.text.pdf

''' <summary>
''' frmGestioneModuliPDF: un modulo AcroForm di due pagine caricato, mappato e salvato si rilegge da
''' ModuliPDF e MappaModuli; un file che non è un PDF viene rifiutato con il messaggio.
''' </summary>
<Collection("db")>
Public Class frmGestioneModuliPDFTests

    ''' <summary>A4 di due pagine: ChiaveArticolo e Linea sulla prima, Descrizione sulla seconda.</summary>
    Private Shared Sub creaModulo(ByVal percorso As String)
        Dim doc As New Document(PageSize.A4)
        ' Closing the document at the end also closes the writer and the FileStream handed to it,
        ' so the file is complete before anything reads it.
        Dim writer As PdfWriter = PdfWriter.GetInstance(doc, New FileStream(percorso, FileMode.Create))
        doc.Open()
        doc.Add(New Paragraph("Pagina 1"))
        ' Each TextField becomes a form field on the page that is current when it is added; the
        ' rectangle is in points from the bottom-left corner.
        writer.AddAnnotation(New TextField(writer, New iTextSharp.text.Rectangle(50, 700, 300, 720), "ChiaveArticolo").GetTextField())
        writer.AddAnnotation(New TextField(writer, New iTextSharp.text.Rectangle(50, 660, 300, 680), "Linea").GetTextField())
        ' NewPage before the third field puts Descrizione on page 2, so the form has to read
        ' fields from both pages to list all three.
        doc.NewPage()
        doc.Add(New Paragraph("Pagina 2"))
        writer.AddAnnotation(New TextField(writer, New iTextSharp.text.Rectangle(50, 700, 300, 720), "Descrizione").GetTextField())
        doc.Close()
    End Sub

    <Fact>
    Public Sub ModuloCaricatoMappatoESalvato()
        Manager.CFGManager.caricaImpostazioni()
        ' A new temp folder for each run keeps these files apart from other runs; it is deleted at
        ' the end.
        Dim cartella As String = Path.Combine(Path.GetTempPath(), "moduli-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(cartella)
        ' The random suffix makes the module name unique, so the lookups by Modulo after the form
        ' closes find only this run's rows.
        Dim nomeModulo As String = "Etichetta" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim filePDF As String = Path.Combine(cartella, nomeModulo & ".pdf")
        creaModulo(filePDF)
        ' The fake file keeps the .pdf extension but holds plain text, so rejecting it has to
        ' depend on its content.
        Dim fileFalso As String = Path.Combine(cartella, "NonPdf" & nomeModulo & ".pdf")
        File.WriteAllText(fileFalso, "non sono un PDF")

        Using risposta As New RispostaMessaggio("OK"), f As New frmGestioneModuliPDF
            f.Show()
            Assert.True(f.caricaFile(filePDF))
            ' Rows are keyed by field name; ToDictionary throws on a repeated name, so each field
            ' must appear exactly once.
            Dim righe = f.grdMappa.GetRows().ToDictionary(Function(r) CStr(r.Cells("CampoModulo").Value), Function(r) r)
            Assert.Equal(New String() {"ChiaveArticolo", "Descrizione", "Linea"}, righe.Keys.OrderBy(Function(k) k).ToArray())
            ' I campi che portano il nome di un'etichetta di PrintPDF ricevono la sua colonna.
            Assert.Equal("P150", CStr(righe("ChiaveArticolo").Cells("CampoInterno").Value))
            Assert.Equal("P044", CStr(righe("Linea").Cells("CampoInterno").Value))
            ' Descrizione gets no column automatically, so it is mapped by hand here and read back
            ' from MappaModuli below.
            righe("Descrizione").Cells("CampoInterno").Value = "P003"
            Assert.True(f.salvaModulo())
            Assert.Empty(risposta.Testi)

            Assert.False(f.caricaFile(fileFalso))
            Assert.Equal(String.Format(stickerManager.My.Resources.LocalizedStrings.frmGestioneModuliPDF_001, Path.GetFileName(fileFalso)), risposta.Testo)
        End Using

        Dim ctx As New ModuliPDFDataContext
        ' A new data context reads what was saved; Single fails unless exactly one module has this
        ' name.
        Dim modulo As ModuliPDF = ctx.ModuliPDF.Where(Function(m) m.Modulo = nomeModulo).ToList().Single()
        Assert.Equal("A4", modulo.Formato)
        Assert.Equal(File.ReadAllBytes(filePDF), modulo.DatiPDF.ToArray())
        Dim idModulo As Integer = modulo.ID
        Dim mappa As Dictionary(Of String, String) = ctx.MappaModuli.Where(Function(m) m.ID = idModulo).ToList().ToDictionary(Function(m) m.CampoModulo, Function(m) m.CampoInterno)
        Assert.Equal(3, mappa.Count)
        Assert.Equal("P150", mappa("ChiaveArticolo"))
        Assert.Equal("P044", mappa("Linea"))
        Assert.Equal("P003", mappa("Descrizione"))
        ' The rejected file left no module behind under its own name.
        Assert.Empty(ctx.ModuliPDF.Where(Function(m) m.Modulo = "NonPdf" & nomeModulo).ToList())
        Directory.Delete(cartella, True)
    End Sub
End Class
