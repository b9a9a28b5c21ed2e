Friend Class frmSyncMaps
    Inherits System.Windows.Forms.Form
End Class
