Friend Class frmTrackData
    Inherits System.Windows.Forms.Form
End Class
