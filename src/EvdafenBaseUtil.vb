' Sets up the print helper's working state when it is built: it opens both data contexts, runs the
' mapping-record step, and then loads the print field properties and every PrintImmagine row into
' lists for the class's other members to use.
Partial Public Class EvdafenBaseUtil
    Implements IBaseUtil

#Region "Variabili Private"

    Private Shared ReadOnly logger As log4net.ILog = log4net.LogManager.GetLogger("EvdafenBaseUtil")

    Private myDataContext As stickerDBDataContext

    Private PDFdataContext As ModuliPDFDataContext

    Private listaArticoli As List(Of Articolo)

    Private listaEstensione As List(Of EstensioneArticolo)

    Private testChiaveArticolo As String

    Private testCodiceSocieta As String

    Private CampiDaValorizzare As List(Of ProprietaCampi)

    Private imgElenco As List(Of PrintImmagine)

    Private Const appFattore As Single = 2.8417163

    Private Const offsetX As Single = 1

    Private Const offsetY As Single = 3

#End Region

#Region "Costruttore"

    Public Sub New(ByVal blnReimpostaCampi As Boolean)

        myDataContext = New stickerDBDataContext

        PDFdataContext = New ModuliPDFDataContext

        InserisciRecordMappa()

        'carico le proprieta dei campi per la stampa
        CampiDaValorizzare = ValutaProprietaPrintPDF()

        ' ToList runs the query at once, so the images are read a single time here and later
        ' database changes are not seen.
        imgElenco = (From appimg In myDataContext.PrintImmagine
         Select appimg).ToList
    End Sub

#End Region

End Class
