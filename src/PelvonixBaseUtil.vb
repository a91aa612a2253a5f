' Prepares, at construction, two LINQ to SQL data contexts, runs InserisciRecordMappa, keeps the
' list returned by ValutaProprietaPrintPDF and loads every PrintImmagine row into memory.
Imports System.ComponentModel
Imports System.Collections.Generic
Imports System.Linq
Imports System
Imports System.Linq.Expressions
Imports System.Data.Linq
Imports System.Data.Linq.Mapping

Partial Public Class PelvonixBaseUtil
    Implements IBaseUtil
    Private Shared ReadOnly logger As log4net.ILog = log4net.LogManager.GetLogger("PelvonixBaseUtil")
    Private myDataContext As stickerDBDataContext
    Private PDFdataContext As ModuliPDFDataContext
    Private listaArticoli As List(Of Articolo)

    'elenco delle estensioni
    Private listaEstensione As List(Of EstensioneArticolo)

    'Codice articolo da cercare
    Private testChiaveArticolo As String

    'Codice societa da cerca
    Private testCodiceSocieta As String

    Private CampiDaValorizzare As List(Of ProprietaCampi)

    'elenco immagini
    Private imgElenco As List(Of PrintImmagine)

    Private Const appFattore As Single = 2.8417163
    Private Const offsetX As Single = 0
    Private Const offsetY As Single = 0

Public Sub New(blnReimpostaCampi As Boolean)
    'imposto datacontex
    myDataContext = New stickerDBDataContext
    PDFdataContext = New ModuliPDFDataContext
    InserisciRecordMappa()
    CampiDaValorizzare = ValutaProprietaPrintPDF()

    ' ToList runs the query immediately, so imgElenco is a fixed snapshot and later reads of it do
    ' not go back to the database.
    imgElenco = (From appimg As PrintImmagine _
            In myDataContext.PrintImmagine _
            Select appimg).ToList


End Sub


End Class
