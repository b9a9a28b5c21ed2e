Partial Class frmMDIForm
    Inherits System.Windows.Forms.Form

    Public WithEvents ImageList2 As System.Windows.Forms.ImageList

End Class
