' The status window that each long transfer shows: callers set Label1.Text and call Refresh.
Friend Class frmDownload
    Inherits System.Windows.Forms.Form
End Class
