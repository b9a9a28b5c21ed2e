Partial Class frmMDIForm
    Inherits System.Windows.Forms.Form

End Class
