Namespace MSGBOX

    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class frmMsgBox
        Inherits System.Windows.Forms.Form

        'Form overrides dispose to clean up the component list.
        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            Try
                If disposing AndAlso components IsNot Nothing Then
                    components.Dispose()
                End If
            Finally
                MyBase.Dispose(disposing)
            End Try
        End Sub

        'Required by the Windows Form Designer
        Private components As System.ComponentModel.IContainer

        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.  
        'Do not modify it using the code editor.
        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Me.uiPanelMessage = New System.Windows.Forms.Panel()
            Me.lblMsg = New System.Windows.Forms.Label()
            Me.PictureBox1 = New System.Windows.Forms.PictureBox()
            Me.uiPanelBottini = New System.Windows.Forms.Panel()
            Me.btnNo = New System.Windows.Forms.Button()
            Me.btnSi = New System.Windows.Forms.Button()
            Me.btnOK = New System.Windows.Forms.Button()
            Me.uiPanelMessage.SuspendLayout()
            CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.uiPanelBottini.SuspendLayout()
            Me.SuspendLayout()
            '
            'uiPanelMessage
            '
            Me.uiPanelMessage.BackColor = System.Drawing.Color.White
            Me.uiPanelMessage.Controls.Add(Me.lblMsg)
            Me.uiPanelMessage.Controls.Add(Me.PictureBox1)
            Me.uiPanelMessage.Dock = System.Windows.Forms.DockStyle.Fill
            Me.uiPanelMessage.Location = New System.Drawing.Point(0, 0)
            Me.uiPanelMessage.Name = "uiPanelMessage"
            Me.uiPanelMessage.Size = New System.Drawing.Size(414, 112)
            Me.uiPanelMessage.TabIndex = 0
            '
            'lblMsg
            '
            Me.lblMsg.AutoSize = True
            Me.lblMsg.BackColor = System.Drawing.Color.Transparent
            Me.lblMsg.Location = New System.Drawing.Point(76, 20)
            Me.lblMsg.MaximumSize = New System.Drawing.Size(460, 0)
            Me.lblMsg.MinimumSize = New System.Drawing.Size(0, 48)
            Me.lblMsg.Name = "lblMsg"
            Me.lblMsg.Size = New System.Drawing.Size(0, 48)
            Me.lblMsg.TabIndex = 1
            Me.lblMsg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
            '
            'PictureBox1
            '
            Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
            Me.PictureBox1.Image = My.Resources.Resources.occhio_al_messaggio
            Me.PictureBox1.Location = New System.Drawing.Point(16, 20)
            Me.PictureBox1.Name = "PictureBox1"
            Me.PictureBox1.Size = New System.Drawing.Size(48, 48)
            Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
            Me.PictureBox1.TabIndex = 0
            Me.PictureBox1.TabStop = False
            '
            'uiPanelBottini
            '
            Me.uiPanelBottini.Controls.Add(Me.btnNo)
            Me.uiPanelBottini.Controls.Add(Me.btnSi)
            Me.uiPanelBottini.Controls.Add(Me.btnOK)
            Me.uiPanelBottini.Dock = System.Windows.Forms.DockStyle.Bottom
            Me.uiPanelBottini.Location = New System.Drawing.Point(0, 112)
            Me.uiPanelBottini.Name = "uiPanelBottini"
            Me.uiPanelBottini.Size = New System.Drawing.Size(414, 48)
            Me.uiPanelBottini.TabIndex = 1
            '
            'btnNo
            '
            Me.btnNo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.btnNo.DialogResult = System.Windows.Forms.DialogResult.No
            Me.btnNo.Image = My.Resources.Resources.button_cancel_24
            Me.btnNo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
            Me.btnNo.Location = New System.Drawing.Point(312, 8)
            Me.btnNo.Name = "btnNo"
            Me.btnNo.Size = New System.Drawing.Size(90, 32)
            Me.btnNo.TabIndex = 1
            Me.btnNo.Text = "No"
            Me.btnNo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
            '
            'btnSi
            '
            Me.btnSi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.btnSi.DialogResult = System.Windows.Forms.DialogResult.Yes
            Me.btnSi.Image = My.Resources.Resources.bottone_ok
            Me.btnSi.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
            Me.btnSi.Location = New System.Drawing.Point(216, 8)
            Me.btnSi.Name = "btnSi"
            Me.btnSi.Size = New System.Drawing.Size(90, 32)
            Me.btnSi.TabIndex = 0
            Me.btnSi.Text = "Si"
            Me.btnSi.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
            '
            'btnOK
            '
            Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.btnOK.Image = My.Resources.Resources.bottone_ok
            Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
            Me.btnOK.Location = New System.Drawing.Point(312, 8)
            Me.btnOK.Name = "btnOK"
            Me.btnOK.Size = New System.Drawing.Size(90, 32)
            Me.btnOK.TabIndex = 2
            Me.btnOK.Text = "OK"
            Me.btnOK.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
            '
            'frmMsgBox
            '
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.ClientSize = New System.Drawing.Size(414, 160)
            Me.ControlBox = False
            Me.Controls.Add(Me.uiPanelMessage)
            Me.Controls.Add(Me.uiPanelBottini)
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
            Me.Name = "frmMsgBox"
            Me.ShowInTaskbar = False
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
            Me.Text = "stickerManager"
            Me.TopMost = True
            Me.uiPanelMessage.ResumeLayout(False)
            Me.uiPanelMessage.PerformLayout()
            CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
            Me.uiPanelBottini.ResumeLayout(False)
            Me.ResumeLayout(False)

        End Sub
        Friend WithEvents uiPanelMessage As System.Windows.Forms.Panel
        Friend WithEvents lblMsg As System.Windows.Forms.Label
        Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
        Friend WithEvents uiPanelBottini As System.Windows.Forms.Panel
        Friend WithEvents btnOK As System.Windows.Forms.Button
        Friend WithEvents btnSi As System.Windows.Forms.Button
        Friend WithEvents btnNo As System.Windows.Forms.Button
    End Class

End Namespace
