Imports stickerManager.ProduzioneManager
Imports stickerManager.Manager

''' <summary>
''' Splits a production row into one ProdDettaglio per box, grouped into pallets. Pallets are
''' numbered from 1 in D002, and box serials in D004 start from the row's MatricolaStart value.
''' </summary>
Public Class VelvoroNuovaRigaProduzioneImpl
    Implements stickerManager.INuovaRigaProduzione


    Private dataContext As New stickerDBDataContext

    Private Const STR_MatricolaStart As String = "MatricolaStart"
    Const intMinimoArticoliDivisiPerPallets As Integer = 2

    Private PDFdataContext As New ModuliPDFDataContext


    Public Function GetRaggruppamentoCampo() As ProduzioneManager.TipoRaggruppamentoDettaglio Implements INuovaRigaProduzione.GetRaggruppamentoCampo
        Return TipoRaggruppamentoDettaglio.Linea
    End Function

    ''' <summary>
    ''' Crea un nuovo dettaglio di produzione in base alle indicazioni forniti sulla riga
    ''' </summary>
    ''' <param name="CodiceStabilimento">Indica lo stabilimento a cui appartiene la riga.</param>
    ''' <returns>Confermato se la riga è stata aggiunta.</returns>
    ''' <remarks></remarks>
    Public Function execute(ByVal riga As ProdRiga, ByVal CodiceStabilimento As String) As System.Collections.Generic.List(Of ProdDettaglio) Implements INuovaRigaProduzione.execute
        Dim secondoPallet As Integer = 0
        Dim intDettaglioRiga As Integer
        Dim blnNewPallet As Boolean
        Dim strTmp As String = ""
        Dim strValPalletSize As String = ""
        Dim strPallet As String = ""
        Dim strVal1 As String = ""

        Try

            ' Left-pads the plant code to two characters, so "5" becomes "05".
            If CodiceStabilimento.Trim.Length < 2 Then CodiceStabilimento = New String("0"c, 2 - CodiceStabilimento.Trim.Length) & CodiceStabilimento.Trim
            If Not riga Is Nothing Then


                'recupera il campo che contiene il numero massimo di box in ogni pallet.
                PDFdataContext.getCampoTraduzione("ProdRiga", "PalletSize", CFGManager.LinguaBase, strTmp)
                ' The property name comes from the translation table. If it names no property
                ' of ProdRiga, GetValue fails and the catch below returns Nothing.
                strVal1 = CStr(riga.GetType.GetProperty(strTmp).GetValue(riga, Nothing))
                ' A non-numeric pallet size becomes 1, which keeps the whole row on pallet 1.
                If IsNumeric(strVal1) Then
                    strValPalletSize = CStr(CInt(strVal1))
                    secondoPallet = CInt(strVal1)
                Else
                    strValPalletSize = "0"
                    secondoPallet = 1
                End If


                'recupera il campo che contiene la quantità massima degli elementi da produrre.
                Dim resultRighe As New System.Collections.Generic.List(Of ProdDettaglio)
                Dim cProdD As ProdDettaglio

                PDFdataContext.getCampoTraduzione("ProdRiga", CFGManager.lblQuantitaRiga, CFGManager.LinguaBase, strTmp)
                strTmp = CStr(riga.GetType.GetProperty(strTmp).GetValue(riga, Nothing))
                ' A non-numeric quantity yields an empty list, not Nothing, and so does a
                ' quantity of zero or less.
                If IsNumeric(strTmp) Then
                    Dim intQuantita As Integer = CInt(strTmp)
                    Dim intCntPallet As Integer
                    Dim strCntBox_Corrente As String

                    PDFdataContext.getCampoTraduzione("ProdRiga", STR_MatricolaStart, CFGManager.LinguaBase, strTmp)
                    strTmp = CStr(riga.GetType.GetProperty(strTmp).GetValue(riga, Nothing))

                    Dim matricola As Integer = CInt(strTmp)

                    'verifica se utilizzare 2 pallets (questo ha senso solo se la quantità totale è superiore al numero di box per pallet,
                    'altrimenti ha senso mettere tutto in un unico pallet)
                    If intQuantita > secondoPallet And secondoPallet > 1 Then
                        intCntPallet = secondoPallet
                    Else
                        intCntPallet = intQuantita
                    End If

                    intDettaglioRiga = 1

                    'N.B: i numeri dei box devono essere ordinati prima i numeri piccoli e poi i numeri grandi, in modo che i pelvonix riescano a sfornare
                    'prima quelli che servono quanto prima.
                    For nI As Integer = 0 To intQuantita - 1
                        blnNewPallet = False
                        intCntPallet = intCntPallet - 1


                        'crea un nuovo dettaglio per ogni box da produrre. il box finisce nel pallet corrente solo se c'è posto.
                        cProdD = New ProdDettaglio

                        cProdD.UserIns = My.User.Name
                        cProdD.DataIns = Now
                        cProdD.IDProduzioneRiga = riga.ID
                        cProdD.D002 = CStr(intDettaglioRiga) 'numero pallet 
                        ' The difference is the box's position left in the current pallet, and
                        ' zero marks its last box, even on a short final pallet. For example,
                        ' with 10 boxes, size 4 and MatricolaStart 100, pallet 1 gets
                        ' 103..100, pallet 2 gets 107..104 and pallet 3 gets 109 and 108, and
                        ' the last box of each is flagged full.
                        If intCntPallet - ((intDettaglioRiga - 1) * secondoPallet) = 0 Then
                            If secondoPallet > 1 OrElse (nI = intQuantita - 1) Then
                                cProdD.D003 = "1" 'pallet completo
                                blnNewPallet = True
                            Else
                                cProdD.D003 = "0" 'pallet non completo
                                blnNewPallet = False
                            End If

                        Else
                            cProdD.D003 = "0" 'pallet non completo
                            blnNewPallet = False
                        End If
                        ' The serial is MatricolaStart plus the counter, padded to seven
                        ' digits, so 100 + 3 gives "0000103". PadLeft never truncates a longer
                        ' number.
                        cProdD.D004 = CStr(matricola + intCntPallet).PadLeft(7, "0"c) 'numero box
                        cProdD.D005 = "" 'totale simulato su corteccia
                        cProdD.D006 = "" 'totale standard
                        ' D007 is the 1-based order in which boxes are emitted.
                        cProdD.D007 = CStr(nI + 1) 'progressivo interno
                        cProdD.D008 = CStr(intQuantita) 'quantità totale box 
                        cProdD.D009 = ""
                        cProdD.D010 = "0"
                        cProdD.D011 = "0"
                        resultRighe.Add(cProdD)

                        If blnNewPallet Then
                            '22/02/2017 inserito in attesa del nuovo giro di magazzino (la numerazione progressiva riprende dalla fine della sequenza del dettaglio successivo)
                            If intQuantita > (secondoPallet + secondoPallet * intDettaglioRiga) Then
                                intCntPallet = secondoPallet + secondoPallet * intDettaglioRiga
                            Else
                                intCntPallet = intQuantita
                            End If


                            intDettaglioRiga = intDettaglioRiga + 1
                        End If
                    Next
                End If

                Return resultRighe
            Else
                Return Nothing
            End If

        Catch ex As Exception
            ' Any failure, including a non-numeric MatricolaStart, is shown to the user and
            ' reported as Nothing, the same as a missing row.
            frmMsgBox.MostraMessaggio(ex.Message, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            Return Nothing
        End Try



    End Function
End Class
