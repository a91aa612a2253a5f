''' <summary>
''' Turns one production line into one ProdDettaglio per unit, each with a consecutive serial number
''' and a production barcode. execute reads the quantity through Quantita, looks up the article,
''' builds a four-digit year string and a two-digit code from R004 and a day code from R005, then
''' gets the starting serial either from R007 or from the data context. Article field A004 picks the
''' barcode layout: "DEX" uses a month derived from the date fields, and anything else uses the
''' "NEC" layout. Any exception is shown in a message box and turned into a Nothing result.
''' </summary>
Public Class TorlanoNuovaRigaProduzioneImpl
    Implements INuovaRigaProduzione
    Private dataContext As New stickerDBDataContext
#Region "Private Functions"
    ''' <summary>
    ''' Returns -1 when R006 is not numeric, so execute's qty &gt; 0 check skips building details
    ''' for that line.
    ''' </summary>
    Private Function Quantita(ByRef riga As ProdRiga) As Integer
        If IsNumeric(riga.R006) Then
            Return CType(riga.R006, Integer)
        Else
            Return -1
        End If
    End Function
#End Region
    Public Function GetRaggruppamentoCampo() As ProduzioneManager.TipoRaggruppamentoDettaglio Implements INuovaRigaProduzione.GetRaggruppamentoCampo
        Return ProduzioneManager.TipoRaggruppamentoDettaglio.CodiceArticolo
    End Function
    Function execute(riga As ProdRiga, ByVal CodiceStabilimento As String) As List(Of ProdDettaglio) Implements INuovaRigaProduzione.execute
        Try
            ' Left-pads the plant code with zeros to two characters, so "5" becomes "05".
            If CodiceStabilimento.Trim.Length < 2 Then
                CodiceStabilimento = New String("0", 2 - CodiceStabilimento.Trim.Length) & CodiceStabilimento.Trim
            End If
            If Not riga Is Nothing Then
                Dim ret As List(Of ProdDettaglio) = New List(Of ProdDettaglio)()
                Dim qty As Integer = Quantita(riga)
                If qty > 0 Then
                    ' Takes the first article whose key matches. A missing article raises an
                    ' exception, which the Catch block shows to the user.
                    Dim art = (From myArt In dataContext.Articolo Where myArt.ChiaveArticolo = riga.ChiaveArticolo).FirstOrDefault

                    If art Is Nothing Then
                        Throw New Exception("Errore: l'articolo " & riga.ChiaveArticolo & " non esiste in anagrafica. Non verrà inserito nella produzione")
                    End If

                    'determina settimana da Barcode
                    Dim settimana As String
                    Dim settimanaBarcode As String
                    ' A value of four or more characters is used as a full year. A shorter one
                    ' gets the current century prefix, so "7" becomes "0007" and then "07", which
                    ' gives "2007" during 20xx.
                    If riga.R004.Length >= 4 Then
                        settimana = CType(riga.R004, Integer)
                    Else
                        settimana = Year(Now).ToString().Substring(0, Year(Now).ToString().Length - 2) & Microsoft.VisualBasic.Right(riga.R004.PadLeft(4, "0"c), 2)
                    End If
                    ' Always the last two digits of R004 padded to four characters, for example
                    ' "07".
                    settimanaBarcode = Microsoft.VisualBasic.Right(riga.R004.PadLeft(4, "0"c), 2)

                    'determina giorno
                    Dim giorno As String = Microsoft.VisualBasic.Right(riga.R005.PadLeft(2, "0"c), 2)
                    Dim numMatricola As Integer
                    Dim matricola As String
                    Dim fissa As String
                    Select Case (art.A004)

                        Case "NEC"
                            ' A positive R007 is taken as the first serial, and numMatricola +
                            ' qty, one past the last serial, goes to setMatricolaSeMinore.
                            ' Otherwise getMatricola supplies the first serial for qty units.
                            If IsNumeric(riga.R007) AndAlso CInt(riga.R007) > 0 Then
                                numMatricola = CType(riga.R007, Integer)
                                dataContext.setMatricolaSeMinore("NEC", riga.R005, settimana, numMatricola + qty)
                            Else
                                numMatricola = dataContext.getMatricola("NEC", riga.R005, settimana, qty)
                            End If
                            ' Swaps the two code digits around the day. With code "07" and day
                            ' "03" this gives "7" & "03" & "0" = "7030", and serial 123 then
                            ' yields barcode "70300123".
                            matricola = settimanaBarcode.Substring(1, 1) & giorno & settimanaBarcode.Substring(0, 1)
                            fissa = "0000"
                        Case "DEX"
                            ' Weekday of 1 January with Monday as day 1. In 2024 it is 1, so the
                            ' date below moves forward 7 days.
                            Dim primo As Integer = DatePart(DateInterval.Weekday, CType(settimana & "-01-01", Date), vbMonday, vbFirstJan1)
                            ' Adds giorno weeks to 1 January. For 2024 with giorno 10 this gives
                            ' 11 March, then 18 March after the shift, so mese2 is 3.
                            Dim sett As Date = DateAdd(DateInterval.WeekOfYear, CInt(giorno), CType(settimana & "-01-01", Date))
                            If primo <> 0 Then
                                sett = DateAdd(DateInterval.Day, 8 - primo, sett)
                            End If
                            Dim mese2 = DatePart(DateInterval.Month, sett, vbMonday, vbFirstJan1)
                            If IsNumeric(riga.R007) AndAlso CInt(riga.R007) > 0 Then
                                numMatricola = CType(riga.R007, Integer)
                                dataContext.setMatricolaSeMinore("DEX", mese2, settimana, numMatricola + qty)
                            Else
                                numMatricola = dataContext.getMatricola("DEX", mese2, settimana, qty)
                            End If
                            ' Month as two digits, then the two-digit code, then A041 padded to
                            ' two characters, for example "03" & "07" & "05".
                            matricola = Format(mese2, "00") & settimanaBarcode & (art.A041.PadLeft(2, "0"c))
                            fissa = "000000"
                        ' Any other article type follows the same serial and barcode rules as
                        ' "NEC".
                        Case Else
                            If IsNumeric(riga.R007) AndAlso CInt(riga.R007) > 0 Then
                                numMatricola = CType(riga.R007, Integer)
                                dataContext.setMatricolaSeMinore("NEC", riga.R005, settimana, numMatricola + qty)
                            Else
                                numMatricola = dataContext.getMatricola("NEC", riga.R005, settimana, qty)
                            End If

                            matricola = settimanaBarcode.Substring(1, 1) & giorno & settimanaBarcode.Substring(0, 1)
                            fissa = "0000"
                    End Select

                    ' Serials run from numMatricola to numMatricola + qty - 1. D007 is the 1-based
                    ' reel index and D008 the total reel count.
                    For i As Integer = 0 To qty - 1

                        Dim dett As New ProdDettaglio

                        dett.UserIns = My.User.Name
                        dett.DataIns = Now

                        dett.IDProduzioneRiga = riga.ID

                        dett.D002 = numMatricola + i 'matricola
                        dett.D003 = ""  'padrona della riga
                        'composizione barcode produzione
                        dett.D004 = matricola & Format(numMatricola + i, fissa) 'barcodestabilimento

                        dett.D005 = ""
                        dett.D006 = ""
                        dett.D007 = (i + 1).ToString 'bobina
                        dett.D008 = qty.ToString 'numero bobine
                        dett.D009 = "" 'operatore
                        dett.D010 = "0" 'numConf
                        dett.D011 = "0" 'stampato
                        ret.Add(dett)
                    Next

                End If
                ' An empty list means the quantity was missing or not positive. Nothing means
                ' there was no line or an error occurred.
                Return ret
            End If
            Return Nothing
        Catch ex As Exception
            frmMsgBox.MostraMessaggio(ex.Message, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            Return Nothing
        End Try
    End Function
End Class
