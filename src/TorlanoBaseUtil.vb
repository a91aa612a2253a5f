' Helpers for building label print strings for the Torlano plant. They map the configured plant
' code to a plant type, read the manufacturer code from an article property, and give the CE
' certification's name and print character. They also turn kilogram strings into grams and parse
' numeric strings that use either comma or dot separators.
Imports System.Transactions
Imports Stampa
Imports System.Text
Imports AccessorySutil
Imports stickerManager.BusinessLogic
Imports stickerManager.My.Resources
Imports Dotnet.Commons.Reflection

Partial Public Class TorlanoBaseUtil
    Implements IBaseUtil

    Private Shared ReadOnly logger As log4net.ILog = log4net.LogManager.GetLogger("TorlanoBaseUtil")
    Private listaArticoli As List(Of Articolo)
    Private listaEstensione As List(Of EstensioneArticolo)
    Private testChiaveArticolo As String
    Private testCodiceSocieta As String

    Private appTraduzioniLingue As TraduzioneLingue
    Private CampiDaValorizzare As List(Of ProprietaCampi)
    Private ListaSocieta As List(Of Societa)

    ''Simbolo che separa i numeri nella compilazione delle stringhe
    ''di stampa (Es 123/456/789 --> delimitatore "/")
    Private Function getDelimitatore() As String
        ' The "/" is encoded to UTF-16 bytes and decoded back, so the result is the plain "/"
        ' string.
        Return System.Text.Encoding.Unicode.GetString(System.Text.Encoding.Unicode.GetBytes("/"))
    End Function

    Private Function Stabilimento() As TipoStabilimento
        Try
            ' Only code "01" is mapped. Any other code throws, which is logged and shown to the
            ' user; the function then returns the enum's default value, because the Catch block
            ' has no Return.
            Select Case Manager.CFGManager.CodStabilimento
                Case "01"
                    Return TipoStabilimento.TorlanoValBrembo
                Case Else
                    Throw New Exception("ERRORE. Codifica Stabilimento non gestita")
            End Select
        Catch ex As Exception
            logger.Error("Errore nell'impostazione del codice stabilimento." & vbCrLf & ex.Message)
            frmMsgBox.MostraMessaggio(LocalizedStrings.SytavioBaseUtil_003, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
        End Try
    End Function

    Private Function CodiceCostruttore(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaArticolo(appProdDettaglio, "A008")
    End Function

    Private Function CodificaCarattereCE() As String
        ' This gives the enum member's name, "CE". CarattereCE instead gives the Carattere of a
        ' Certificazione built for CE.
        Return [Enum].GetName(GetType(Certificazione.TipoCertificazione), Certificazione.TipoCertificazione.CE)
    End Function

    Private Function CarattereCE() As String
        Dim appCertificazione As New Certificazione(Certificazione.TipoCertificazione.CE)
        Return appCertificazione.Carattere
    End Function

    Private Function RefrigeranteDiDefault() As String
        Return "NOREF"
    End Function

    ''Converte una stringa numerica da Kg a g (NON NULL)
    Private Function ConvertiNumeroInGrammi(ByVal strNumero As String) As String
        ' Non-numeric input gives "0". Values above 25 are returned unchanged, as if already in
        ' grams; others are multiplied by 1000. For example, "1.5" becomes "1,5" and then "1500"
        ' under a comma-decimal culture.
        If IsNumeric(strNumero) Then
            If strNumero.IndexOf(".") <> -1 Then
                strNumero = Replace(strNumero, ".", ",")
            End If
            Dim appNumber As New Decimal
            appNumber = CDec(strNumero)
            If appNumber > 25 Then
                Return CStr(appNumber)
            Else
                Return CStr(appNumber * 1000)
            End If
        End If
        Return "0"
    End Function

    Private Const appFattore As Single = 2.9411764F
    ''' <summary>
    ''' This is the number of kilograms in one pound.
    ''' </summary>
    Private Const Chili2Libbre As Decimal = 0.453592D

    Private Function ConvertiNumero(ByVal strNumero As String) As Double
        If strNumero Is Nothing OrElse strNumero = "" Then
            Return 0
        End If
        Dim appNumber As Double
        Try
            ' InStr returns 0 when a character is absent. In "1.234,5" the dot comes first, so
            ' dots are dropped to give "1234,5". In "1,234.5" or "12.5", commas are dropped and
            ' the dot becomes a comma, giving "1234,5" or "12,5". In "12,5" the dot's 0 is lower,
            ' so it stays "12,5".
            If InStr(strNumero, ".") < InStr(strNumero, ",") Then
                strNumero = Replace(strNumero, ".", "")
            Else
                strNumero = Replace(strNumero, ",", "")
                strNumero = Replace(strNumero, ".", ",")
            End If
            appNumber = CDec(strNumero)
        Catch ex As Exception
            ' A failed conversion gives 0, the same as null or empty input.
            appNumber = 0
        End Try
        Return appNumber
    End Function

    Private Function GetIdUtente() As Int32
        ' Always returns 0.
        Return 0
    End Function
End Class
