Partial Class frmAnalise
    Inherits System.Windows.Forms.Form

End Class
