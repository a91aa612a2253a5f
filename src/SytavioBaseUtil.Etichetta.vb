' Overlays barcodes on page 1 of a PDF held by a PdfStamper, as the two steps of the IBaseUtil
' contract: PreElabora draws Code 128 barcodes from several fields of a production row, and
' PostElabora draws an EAN-13 barcode chosen by form name. Both steps render each barcode to an
' iTextSharp image and place it through the image overload of InserisciImmagine, which multiplies
' every coordinate and size by appFattore. PreElabora moves its layout right by 200 units on A3
' forms. code128 and TestNumCode128 together build a Code 128 symbol string by hand, with a
' mod-103 check character.
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.IO
Imports ICSharpCode.SharpZipLib.Zip
Imports stickerManager.Manager
Partial Public Class SytavioBaseUtil
    Implements stickerManager.IBaseUtil


    ''' <summary>
    ''' Does nothing when the file does not exist. With blnScalaImmagine the image fits inside the
    ''' box and keeps its aspect ratio (ScaleToFit); without it, the image is stretched to exactly
    ''' that width and height.
    ''' </summary>
    Private Sub InserisciImmagine(ByRef appFrame As PdfContentByte, ByVal strImmagine As String, ByVal intSinistra As Integer, ByVal intSotto As Integer, ByVal intLarghezza As Integer, ByVal intAltezza As Integer, ByVal blnScalaImmagine As Boolean)
        If System.IO.File.Exists(strImmagine) Then
            ' The full path: iTextSharp.LGPLv2.Core reads a relative name (PathFileImmagine "Immagini/") as a host.
            Dim itxImmagine As iTextSharp.text.Image = iTextSharp.text.Image.GetInstance(System.IO.Path.GetFullPath(strImmagine))

            itxImmagine.SetAbsolutePosition(intSinistra * appFattore, intSotto * appFattore)
            If blnScalaImmagine Then
                itxImmagine.ScaleToFit(intLarghezza * appFattore, intAltezza * appFattore)
            Else
                itxImmagine.ScaleAbsolute(intLarghezza * appFattore, intAltezza * appFattore)
            End If
            appFrame.AddImage(itxImmagine)
        End If
    End Sub

    ''' <summary>
    ''' Changes the position and scale of the image object it is given, not a copy. Because AddImage
    ''' writes the image with its current position, a caller can place one image twice by calling
    ''' this again with new coordinates.
    ''' </summary>
    Private Sub InserisciImmagine(ByRef appFrame As PdfContentByte, ByRef imgImmagine As iTextSharp.text.Image, ByVal intSinistra As Integer, ByVal intSotto As Integer, ByVal intLarghezza As Integer, ByVal intAltezza As Integer, ByVal blnScalaImmagine As Boolean)
        Dim itxImmagine As iTextSharp.text.Image = imgImmagine

        itxImmagine.SetAbsolutePosition(intSinistra * appFattore, intSotto * appFattore)
        If blnScalaImmagine Then
            itxImmagine.ScaleToFit(intLarghezza * appFattore, intAltezza * appFattore)
        Else
            itxImmagine.ScaleAbsolute(intLarghezza * appFattore, intAltezza * appFattore)
        End If
        appFrame.AddImage(itxImmagine)
    End Sub


    ''' <summary>
    ''' Returns an empty string when the input is empty or contains a character outside 32–126 other
    ''' than 203. Otherwise it switches between a character mode and a digit-pair mode and appends a
    ''' check character and a final Chr(211).
    ''' </summary>
    Private Function code128(ByVal chaine As String) As String
        code128 = ""
        Dim sum As Integer
        Dim crc As Integer
        Dim fin As Integer
        Dim mini As Integer
        Dim c As Integer

        If chaine.Length > 0 Then
            For fin = 0 To chaine.Length - 1
                crc = Asc(chaine.Substring(fin, 1))
                ' Setting fin to -1 marks the input as invalid. A loop that finishes normally
                ' leaves fin equal to the length, so the check on fin below still passes.
                If ((crc < 32) OrElse (crc > 126)) AndAlso (crc <> 203) Then 'Fnc 4
                    fin = -1
                    Exit For
                End If
            Next
            Dim dirt As Boolean = True
            If fin >= 0 Then
                Dim i As Integer = 0
                While i < chaine.Length
                    If dirt Then
                        ' Code C is chosen only when a run of digits this long follows: 4 at the
                        ' start or when i + 4 equals the length, and 6 elsewhere.
                        mini = IIf((i = 0) Or ((i + 4) = chaine.Length), 4, 6)
                        ' For example, with "123456" at i = 0, mini 4 becomes -1 because the
                        ' characters at positions 3, 2, 1 and 0 are all digits, so the string
                        ' starts with Chr(210).
                        TestNumCode128(mini, i, chaine)
                        If mini < 0 Then 'code C
                            If i = 0 Then
                                code128 = Chr(210)
                            Else
                                code128 = code128 & Chr(204)
                            End If
                            dirt = False
                        Else
                            If i = 0 Then
                                ' At the start, a non-digit run opens with Chr(209). At a later
                                ' position, staying in character mode adds nothing.
                                code128 = Chr(209)
                            End If
                        End If
                    End If

                    If dirt = False Then
                        mini = 2
                        ' In pair mode, each step needs two more digits. If fewer remain, or a
                        ' non-digit follows, Chr(205) switches back and the current character is
                        ' written as it is.
                        TestNumCode128(mini, i, chaine)
                        If mini < 0 Then 'code C
                            c = CInt(Val(chaine.Substring(i, 2)))
                            ' Each pair is written as one character: values below 95 are shifted
                            ' by 32 and the rest by 105. For example, "12" becomes Chr(44) and
                            ' "34" becomes Chr(66).
                            c = IIf(c < 95, c + 32, c + 105)
                            code128 = code128 & Chr(c)
                            i = i + 2
                        Else
                            code128 = code128 & Chr(205)
                            dirt = True
                        End If
                    End If

                    If dirt Then
                        code128 = code128 & chaine.Substring(i, 1)
                        i = i + 1
                    End If
                End While

                For i = 0 To code128.Length - 1
                    c = Asc(code128.Substring(i, 1))
                    c = IIf(c < 127, c - 32, c - 105)
                    ' The first character counts with weight 1, since adding 0 * c leaves it
                    ' unchanged. Each later character at index i counts with weight i, and every
                    ' sum is reduced mod 103.
                    If i = 0 Then sum = c
                    sum = (sum + i * c) Mod 103
                Next
                sum = IIf(sum < 95, sum + 32, sum + 105)
                code128 = code128 & Chr(sum) & Chr(211)
            End If
        End If
    End Function

    ''' <summary>
    ''' Lowers mini by one and then scans backwards from i + mini to i. If every character there is
    ''' a digit, mini ends at -1, which callers read as "use pair mode". A non-digit, or a window
    ''' that runs past the end of the string, leaves mini at 0 or more.
    ''' </summary>
    Private Sub TestNumCode128(ByRef mini As Integer, ByRef i As Integer, ByRef chaine As String)
        Dim cl As Integer

        mini -= 1
        If (i + mini) < chaine.Length Then
            While mini >= 0
                cl = Asc(chaine.Substring(i + mini, 1))
                If (cl < 48) Or (cl > 57) Then Exit While
                mini -= 1
            End While
        End If
    End Sub

    Public Sub PreElabora(ByRef stamper As iTextSharp.text.pdf.PdfStamper, ByRef prod As getRigheGruppoStampaProduzioneResult) Implements IBaseUtil.PreElabora

        Dim piantaTesta As Integer

        Dim formatoA3 As Boolean

        ' Everything below is placed relative to piantaTesta, so switching the form size moves all
        ' the barcodes together.
        If PDFManager.formatoModulo(stamper.Reader) = "A3" Then
            piantaTesta = 210
            formatoA3 = True
        Else
            piantaTesta = 10
            formatoA3 = False
        End If

        ' Get the content layer
        Dim over As PdfContentByte = stamper.GetOverContent(1)

        Dim under As PdfContentByte = stamper.GetUnderContent(1)

        Dim codiceAlias As String = ""

        Dim valoreCampo As String

        ' ---------------------------------------------------------------
        ' Barcode IXDALIN
        ' ---------------------------------------------------------------
        Dim itxImmagine As iTextSharp.text.Image

        ' The same Code 128 settings repeat for each field: module width 1.2, except P196 which
        ' uses 1, and bar height three times the text size. Each block runs only when its field is
        ' neither Nothing nor empty.
        valoreCampo = prod.P105
        If Not valoreCampo Is Nothing AndAlso valoreCampo <> "" Then
            Dim bar As New Barcode128
            bar.Code = valoreCampo
            bar.CodeType = Barcode128.CODE128
            bar.GuardBars = True
            bar.Size = 12
            bar.Baseline = bar.Size
            bar.BarHeight = bar.Size * 3
            bar.X = 1.2

            itxImmagine = bar.CreateImageWithBarcode(over, BaseColor.BLACK, BaseColor.BLACK)
            ' Dividing by appFattore cancels the multiplication inside InserisciImmagine, so the
            ' barcode keeps about its own size. The Integer parameter rounds the quotient. The
            ' same image is then drawn a second time, lower on the page.
            InserisciImmagine(over, itxImmagine, piantaTesta + 0, 235, itxImmagine.Width / appFattore, itxImmagine.Height / appFattore, False)

            InserisciImmagine(over, itxImmagine, piantaTesta + 0, 80, itxImmagine.Width / appFattore, itxImmagine.Height / appFattore, False)

        End If

        ' ---------------------------------------------------------------
        ' Barcode SYTAVIO
        ' ---------------------------------------------------------------

        valoreCampo = prod.P107
        If Not valoreCampo Is Nothing AndAlso valoreCampo <> "" Then
            Dim bar As New Barcode128
            bar.Code = valoreCampo
            bar.CodeType = Barcode128.CODE128
            bar.GuardBars = True
            bar.Size = 12
            bar.Baseline = bar.Size
            bar.BarHeight = bar.Size * 3
            bar.X = 1.2

            itxImmagine = bar.CreateImageWithBarcode(over, BaseColor.BLACK, BaseColor.BLACK)

            InserisciImmagine(over, itxImmagine, piantaTesta + 0, 213, itxImmagine.Width / appFattore, itxImmagine.Height / appFattore, False)

            InserisciImmagine(over, itxImmagine, piantaTesta + 140, 144, itxImmagine.Width / appFattore, itxImmagine.Height / appFattore, False)
        End If

        ' ---------------------------------------------------------------
        ' Barcode SCODIX
        ' ---------------------------------------------------------------

        valoreCampo = prod.P114
        If Not valoreCampo Is Nothing AndAlso valoreCampo <> "" Then
            Dim bar As New Barcode128
            bar.Code = valoreCampo
            bar.CodeType = Barcode128.CODE128
            bar.GuardBars = True
            bar.Size = 12
            bar.Baseline = bar.Size
            bar.BarHeight = bar.Size * 3
            bar.X = 1.2

            itxImmagine = bar.CreateImageWithBarcode(over, BaseColor.BLACK, BaseColor.BLACK)

            ' Only here is a fixed width of 58 used with ScaleToFit. A long code is shrunk in
            ' proportion to fit that width instead of growing wider.
            InserisciImmagine(over, itxImmagine, piantaTesta + 124, 80, 58, itxImmagine.Height / appFattore, True)
        End If


        valoreCampo = prod.P171
        If Not valoreCampo Is Nothing AndAlso valoreCampo <> "" Then
            Dim bar As New Barcode128
            bar.Code = valoreCampo
            bar.CodeType = Barcode128.CODE128
            bar.GuardBars = True
            bar.Size = 12
            bar.Baseline = bar.Size
            bar.BarHeight = bar.Size * 3
            bar.X = 1.2

            itxImmagine = bar.CreateImageWithBarcode(over, BaseColor.BLACK, BaseColor.BLACK)

            Dim offsetSotto As Integer

            ' offsetSotto stays 0 on A3, so the barcode sits at height 165 there and at 212 on
            ' other forms.
            If Not formatoA3 Then
                offsetSotto = 47
            End If

            InserisciImmagine(over, itxImmagine, piantaTesta + 65, offsetSotto + 165, itxImmagine.Width / appFattore, itxImmagine.Height / appFattore, False)
        End If

        valoreCampo = prod.P196
        If Not valoreCampo Is Nothing AndAlso valoreCampo <> "" Then
            Dim barVS As New Barcode128
            barVS.Code = valoreCampo
            barVS.CodeType = Barcode128.CODE128
            barVS.GuardBars = True

            barVS.Size = 12
            barVS.Baseline = barVS.Size
            barVS.BarHeight = barVS.Size * 3
            barVS.X = 1

            itxImmagine = barVS.CreateImageWithBarcode(over, BaseColor.BLACK, BaseColor.BLACK)
            InserisciImmagine(over, itxImmagine, piantaTesta + 70, 110, itxImmagine.Width / appFattore, itxImmagine.Height / appFattore, False)

        End If

        valoreCampo = prod.P197
        If Not valoreCampo Is Nothing AndAlso valoreCampo <> "" Then
            Dim barRIP As New Barcode128
            barRIP.Code = valoreCampo
            barRIP.CodeType = Barcode128.CODE128
            barRIP.GuardBars = True

            barRIP.Size = 12
            barRIP.Baseline = barRIP.Size
            barRIP.BarHeight = barRIP.Size * 3
            barRIP.X = 1.2

            itxImmagine = barRIP.CreateImageWithBarcode(over, BaseColor.BLACK, BaseColor.BLACK)
            InserisciImmagine(over, itxImmagine, piantaTesta + 125, 30, itxImmagine.Width / appFattore, itxImmagine.Height / appFattore, False)

        End If


    End Sub

    Public Sub PostElabora(ByRef stamper As iTextSharp.text.pdf.PdfStamper, ByRef prod As getRigheGruppoStampaProduzioneResult) Implements IBaseUtil.PostElabora

        ' Get the content layer
        Dim over As PdfContentByte = stamper.GetOverContent(1)

        Dim under As PdfContentByte = stamper.GetUnderContent(1)

        Dim codiceAlias As String = ""

        Dim valoreCampo As String = ""

        Dim itxImmagine As iTextSharp.text.Image

        ' The codiceAlias and valoreCampo read by reflection below are property names taken from
        ' translation data. Each must name a public property of prod; otherwise GetProperty
        ' returns Nothing and the GetValue call throws.
        PDFdataContext.getCampoTraduzione("PrintPDF", CFGManager.lblBarcodeEAN13, CFGManager.LinguaBase, codiceAlias)

        PDFdataContext.getCampoTraduzione("PrintPDF", CFGManager.lblModulo, CFGManager.LinguaBase, valoreCampo)

        Dim codice As String = prod.GetType().GetProperty(codiceAlias).GetValue(prod, Nothing)

        Dim modulo As String = prod.GetType().GetProperty(valoreCampo).GetValue(prod, Nothing)

        If Not codice Is Nothing AndAlso codice <> "" Then
            ' Forms not listed here get no EAN barcode. These positions are absolute and do not
            ' use the A3 offset from PreElabora.
            Select Case modulo
                Case "R_B1_M", "598400100_M", "R_A3_M"
                    Dim bar As New BarcodeEAN
                    bar.Code = codice
                    bar.CodeType = BarcodeEAN.EAN13
                    bar.GuardBars = True
                    bar.Size = 12
                    bar.Baseline = bar.Size
                    bar.BarHeight = bar.Size * 3
                    bar.X = 1.5

                    itxImmagine = bar.CreateImageWithBarcode(over, BaseColor.BLACK, BaseColor.BLACK)
                    ' The three listed forms share one position, (248, 135); R_A4 differs only in
                    ' position, (268, 164).
                    InserisciImmagine(over, itxImmagine, 248, 135, itxImmagine.Width / appFattore, itxImmagine.Height / appFattore, False)
                Case "R_A4"
                    Dim bar As New BarcodeEAN
                    bar.Code = codice
                    bar.CodeType = BarcodeEAN.EAN13
                    bar.GuardBars = True
                    bar.Size = 12
                    bar.Baseline = bar.Size
                    bar.BarHeight = bar.Size * 3
                    bar.X = 1.5

                    itxImmagine = bar.CreateImageWithBarcode(over, BaseColor.BLACK, BaseColor.BLACK)
                    InserisciImmagine(over, itxImmagine, 268, 164, itxImmagine.Width / appFattore, itxImmagine.Height / appFattore, False)
            End Select

        End If

    End Sub

End Class
