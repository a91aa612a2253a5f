Partial Class frmImpostazioni
    Inherits System.Windows.Forms.Form

End Class
