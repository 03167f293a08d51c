Partial Class frmAntenna
    Inherits System.Windows.Forms.Form

End Class
