''' <summary>
''' Elaborazione delle etichette di uno stabilimento: riempie PrintPDF dalla produzione e
''' disegna sul modulo PDF prima e dopo la compilazione dei campi.
''' </summary>
Public Interface IBaseUtil
    Sub Elabora(ByVal NumeroImportazione As Integer)
    Sub Elabora(ByVal NumeroImportazione As Integer, ByVal IDRiga As Integer)
    Sub Elabora(ByVal NumeroImportazione As Integer, ByVal IDRiga As Integer, ByVal IDDettaglio As Integer)
    Sub Elabora(ByRef lstProduzione As IEnumerable(Of ProdDettaglio), ByVal NumeroImportazione As Integer)
    Sub PreElabora(ByRef stamper As iTextSharp.text.pdf.PdfStamper, ByRef prod As getRigheGruppoStampaProduzioneResult)
    Sub PostElabora(ByRef stamper As iTextSharp.text.pdf.PdfStamper, ByRef prod As getRigheGruppoStampaProduzioneResult)
End Interface
