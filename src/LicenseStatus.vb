Friend Class LicenseStatus
    Inherits System.Windows.Forms.Form
End Class
