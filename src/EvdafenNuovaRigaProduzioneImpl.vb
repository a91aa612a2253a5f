''' <summary>
''' Turns one production row into a list of per-piece detail records, each with a consecutive
''' counter value and a serial string. The row's item is looked up, and its A002 value picks a
''' branch in both getProgressivo and getMatricola. The first asks the stickerDBDataContext in the
''' dataContext field for a starting counter. The second formats one serial per piece from that
''' counter plus year, date and line fields of the row. The small helpers at the end only reshape
''' years and dates for getMatricola, while the nested TipologiaCliente maps the same A002 strings
''' to an enum and returns NONCODIFICATO for anything unlisted.
''' </summary>
Public Class EvdafenNuovaRigaProduzioneImpl
    Implements INuovaRigaProduzione

    ''' <summary>
    ''' One context per instance, so every getProgressivo call made through this object goes through
    ''' it.
    ''' </summary>
    Dim dataContext As New stickerDBDataContext
    Public Class TipologiaCliente

        Public Enum TipoCliente
            NONCODIFICATO
            EVDAFEN
            ELBACP
            FISHER
            WELVIVIO
            LANREBEX
            IXRIDEX
            WHIRLPOOL
            IXNORO
        End Enum
        Public Function getTipoCliente(ByRef appArticolo As Articolo) As TipoCliente
            Return getTipoCliente(appArticolo.A002)
        End Function
        ''' <summary>
        ''' Matching is case-insensitive through ToUpper, and any text outside the listed labels
        ''' falls to NONCODIFICATO.
        ''' </summary>
        Public Function getTipoCliente(ByVal strCliente As String) As TipoCliente
            Select Case strCliente.ToUpper
                Case "EVDAFEN"
                    Return TipoCliente.EVDAFEN
                Case "ELBACP"
                    Return TipoCliente.ELBACP
                Case "FISHER"
                    Return TipoCliente.FISHER
                Case "WELVIVIO"
                    Return TipoCliente.WELVIVIO
                Case "LANREBEX"
                    Return TipoCliente.LANREBEX
                Case "IXRIDEX"
                    Return TipoCliente.IXRIDEX
                Case "WHIRLPOOL"
                    Return TipoCliente.WHIRLPOOL
                Case "IXNORO"
                    Return TipoCliente.IXNORO
                Case Else
                    Return TipoCliente.NONCODIFICATO
            End Select
        End Function

    End Class

    ''' <summary>
    ''' Tells ProduzioneManager to group this implementation's details by Linea.
    ''' </summary>
    Public Function GetRaggruppamentoCampo() As ProduzioneManager.TipoRaggruppamentoDettaglio Implements INuovaRigaProduzione.GetRaggruppamentoCampo
        Return ProduzioneManager.TipoRaggruppamentoDettaglio.Linea
    End Function

    Public Function execute(riga As ProdRiga, CodiceStabilimento As String) As System.Collections.Generic.List(Of ProdDettaglio) Implements INuovaRigaProduzione.execute
        Try
            ' Left-pads the trimmed code with zeros to two characters, so " 7" becomes "07"; codes
            ' that already have two or more characters are left as they are, untrimmed.
            If CodiceStabilimento.Trim.Length < 2 Then
                CodiceStabilimento = (New String("0", 2 - CodiceStabilimento.Trim.Length)) + CodiceStabilimento.Trim
            End If

            If riga IsNot Nothing Then
                Dim ListDettagliRiga As New List(Of ProdDettaglio)
                Dim ProdDett As ProdDettaglio
                Dim i As Integer
                ' A non-numeric quantity skips the loop, so the caller gets an empty list rather
                ' than Nothing.
                If IsNumeric(riga.R007) Then

                    Dim artApp As Articolo = ArticoloManager.findArticoloByCodice(riga.ChiaveArticolo)
                    ' The counter is fetched once per row, with the quantity R007 as last
                    ' argument, and the loop numbers pieces from it: R007 = 3 with a returned 120
                    ' gives D002 values 120, 121 and 122.
                    Dim lngProgressivo As Integer = getProgressivo(artApp, riga)

                    For i = 0 To riga.R007 - 1
                        ProdDett = New ProdDettaglio
                        ProdDett.UserIns = My.User.Name
                        ProdDett.DataIns = Now()
                        ProdDett.IDProduzioneRiga = riga.ID
                        ProdDett.D002 = lngProgressivo + i
                        ProdDett.D003 = ""
                        ProdDett.D004 = getMatricola(artApp, riga, lngProgressivo + i)
                        ProdDett.D005 = ""
                        ProdDett.D006 = ""
                        ' D007 is the 1-based position and D008 the row total, so the second of
                        ' three pieces gets 2 and 3.
                        ProdDett.D007 = 1 + i
                        ProdDett.D008 = 1 * riga.R007
                        ProdDett.D009 = ""
                        ProdDett.D010 = "0"
                        ProdDett.D011 = "0"
                        ProdDett.D012 = ""
                        ListDettagliRiga.Add(ProdDett)
                    Next

                End If
                Return ListDettagliRiga
            Else
                Return Nothing
            End If

        Catch ex As Exception
            ' Any failure, such as an unknown item or an unparsable date, is shown to the user and
            ' becomes Nothing, the same result as a missing row.
            frmMsgBox.MostraMessaggio(ex.Message, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Gets the first counter value for the row. Most manufacturers keep one counter per item key.
    ''' FISHER, WHIRLPOOL and LANREBEX each use one fixed key shared by all their items.
    ''' </summary>
    Private Function getProgressivo(ByRef appArticolo As Articolo, ByRef appRiga As ProdRiga) As Long
        Select Case appArticolo.A002.ToUpper
            Case "EVDAFEN"
                Return dataContext.getMatricola(appArticolo.ChiaveArticolo, appRiga.R008, appRiga.R005, appRiga.R007)
            Case "ELBACP"
                Return dataContext.getMatricola(appArticolo.ChiaveArticolo, appRiga.R008, appRiga.R005, appRiga.R007)
            Case "FISHER"
                Return dataContext.getMatricola("FISHER", appRiga.R008, appRiga.R005, appRiga.R007)
            Case "WELVIVIO"
                Return dataContext.getMatricola(appArticolo.ChiaveArticolo, appRiga.R008, appRiga.R005, appRiga.R007)
            Case "LANREBEX"
                ' LANREBEX and IXRIDEX pass 0 instead of R008. They build the third argument from
                ' R005 plus R006 (and R009) formatted to two digits.
                Return dataContext.getMatricola("GD", 0, appRiga.R005 + Format(CInt(appRiga.R006), "00"), appRiga.R007) 'ATTENZIONE. 
            ' This branch keeps the item's own key and appends both fields as two digits each, so
            ' R006 4 and R009 12 add "0412" after R005.
            Case "IXRIDEX"
                Return dataContext.getMatricola(appArticolo.ChiaveArticolo, 0, appRiga.R005 + Format(CInt(appRiga.R006), "00") + Format(CInt(appRiga.R009), "00"), appRiga.R007) 'ATTENZIONE 
            Case "WHIRLPOOL"
                Return dataContext.getMatricola("WHIRLPOOL", 0, appRiga.R005, appRiga.R007)
            Case "IXNORO"
                Return dataContext.getMatricola(appArticolo.ChiaveArticolo, appRiga.R008, appRiga.R005, appRiga.R007)
            Case Else
                Return ""
        End Select

    End Function

    ''' <summary>
    ''' Builds the serial for one piece by joining fixed-width parts chosen by A002. Format pads but
    ''' never truncates, so a counter above the mask width, such as 10000 against "0000", makes the
    ''' serial longer.
    ''' </summary>
    Private Function getMatricola(ByRef appArticolo As Articolo, ByRef appRiga As ProdRiga, ByVal lngProgressivo As Long) As String
        Dim strApp As String
        Select Case appArticolo.A002.ToUpper
            Case "EVDAFEN"
                ' Parts are the last digit of R005, R008 as two digits, AnnoCodificato as two
                ' digits, the weekday of R002 as its number (0 for Sunday to 6 for Saturday), and
                ' four counter digits. With R008 3 and counter 45 these give "03" and "0045".
                strApp = Anno1Cifre(appRiga.R005) & _
                Format(CInt(appRiga.R008), "00") & _
                Format(AnnoCodificato(appRiga.R005), "00") & _
                GiornoDellaSettimana(appRiga.R002) & _
                Format(lngProgressivo, "0000")
                Return strApp
            Case "ELBACP"
                ' Right takes the last three characters of A007, or all of it when it is shorter,
                ' and a three-digit counter follows.
                Return Anno2Cifre(appRiga.R005) & _
                    Format(CInt(appRiga.R008), "00") & _
                    Right(appArticolo.A007, 3) & _
                    Format(lngProgressivo, "000")
            ' Same layout as the first branch, minus the weekday digit.
            Case "FISHER"
                strApp = Anno1Cifre(appRiga.R005) & _
                Format(CInt(appRiga.R008), "00") & _
                Format(AnnoCodificato(appRiga.R005), "00") & _
                Format(lngProgressivo, "0000")
                Return strApp
            Case "WELVIVIO"

                Return Anno2Cifre(appRiga.R005) & _
                    Format(CInt(appRiga.R008), "00") & _
                    Format(lngProgressivo, "000000")
            Case "LANREBEX"

                ' Month of R002 as two digits, then a five-digit counter, so month 7 and counter 9
                ' end in "0700009".
                Return Anno1Cifre(appRiga.R005) & _
                    Format(Mese(appRiga.R002), "00") & _
                    Format(lngProgressivo, "00000")
            Case "IXRIDEX"
                ' R004 is left-padded to two characters. Then come the last digit of R005, the
                ' month in hex (11 gives "B"), the day through CodiceGiorno and a four-digit
                ' counter.
                strApp = appRiga.R004.PadLeft(2, "0")
                strApp = strApp & Anno1Cifre(appRiga.R005)
                strApp = strApp & Hex(Mese(appRiga.R002))
                strApp = strApp & CodiceGiorno(Giorno(appRiga.R002))
                strApp = strApp & Format(lngProgressivo, "0000")
                Return strApp
            Case "WHIRLPOOL"
                ' A constant "99" leads, followed by the two-digit year, R008 and a six-digit
                ' counter.
                Return "99" & Anno2Cifre(appRiga.R005) & Format(CInt(appRiga.R008), "00") & Format(lngProgressivo, "000000")
            Case "IXNORO"
                Return Anno2Cifre(appRiga.R005) & _
                    Format(CInt(appRiga.R008), "00") & _
                    Right(appArticolo.A007, 3) & _
                    Format(lngProgressivo, "0000")
            Case Else
                Return ""
        End Select
    End Function

    Private Function Anno4Cifre(ByVal intAnno As Integer) As String
        Return Format(intAnno, "0000")
    End Function

    Private Function Anno2Cifre(ByVal intAnno As Integer) As String
        ' Pads to four digits first, so short values still give two digits: 7 becomes "0007" and
        ' then "07".
        Return Microsoft.VisualBasic.Right(Format(intAnno, "0000"), 2)
    End Function
    Private Function Anno1Cifre(ByVal intAnno As Integer) As String
        ' Same padding trick, keeping only the final digit, so 7 gives "7" and 15 gives "5".
        Return Microsoft.VisualBasic.Right(Format(intAnno, "0000"), 1)
    End Function
    Private Function AnnoCodificato(ByVal intAnno As Integer) As Integer
        ' Inputs below 1992 go negative, and Format "00" in getMatricola then writes a minus sign,
        ' as in "-03".
        Return intAnno - 1992
    End Function

    ''' <summary>
    ''' R002 is parsed by CDate under the current culture, so the same text can give a different day
    ''' where date order differs.
    ''' </summary>
    Private Function GiornoDellaSettimana(ByVal dtaApp As String) As DayOfWeek
        Return CDate(dtaApp).DayOfWeek
    End Function

    Private Function Mese(ByVal dtaApp As String) As Integer
        Return CDate(dtaApp).Month
    End Function

    Private Function Giorno(ByVal dtaapp As String) As Integer
        Return CDate(dtaapp).Day
    End Function

    Private Function CodiceGiorno(ByVal intGiorno As Integer) As String
        Select Case intGiorno
            Case 1
                Return "1"
            Case 2
                Return "2"
            Case 3
                Return "3"
            Case 4
                Return "4"
            Case 5
                Return "5"
            Case 6
                Return "6"
            Case 7
                Return "7"
            Case 8
                Return "8"
            Case 9
                Return "9"
            Case 10
                Return "A"
            Case 11
                Return "B"
            Case 12
                Return "C"
            Case 13
                Return "D"
            Case 14
                Return "E"
            Case 15
                Return "F"
            Case 16
                Return "G"
            Case 17
                Return "H"
            Case 18
                Return "J"
            Case 19
                Return "K"
            Case 20
                Return "L"
            Case 21
                Return "M"
            Case 22
                Return "N"
            Case 23
                Return "P"
            Case 24
                Return "Q"
            Case 25
                Return "R"
            Case 26
                Return "S"
            Case 27
                Return "T"
            Case 28
                Return "U"
            Case 29
                Return "V"
            Case 30
                Return "W"
            Case 31
                Return "X"
            Case Else
                Return " "
        End Select
    End Function

End Class
