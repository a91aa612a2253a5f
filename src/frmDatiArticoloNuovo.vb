''' <summary>
''' Modal dialog that proposes a new article code from an existing one and returns the user's
''' choices as an ArticoloNuovo, or Nothing when cancelled. Avvia fills the fields and blocks in
''' ShowDialog. It then copies the text boxes into the shared ArticoloNuovo field. OK_Click checks
''' the new code against the Articolo table before closing. chkSpeciale_CheckedChanged switches
''' between an automatic code and one typed by hand.
''' </summary>
Public Class frmDatiArticoloNuovo

    Dim Codice As String

    Dim ArticoloNuovo As ArticoloNuovo

    Public Function Avvia(ByVal VecchioCodice As String) As ArticoloNuovo

        ArticoloNuovo = New ArticoloNuovo

        chkSpeciale.Checked = False
        txtCodiceBase.Enabled = False

        txtCodVecchio.Text = VecchioCodice
        txtCodNuovo.Text = Me.creaCodiceArticoloNuovo(txtCodVecchio.Text)
        ' The base code is the old code without its first two characters, so an old code shorter
        ' than two characters throws here.
        txtCodiceBase.Text = VecchioCodice.Substring(2, VecchioCodice.Length - 2)
        Me.CenterToParent()
        Me.ShowDialog()

        ' The field is Nothing only after btnAnnulla_Click, and then Nothing is returned.
        If Not ArticoloNuovo Is Nothing Then
            ArticoloNuovo.Codice = txtCodNuovo.Text
            ArticoloNuovo.Speciale = chkSpeciale.Checked
            ArticoloNuovo.CodiceBase = txtCodiceBase.Text
            ArticoloNuovo.CodicePadre = txtCodVecchio.Text
        End If

        Return ArticoloNuovo
    End Function

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If txtCodNuovo.Text = "" Then
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.frmDatiArticoloNuovo_001, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            Return
        End If

        ' A positive count means the key already exists, so the dialog stays open for another
        ' code.
        Dim strSQL As String = "SELECT COUNT(*) AS Num From Articolo WHERE ChiaveArticolo = @ChiaveArticolo"
        Dim sqlCNT As New SqlClient.SqlConnection(My.Settings.stickerDBConnectionString)
        Dim sqlCMD As New SqlClient.SqlCommand(strSQL, sqlCNT)
        sqlCMD.Parameters.Add(New SqlClient.SqlParameter("@ChiaveArticolo", SqlDbType.NVarChar, 50))

        Using sqlCNT
            sqlCNT.Open()
            sqlCMD.Parameters("@ChiaveArticolo").Value = txtCodNuovo.Text
            Dim NumeroRighe As Object = sqlCMD.ExecuteScalar
            If NumeroRighe > 0 Then
                frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.frmDatiArticoloNuovo_002, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
                sqlCNT.Close()
                Return
            End If
            sqlCNT.Close()
        End Using
        If txtCodiceBase.Text = "" And chkSpeciale.Checked Then
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.frmDatiArticoloNuovo_001, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            Return
        End If
        ' For a special article whose base code differs from the old code's base, the prompt
        ' decides: a True answer returns and keeps the dialog open, otherwise it closes.
        If txtCodiceBase.Text <> txtCodVecchio.Text.Substring(2, txtCodVecchio.Text.Length - 2) And chkSpeciale.Checked Then
            If frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.frmDatiArticoloNuovo_003, frmMsgBox.tipoFinestra.SiNo, frmMsgBox.defaultposition.Si) Then
                Return
            Else
                Me.Close()
            End If
        Else
            Me.Close()
        End If


    End Sub

    Private Sub frmMsgBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        frmMain.StileApplicazione.AddControl(CType(Me, Control), True)
    End Sub

    Private Sub frmMsgBox_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        txtCodNuovo.Focus()
    End Sub

    Private Sub chkSpeciale_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSpeciale.CheckedChanged
        txtCodiceBase.Enabled = chkSpeciale.Checked()
        ' Clearing the code makes the user type a special one, since OK_Click rejects an empty
        ' code.
        If chkSpeciale.Checked Then
            txtCodNuovo.Text = ""
        Else
            txtCodNuovo.Text = Me.creaCodiceArticoloNuovo(txtCodVecchio.Text)
        End If

    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        ArticoloNuovo = Nothing
        Me.Close()
    End Sub

    Private Function creaCodiceArticoloNuovo(ByVal Codice As String) As String
        Dim CodiceNuovo As String = ""

        Try
            ' Adds one to the last two characters as a number and pads to two digits. For example,
            ' "AB0107" becomes "AB01" plus "08", giving "AB0108". "AB0199" gives "AB01100",
            ' because PadLeft never truncates.
            CodiceNuovo = Codice.Substring(0, Codice.Length - 2) & CStr(CInt(CDbl(Codice.Substring(Codice.Length - 2, 2)) + 1)).PadLeft(2, CChar("0"))
        Catch ex As Exception
            ' A non-numeric ending lands here, and the empty result is later rejected by OK_Click.
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.frmDatiArticoloNuovo_004, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            Return ""
        End Try
        Return CodiceNuovo
    End Function

End Class


''' <summary>
''' Result of the dialog: CodicePadre holds the old code and Codice the new one.
''' </summary>
Public Class ArticoloNuovo
    Public Codice As String
    Public Speciale As Boolean
    Public CodiceBase As String
    Public CodicePadre As String
End Class
