Friend Class frmReportSetup
    Inherits System.Windows.Forms.Form
End Class
