Namespace MSGBOX

    ''' <summary>
    ''' Finestra messaggi dell'applicazione: messaggio con OK, oppure domanda Si/No.
    ''' </summary>
    Public Class frmMsgBox

        ''' <summary>Pulsanti mostrati; 16 (come MsgBoxStyle.Critical) mostra OK con l'icona di attenzione.</summary>
        Public Enum tipoFinestra
            Ok = 0
            SiNo = 4
            Errore = 16
        End Enum

        ''' <summary>Pulsante predefinito (Invio) per tipoFinestra.SiNo.</summary>
        Public Enum defaultposition
            Si
            No
        End Enum

        Private mTipo As tipoFinestra
        Private mPosizione As defaultposition

        ''' <summary>
        ''' Mostra il messaggio in modale e restituisce True per OK o Si, False per No.
        ''' </summary>
        Public Shared Function MostraMessaggio(ByVal message As String, ByVal tipo As tipoFinestra, ByVal posizione As defaultposition) As Boolean
            Using f As New frmMsgBox
                f.lblMsg.Text = message
                f.mTipo = tipo
                f.mPosizione = posizione
                Dim esito As DialogResult = f.ShowDialog()
                Return esito = DialogResult.OK OrElse esito = DialogResult.Yes
            End Using
        End Function

        Private Sub frmMsgBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
            Dim domanda As Boolean = (mTipo = tipoFinestra.SiNo)
            btnSi.Visible = domanda
            btnNo.Visible = domanda
            btnOK.Visible = Not domanda

            If domanda Then
                Me.AcceptButton = If(mPosizione = defaultposition.No, btnNo, btnSi)
                Me.CancelButton = btnNo
            Else
                Me.AcceptButton = btnOK
                Me.CancelButton = btnOK
            End If
            If mTipo = tipoFinestra.Errore Then PictureBox1.Image = My.Resources.Resources.Attention_48

            ' The window grows with the text (the label wraps at its MaximumSize width).
            Dim testo As Size = lblMsg.PreferredSize
            Me.ClientSize = New Size(Math.Max(320, lblMsg.Left + testo.Width + 20), _
                                     Math.Max(PictureBox1.Bottom, lblMsg.Top + testo.Height) + 20 + uiPanelBottini.Height)
        End Sub

        Private Sub frmMsgBox_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
            CType(Me.AcceptButton, Control).Focus()
        End Sub

    End Class

End Namespace
