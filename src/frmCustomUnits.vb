Friend Class frmCustomUnits
    Inherits System.Windows.Forms.Form
End Class
