Friend Class FTDI
    Inherits System.Windows.Forms.Form
End Class
