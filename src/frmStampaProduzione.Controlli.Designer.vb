Partial Class frmStampaProduzione
    Inherits System.Windows.Forms.Form

    Friend WithEvents uiMain As Janus.Windows.UI.Dock.UIPanelGroup
    Friend WithEvents grdRighe As Janus.Windows.GridEX.GridEX
    Friend WithEvents uiDettaglioContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents uiDettaglio As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiProduzione As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiProduzioneContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents grdProduzioni As Janus.Windows.GridEX.GridEX
    Friend WithEvents btnDettaglio As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnRighe As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnProduzione As Janus.Windows.EditControls.UIButton
    Friend WithEvents BindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents ProdDettaglioBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents cmdEsci As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnEsportaSequenza As Janus.Windows.EditControls.UIButton
    Friend WithEvents cmdChiudi As Janus.Windows.EditControls.UIButton
    Friend WithEvents cmdCerca As Janus.Windows.EditControls.UIButton
    Friend WithEvents txtCercaArticolo As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents grdDettaglio As Janus.Windows.GridEX.GridEX
    Friend WithEvents dlgFileRiepilogativo As System.Windows.Forms.SaveFileDialog
    Friend WithEvents chkEsportaDati As Janus.Windows.EditControls.UICheckBox
End Class
