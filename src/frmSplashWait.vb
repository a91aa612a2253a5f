''' <summary>
''' Finestra di attesa mostrata da frmMain (Show, Update, Close) mentre PrintManager.importa lavora.
''' </summary>
Public Class frmSplashWait

End Class
