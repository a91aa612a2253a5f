<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSplashWait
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
        Me.LoadingCircle1 = New MRG.Controls.UI.LoadingCircle()
        Me.uiPanelMessage.SuspendLayout()
        Me.SuspendLayout()
        '
        'uiPanelMessage
        '
        Me.uiPanelMessage.BackColor = System.Drawing.Color.White
        Me.uiPanelMessage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.uiPanelMessage.Controls.Add(Me.lblMsg)
        Me.uiPanelMessage.Controls.Add(Me.LoadingCircle1)
        Me.uiPanelMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uiPanelMessage.Location = New System.Drawing.Point(0, 0)
        Me.uiPanelMessage.Name = "uiPanelMessage"
        Me.uiPanelMessage.Size = New System.Drawing.Size(300, 80)
        Me.uiPanelMessage.TabIndex = 0
        '
        'lblMsg
        '
        Me.lblMsg.BackColor = System.Drawing.Color.Transparent
        Me.lblMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsg.Location = New System.Drawing.Point(80, 12)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(208, 54)
        Me.lblMsg.TabIndex = 1
        Me.lblMsg.Text = "Importazione in corso..." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Attendere prego."
        Me.lblMsg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LoadingCircle1
        '
        Me.LoadingCircle1.Active = True
        Me.LoadingCircle1.BackColor = System.Drawing.Color.White
        Me.LoadingCircle1.Color = System.Drawing.Color.SteelBlue
        Me.LoadingCircle1.InnerCircleRadius = 12
        Me.LoadingCircle1.Location = New System.Drawing.Point(12, 9)
        Me.LoadingCircle1.Name = "LoadingCircle1"
        Me.LoadingCircle1.NumberSpoke = 12
        Me.LoadingCircle1.OuterCircleRadius = 24
        Me.LoadingCircle1.RotationSpeed = 80
        Me.LoadingCircle1.Size = New System.Drawing.Size(60, 60)
        Me.LoadingCircle1.SpokeThickness = 4
        Me.LoadingCircle1.TabIndex = 0
        '
        'frmSplashWait
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(300, 80)
        Me.ControlBox = False
        Me.Controls.Add(Me.uiPanelMessage)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmSplashWait"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmSplashWait"
        Me.TopMost = True
        Me.uiPanelMessage.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents uiPanelMessage As System.Windows.Forms.Panel
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents LoadingCircle1 As MRG.Controls.UI.LoadingCircle
End Class
