Friend Class frmUSAC
    Inherits System.Windows.Forms.Form
End Class
