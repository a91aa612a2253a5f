' Helpers for a partial class implementing IBaseUtil. They convert weights between kilograms,
' grams and pounds, choose the plant type from configuration, split long label text, and parse
' numbers written with mixed separators. CodiceArticolo and CodiceCostruttore read article
' properties through GetValoreProprietaArticolo. NumeroCaratteriTestataLingue calls Stabilimento,
' which reads CFGManager.ComportamentoStabilimento again on every call.
Imports stickerManager.Manager
Imports log4net.Config
Imports stickerManager.BLL

Partial Public Class SytavioBaseUtil
    Implements IBaseUtil

    Private myDataContext As stickerDBDataContext
    Private PDFdataContext As ModuliPDFDataContext

    Private Shared ReadOnly logger As log4net.ILog = log4net.LogManager.GetLogger("SytavioBaseUtil")

    Private listaArticoli As List(Of Articolo)
    Private listaEstensione As List(Of EstensioneArticolo)

    Private testChiaveArticolo As String
    Private testCodiceSocieta As String

    Private CampiDaValorizzare As List(Of ProprietaCampi)

    Private ListaSocieta As List(Of Societa)

    Private _SCHEMAELETTRICO As String
    Private _LIBRETTO As String
    Private _EXTRALIBRETTO As String
    Private _SimboloChili As String
    Private _SimboloLibbre As String

    Private Const appFattore As Single = 2.9411764F
    ''' <summary>
    ''' This is kilograms per pound, so dividing a kilogram value by it gives pounds.
    ''' </summary>
    Private Const Chili2Libbre As Decimal = 0.453592D

    Private Function TraduciInLibbre(ByRef appProdDettaglio As ProdDettaglio) As Boolean
        Dim Targa_ As String

        Targa_ = Targa(appProdDettaglio)
        ' True only when the value from Targa contains "R_C"; a Nothing value gives False.
        If (Targa_ Is Nothing) OrElse Targa_.IndexOf("R_C") = -1 Then Return False Else Return True

    End Function

    Private Function CodiceArticolo(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim stringCodiceArticolo As String

        stringCodiceArticolo = Me.GetValoreProprietaArticolo(appProdDettaglio, "ChiaveArticolo")
        ' Drops the first two characters of the ChiaveArticolo value, so a value shorter than two
        ' characters makes Right throw.
        CodiceArticolo = Microsoft.VisualBasic.Right(stringCodiceArticolo, stringCodiceArticolo.Length - 2)

    End Function

    Private Function ConvertiInLibbre(ByVal strPeso As String) As String
        If strPeso <> "" Then
            ' The string is compared to a number by implicit conversion. Values above 10 are taken
            ' as grams and divided by 1000 first. For example, "500" becomes 0.5 kg, and 0.5 /
            ' 0.453592 is about 1.102 lb. "2" is taken as kilograms and gives about 4.409 lb.
            If strPeso > 10 Then
                ConvertiInLibbre = Format((CDec(strPeso) / 1000 / Chili2Libbre), "#,##0.000")
            Else
                ConvertiInLibbre = Format((CDec(strPeso) / Chili2Libbre), "#,##0.000")
            End If
        Else
            ConvertiInLibbre = ""
        End If
    End Function

    Private Function Stabilimento() As TipoStabilimento
        Dim app As TipoStabilimento

        Try
            Select Case stickerManager.Manager.CFGManager.ComportamentoStabilimento
                Case "07"
                    app = TipoStabilimento.Refrigerazione
                Case "04"
                    app = TipoStabilimento.Forni
                Case "08"
                    app = TipoStabilimento.Cottura
                Case "06"
                    app = TipoStabilimento.Lavaggio
                Case "10"
                    app = TipoStabilimento.Svizzera
                Case "99"
                    app = TipoStabilimento.TorlanoValBrembo
                ' Unknown codes throw here. The Catch logs the error and shows a message, and the
                ' function then ends without a Return, so it yields the enum's default zero value.
                Case Else
                    Throw New Exception("ERRORE. Codifica Stabilimento non gestita")
            End Select

            Return app
        Catch ex As Exception
            logger.Error("Errore nell'impostazione del codice stabilimento." + vbCrLf + ex.Message)
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.SytavioBaseUtil_003, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
        End Try
    End Function

    Private Function CodiceCostruttore(ByRef appProdDettaglio As ProdDettaglio) As String

        Return Me.GetValoreProprietaArticolo(appProdDettaglio, "A005")
    End Function

    Private Function CodificaCarattereCE() As String
        Dim app As String = [Enum].GetName(GetType(Certificazione.TipoCertificazione), Certificazione.TipoCertificazione.CE)
        Return app
    End Function

    Private Function CarattereCE() As String
        Dim app As New Certificazione(Certificazione.TipoCertificazione.CE)
        Return app.Carattere
    End Function

    Private Function RefrigeranteDiDefault() As String
        Return "NOREF"
    End Function

    Private Function NumeroCaratteriTestataLingue() As Integer

        ' Forni gets 18 characters. Every other result gets 12, including the default returned
        ' after a configuration error.
        If Stabilimento() = TipoStabilimento.Forni Then
            Return 18
        Else
            Return 12
        End If

    End Function

    Private Function DividiTestoLungo(ByVal strTesto As String, ByVal intCaratteri As Integer, ByVal strSeparatore As String) As String
        Dim app As Integer

        If strTesto Is Nothing Then Return ""

        ' Splits only when the text is longer than the limit and contains the separator. The
        ' separator is treated as a single character.
        If strTesto.Length > intCaratteri And InStr(strTesto, strSeparatore) > 0 Then
            ' Assigning Length / 2 to an Integer rounds, so 11 gives 6. The loop then scans back
            ' toward index 1. For "ABC DEFGHIJ" it finds the space at index 3 and returns "ABC",
            ' vbCr, "DEFGHIJ".
            app = strTesto.Length / 2
            Do While app > 1 And strTesto.Substring(app, 1) <> strSeparatore
                app = app - 1
            Loop
            ' If no separator is found at or after index 1 going backward, the split falls back to
            ' the first occurrence of the separator.
            If strTesto.Substring(app, 1) <> strSeparatore Then app = InStr(strTesto, strSeparatore) - 1
            DividiTestoLungo = strTesto.Substring(0, app) & vbCr & strTesto.Substring(app + 1, strTesto.Length - (app + 1))
        Else
            DividiTestoLungo = strTesto
        End If

    End Function

    Private Function ConvertiNumeroInGrammi(ByVal strNumero As String) As String

        Dim decValore As Decimal
        If IsNumeric(strNumero) Then
            If (strNumero.IndexOf(".") <> -1) Then
                ' CDec parses using the current culture, so dots are turned into commas to be read
                ' as the decimal mark.
                strNumero = Replace(strNumero, ".", ",")
            End If
            decValore = CDec(strNumero)
            ' Values above 25 are kept as grams. Smaller values are treated as kilograms, so "0.5"
            ' becomes 500.
            If decValore > CDec(25) Then
                ConvertiNumeroInGrammi = CStr(decValore)
            Else
                ConvertiNumeroInGrammi = CStr(CDec(decValore) * CDec(1000))
            End If
        Else
            ConvertiNumeroInGrammi = "0"
        End If

    End Function

    Private Function ConvertiNumero(ByVal strNumero As String) As Double

        Dim ex As Exception

        Try

            If strNumero Is Nothing Then Return 0
            If strNumero = "" Then Return 0

            ' InStr gives 0 when a character is absent. With "1.234,5" the dots are thousands
            ' marks and are removed. With "1,234.5" the commas are removed and the dot becomes a
            ' comma, and both cases end as "1234,5".
            If InStr(strNumero, ".") < InStr(strNumero, ",") Then
                strNumero = Replace(strNumero, ".", "")
            Else
                strNumero = Replace(strNumero, ",", "")
                strNumero = Replace(strNumero, ".", ",")
            End If

            ConvertiNumero = CType(CDec(strNumero), Double)
        Catch ex
            ' Any parse failure returns 0 instead of propagating.
            ConvertiNumero = 0

        End Try
    End Function

    ''' <summary>
    ''' Returns 0 on every call, without any user lookup.
    ''' </summary>
    Private Function GetIdUtente() As Integer

        Return 0

    End Function

End Class
