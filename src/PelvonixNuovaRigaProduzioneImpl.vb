''' <summary>
''' Turns one production row into one ProdDettaglio per unit of its quantity R007. Each unit gets a
''' consecutive progressive and a serial built from the two-digit year R005, the week R008, a
''' two-character machine code from R004 and a four-digit progressive. The starting progressive is
''' fetched once per row from the database, and small helpers format the pieces. TipologiaCliente
''' maps an article's A002 text to a customer enum.
''' </summary>
Public Class PelvonixNuovaRigaProduzioneImpl
    Implements INuovaRigaProduzione

    ''' <summary>
    ''' Always reports Linea grouping to ProduzioneManager.
    ''' </summary>
    Public Function GetRaggruppamentoCampo() As ProduzioneManager.TipoRaggruppamentoDettaglio Implements INuovaRigaProduzione.GetRaggruppamentoCampo
        Return ProduzioneManager.TipoRaggruppamentoDettaglio.Linea

    End Function

    Private dataContext As stickerDBDataContext = New stickerDBDataContext

    ''' <summary>
    ''' Returns the details, an empty list when R007 is not numeric, or Nothing when riga is Nothing
    ''' or any step throws. Errors are shown in a message box rather than passed up.
    ''' </summary>
    Public Function execute(ByVal riga As ProdRiga, ByVal CodiceStabilimento As String) As List(Of ProdDettaglio) Implements INuovaRigaProduzione.execute
        Dim appDettaglio As ProdDettaglio

        Try
            If (CodiceStabilimento.Trim.Length < 2) Then
                CodiceStabilimento = New String("0", 2 - CodiceStabilimento.Trim.Length) + CodiceStabilimento.Trim
            End If

            If Not riga Is Nothing Then
                'iniziamo a creare le singole righe di dettaglio
                'Rubiamo il valore della quantita' dalla produzione....
                Dim lstdettagli As List(Of stickerManager.ProdDettaglio)
                lstdettagli = New List(Of stickerManager.ProdDettaglio)

                If IsNumeric(riga.R007) Then

                    Dim lngProgressivo As Integer
                    Dim appArticolo As Articolo = ArticoloManager.findArticoloByCodice(riga.ChiaveArticolo)

                    'lo cerchiamo solo una volta
                    lngProgressivo = getProgressivo(appArticolo, riga)

                    ' The starting progressive is fetched once for the whole quantity, and each
                    ' unit adds its index. With R007 "3" and a start of 41, the details get D002
                    ' "41", "42", "43", D007 1, 2, 3 and D008 "3".
                    For i As Integer = 0 To CInt(riga.R007) - 1
                        appDettaglio = New ProdDettaglio()

                        appDettaglio.UserIns = My.User.Name
                        appDettaglio.DataIns = Now()

                        appDettaglio.IDProduzioneRiga = riga.ID
                        appDettaglio.D002 = CStr(lngProgressivo + i)
                        appDettaglio.D003 = ""
                        appDettaglio.D004 = getMatricola(appArticolo, riga, lngProgressivo + i)
                        appDettaglio.D005 = ""
                        appDettaglio.D006 = ""
                        appDettaglio.D007 = i + 1
                        appDettaglio.D008 = CStr(CInt(riga.R007))
                        appDettaglio.D009 = ""
                        appDettaglio.D010 = "0"
                        appDettaglio.D011 = "0"

                        lstdettagli.Add(appDettaglio)
                    Next
                End If
                Return lstdettagli
            Else
                Return Nothing
            End If
        Catch err As Exception
            frmMsgBox.MostraMessaggio(err.Message, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            Return Nothing
        End Try


    End Function

    ''' <summary>
    ''' Passes the article key, week R008, year R005 and quantity R007 to the data context's
    ''' getMatricola; its result is the row's first progressive.
    ''' </summary>
    Private Function getProgressivo(ByRef appArticolo As Articolo, ByRef appRiga As ProdRiga) As Long
        Return dataContext.getMatricola(appArticolo.ChiaveArticolo, CInt(appRiga.R008), appRiga.R005, CInt(appRiga.R007))

    End Function

    ''' <summary>
    ''' With year 987, week 7, machine "5" and progressive 41, the parts are "87", "07", "05" and
    ''' "0041", giving "8707050041". A progressive above 9999 is not cut, so the serial grows
    ''' longer.
    ''' </summary>
    Private Function getMatricola(ByRef appArticolo As Articolo, ByRef appRiga As ProdRiga, ByVal lngProgressivo As Long) As String

        Dim strMacchina As String

        ' Prefixing "00" and keeping the last two characters pads a short code and trims a long
        ' one: "5" gives "05" and "123" gives "23".
        strMacchina = "00" + appRiga.R004
        strMacchina = strMacchina.Substring(strMacchina.Length - 2, 2)

        Return Anno2Cifre(CInt(appRiga.R005)) + Format(CInt(appRiga.R008), "00") + strMacchina + Format(lngProgressivo, "0000")

    End Function


    Private Function Anno4Cifre(ByVal intAnno As Integer) As String

        Return Format(intAnno, "0000")

    End Function

    ''' <summary>
    ''' Last two digits of the year padded to four digits, so 987 gives "87" and 5 gives "05".
    ''' </summary>
    Private Function Anno2Cifre(ByVal intAnno As Integer) As String

        Return Microsoft.VisualBasic.Right(Format(intAnno, "0000"), 2)

    End Function

    Private Function Anno1Cifre(ByVal intAnno As Integer) As String

        Return Microsoft.VisualBasic.Right(Format(intAnno, "0000"), 1)

    End Function

    Private Function GiornoDellaSettimana(ByVal dtaApp As String) As DayOfWeek

        Dim dta As Date
        dta = CDate(dtaApp)

        Return dta.DayOfWeek
    End Function

    Private Function Mese(ByVal dtaApp As String) As Integer

        Return (CDate(dtaApp)).Month

    End Function

    Private Function Giorno(ByVal dtaapp As String) As Integer

        Return (CDate(dtaapp)).Day
    End Function

    Public Class TipologiaCliente

        Public Enum TipoCliente
            NONCODIFICATO = 0
            PELVONIX = 1
        End Enum

        Public Function getTipoCliente(ByRef appArticolo As Articolo) As PelvonixNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente
            Return getTipoCliente(appArticolo.A002)
        End Function

        ''' <summary>
        ''' The match ignores case; any other text gives NONCODIFICATO.
        ''' </summary>
        Public Function getTipoCliente(ByVal strCliente As String) As PelvonixNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente
            Select Case strCliente.ToUpper()
                Case "PELVONIX"
                    Return TipoCliente.PELVONIX
                Case Else
                    Return TipoCliente.NONCODIFICATO
            End Select
        End Function

    End Class

End Class
