' Helper routines of TorlanoBaseUtil for PDF label production: LINQ queries over myDataContext
' build a field-mapping list and a company list, a reflection copy duplicates a PrintPDF, and a
' translation lookup goes through PDFdataContext. PreElabora, the IBaseUtil entry point, writes
' fields of a production row onto the under-content of page 1 of a PdfStamper, at fixed
' coordinates chosen by the layout code in P040. For layout N_A2, free text is first wrapped by
' DividiTestoMaxLenght, which splits it on a delimiter and passes each line to
' DividiElementoMaxLenght for word wrapping.
Option Strict Off
Imports iTextSharp.text.pdf
Imports System.IO
Imports System.Text.RegularExpressions
Imports log4net
Imports System.Data.Linq.SqlClient
Imports Microsoft.SqlServer.Management.Common
Imports Microsoft.SqlServer.Management.Smo
Imports iTextSharp.text
Imports stickerManager.Manager

Partial Public Class TorlanoBaseUtil
    Implements IBaseUtil


    Private Function ValutaProprietaPrintPDF() As List(Of ProprietaCampi)
        ' Reads the base-language translations of the PrintPDF table's fields. The query is
        ' deferred and only runs at the ToList call below.
        Dim appCampi = (From campi In myDataContext.TraduzioneCampo _
                           Where campi.Lingua = CFGManager.LinguaBase _
                            AndAlso campi.Tabella = TabellaPrintPDF() _
                           Select campi.Campo, Descrizione = campi.Traduzione, campi.Tabella)

        ' Left outer join: every translated field is kept even if no MappaCampi row maps to it. An
        ' unmapped field gets String.Empty as origin table and Nothing as origin field, so callers
        ' have to handle both empty values.
        Dim appObj = (From appAss In appCampi _
                    Group Join appMappa As MappaCampi In myDataContext.MappaCampi _
                     On appAss.Campo Equals appMappa.CampoDestinazione _
                     And appAss.Tabella Equals appMappa.TabellaDestinazione _
                                    Into RightTableResoult = Group _
                    From apptest In RightTableResoult.DefaultIfEmpty() _
                Select New ProprietaCampi(appAss.Campo, appAss.Descrizione, If(apptest Is Nothing, String.Empty, apptest.TabellaOrigine), If(apptest Is Nothing, Nothing, apptest.CampoOrigine)))

        Dim appRitorno As List(Of ProprietaCampi)
        appRitorno = appObj.ToList()

        Return appRitorno
    End Function

    Private Function CaricaListaSocieta() As List(Of Societa)

        ' Companies are stored as TestiDesVar rows under the key "Costruttori". Codice becomes the
        ' company key and Note becomes the brand.
        Dim appFiltro = myDataContext.TestiDesVar.Where(Function(appDesVar) appDesVar.Chiave = "Costruttori")

        Dim appQuery = (From appDesVar In appFiltro _
                        Select Chiave = appDesVar.Codice, appDesVar.Descrizione, Marchio = appDesVar.Note)

        Dim appRitorno = (From appSoc In appQuery _
                        Select New Societa(appSoc.Chiave, appSoc.Descrizione, appSoc.Marchio)).ToList()

        Return appRitorno

    End Function


    ''' <summary>
    ''' Compares against the class field testCodiceSocieta, so that field must be set before this is
    ''' used as a match test. A Nothing entry never matches.
    ''' </summary>
    Private Function findSocieta(ByVal socApp As Societa) As Boolean
        If socApp Is Nothing Then Return False

        Return testCodiceSocieta = socApp.Codice

    End Function


    ''' <summary>
    ''' Shallow copy by reflection: each public property of the source is read and written onto a
    ''' new PrintPDF. Reference-type values end up shared between the original and the copy.
    ''' </summary>
    Private Function ClonaPrintPDF(ByVal appPrintPDF As PrintPDF) As PrintPDF
        Dim appClonato As New PrintPDF()

        For Each appProp In appPrintPDF.GetType.GetProperties
            appProp.SetValue(appClonato, appProp.GetValue(appPrintPDF, Nothing), Nothing)

        Next
        Return appClonato
    End Function
    ''' <summary>
    ''' Looks up the translation of a PrintPDF field in the given language. The value comes back
    ''' through strRitorno, which is handed to getCampoTraduzione.
    ''' </summary>
    Private Function GetCampoProprieta(ByVal strProprieta As String, ByVal strLingua As String) As String
        Dim strRitorno As String = Nothing
        Try
            PDFdataContext.getCampoTraduzione("PrintPDF", strProprieta, strLingua, strRitorno)
            Return strRitorno
        Catch ex As Exception
            ' Errors are logged and swallowed, so the caller receives Nothing and no exception.
            LogManager.GetLogger("PrintManager").Error("Errore in caricamento campo Pxxx da PrintPDF per il campo " & strProprieta & ".", ex)
            Return Nothing
        End Try
    End Function

    Public Sub PreElabora(ByRef stamper As iTextSharp.text.pdf.PdfStamper, ByRef prod As getRigheGruppoStampaProduzioneResult) Implements IBaseUtil.PreElabora
        Try
            Dim cb As PdfContentByte
            Dim cbUnder As PdfContentByte
            ' Only page 1 is touched. The over-content layer is fetched but all text goes to the
            ' under-content layer, which is drawn beneath the page's existing content.
            cb = stamper.GetOverContent(1)
            cbUnder = stamper.GetUnderContent(1)
            Dim Evitatore As String
            Dim BF As BaseFont
            Evitatore = "COREANO"
            ' Korean text needs the Malgun font. Everything else uses face 0 of the MS Gothic
            ' TrueType collection, and the ",0" suffix selects that face. IDENTITY_H with
            ' embedding lets CJK glyphs render without the font installed.
            ' Only layouts N_A1 and N_A2 write text, so only they need the fonts in PathFont.
            If prod.P040 <> "N_A1" AndAlso prod.P040 <> "N_A2" Then
            ElseIf prod.P018 = Evitatore Or prod.P019 = Evitatore Then
                BF = BaseFont.CreateFont(System.IO.Path.Combine(CFGManager.PathFont, "malgun.ttf"), BaseFont.IDENTITY_H, BaseFont.EMBEDDED)
             Else
                BF = BaseFont.CreateFont(System.IO.Path.Combine(CFGManager.PathFont, "msgothic.ttc") & ",0", BaseFont.IDENTITY_H, BaseFont.EMBEDDED)
            End If

            ' For a layout other than N_A1 or N_A2, BF stays Nothing and the Select Case below
            ' matches no case, so the fill colour is set but no text is written.
            cbUnder.SetColorFill(BaseColor.BLACK)
            ' Coordinates are PDF user units measured from the page's bottom-left corner.
            ' SetFontAndSize applies to every text call after it, so each font-size change must
            ' come before its group of fields.
            Select Case prod.P040
                Case "N_A1"
                    cbUnder.SetFontAndSize(BF, 6)
                    InserisciTesto(cbUnder, prod.P064, 67, 60, 0, 0, 0)
                    InserisciTesto(cbUnder, prod.P067, 85, 60, 0, 0, 0)
                    InserisciTesto(cbUnder, prod.P065, 107, 60, 0, 0, 0)
                    InserisciTesto(cbUnder, prod.P066, 123, 60, 0, 0, 0)

                    InserisciTesto(cbUnder, prod.P068, 67, 49, 0, 0, 0)
                    InserisciTesto(cbUnder, prod.P069, 67, 46, 0, 0, 0)

                    InserisciTesto(cbUnder, prod.P070, 100, 49, 0, 0, 0)
                    InserisciTesto(cbUnder, prod.P071, 100, 46, 0, 0, 0)

                    ' P072 and P118 share one line, separated by three spaces.
                    InserisciTesto(cbUnder, prod.P072 & "   " & prod.P118, 67, 43, 0, 0, 0)

                    ' P073 is printed only when P103 is non-empty. The condition depends on P103,
                    ' not on P073 itself.
                    If prod.P103 <> "" Then InserisciTesto(cbUnder, prod.P073, 67, 40, 0, 0, 0)
                    InserisciTesto(cbUnder, prod.P074, 67, 37, 0, 0, 0)
                    InserisciTesto(cbUnder, prod.P075, 67, 34, 0, 0, 0)
                    InserisciTesto(cbUnder, prod.P076, 67, 31, 0, 0, 0)
                    InserisciTesto(cbUnder, prod.P077, 67, 28, 0, 0, 0)

                    InserisciTesto(cbUnder, prod.P078, 97, 37, 0, 0, 1)
                    InserisciTesto(cbUnder, prod.P079, 115, 37, 0, 0, 1)
                    InserisciTesto(cbUnder, prod.P080, 133, 37, 0, 0, 1)

                    InserisciTesto(cbUnder, prod.P116, 152, 65, 0, 0, 0)

                    InserisciTestoDiviso(cbUnder, prod.P117, 67, 19, 0, 0, 0, 2, "/*/", True)

                    '################# Dettaglio bis ###################
                    cbUnder.SetFontAndSize(BF, 9)
                    InserisciTesto(cbUnder, prod.P119, 67, 65, 0, 0, 0)

                Case "N_A2"
                    cbUnder.SetFontAndSize(BF, 6)
                    InserisciTesto(cbUnder, prod.P067, 162, 64, 0, 0, 1)
                    InserisciTestoDiviso(cbUnder, prod.P068, 88, 54, 0, 0, 0, 2)
                    InserisciTestoDiviso(cbUnder, prod.P069, 88, 50, 0, 0, 0, 2)
                    InserisciTestoDiviso(cbUnder, prod.P099, 88, 46, 0, 0, 0, 2)

                    cbUnder.SetFontAndSize(BF, 5)
                    InserisciTestoDiviso(cbUnder, prod.P070, 128, 58, 0, 0, 0, 2)

                    InserisciTesto(cbUnder, prod.P109, 106, 60, 0, 0, 0)
                    InserisciTesto(cbUnder, prod.P110, 114, 60, 0, 0, 0)

                    cbUnder.SetFontAndSize(BF, 7)
                    InserisciTestoDiviso(cbUnder, prod.P098, 127, 51, 0, 0, 0, 3)
                    InserisciTestoDiviso(cbUnder, prod.P100, 127, 42, 0, 0, 0, 3)
                    InserisciTestoDiviso(cbUnder, prod.P101, 127, 35, 0, 0, 0, 3)

                    InserisciTesto(cbUnder, prod.P106, 88, 39, 0, 0, 0)
                    InserisciTesto(cbUnder, prod.P107, 88, 33, 0, 0, 0)
                    InserisciTesto(cbUnder, prod.P108, 88, 27, 0, 0, 0)

                    ' P113 is free text. It is normalized to use CR line breaks and wrapped to 42
                    ' characters per line before being drawn with CR as the split delimiter.
                    Dim strApp As String = prod.P113
                    If Not strApp Is Nothing Then
                        ' CRLF has to be replaced before the lone-LF replacement. With the reverse
                        ' order, "a" CRLF "b" would become "a" CR CR "b", which adds a blank line.
                        strApp = Replace(strApp, vbCrLf, vbCr)
                        strApp = Replace(strApp, vbLf, vbCr)
                        strApp = DividiTestoMaxLenght(strApp, vbCr, 42)
                        InserisciTestoDiviso(cbUnder, strApp, 154, 42, 0, 0, 0, 3, vbCr, True)
                    End If
            End Select

        Catch ex As Exception
            ' Any failure, including a missing font file, is rethrown as a single exception with
            ' the original one kept as InnerException.
            Throw New Exception("Errore in pre-elaborazione del PDF", ex)
        End Try

    End Sub

    ''' <summary>
    ''' Returns "" for Nothing. Otherwise it splits the text on the delimiter, word-wraps each
    ''' piece, and joins all the resulting lines back together with the same delimiter.
    ''' </summary>
    Public Function DividiTestoMaxLenght(ByVal strTesto As String, ByVal strDelimitatore As String, ByVal intLunghezzaMax As Integer) As String
        'Verifica il testo con la lunghezza massima 
        'Lascia intatte le parole
        If Not strTesto Is Nothing Then
            Dim apppertest = strTesto.Split(strDelimitatore)
            Dim contatoreApp As Integer

            Dim appSplittato As List(Of String)
            Dim appRiga As String
            Dim strRit As String
            appSplittato = New List(Of String)
            For Each appRiga In apppertest
                appSplittato.AddRange(DividiElementoMaxLenght(appRiga, intLunghezzaMax))
            Next

            strRit = ""
            If appSplittato.Count > 0 Then

                For contatoreApp = 0 To appSplittato.Count - 1
                    ' Adds the delimiter only between lines. Each wrapped line contains at least a
                    ' trailing space, so strRit is no longer empty after the first line.
                    If strRit = "" Then
                        strRit = strRit & appSplittato(contatoreApp)
                    Else
                        strRit = strRit & strDelimitatore & appSplittato(contatoreApp)
                    End If


                Next

            End If
            Return strRit
        Else
            Return ""
        End If


    End Function

    ''' <summary>
    ''' Greedy word wrap. Words are split on single spaces, and each word is added with a trailing
    ''' space. strTesto is not null-checked, but DividiTestoMaxLenght only passes it pieces produced
    ''' by a split.
    ''' </summary>
    Public Function DividiElementoMaxLenght(ByVal strTesto As String, intLunghezzaMax As Integer) As List(Of String)
        'Verifica il testo con la lunghezza massima 
        'Lascia intatte le parole

        Dim appListaTesto As New List(Of String)
        Dim testrit As String = ""
        Dim contatoreApp As Integer
        Dim apppertest = strTesto.Split(" ")
        Dim testAppAscii As String = " "

        For contatoreApp = 0 To apppertest.Count - 1
            ' The check counts the current line plus the new word but not the word's trailing
            ' space. With a limit of 10, "alpha beta gamma" gives "alpha beta " (11 characters)
            ' and "gamma ". A word longer than the limit is kept whole on its own line.
            If testrit.Length + apppertest(contatoreApp).Length > intLunghezzaMax Then
                ' Skips adding an empty line when the very first word already exceeds the limit.
                If testrit.Length > 0 Then appListaTesto.Add(testrit)
                testrit = apppertest(contatoreApp) & testAppAscii
            Else
                testrit = testrit & apppertest(contatoreApp) & testAppAscii
            End If
        Next
        ' The last partial line is always added. An empty input therefore yields a single " ",
        ' never an empty list.
        appListaTesto.Add(testrit)

        Return appListaTesto

    End Function

    
End Class
