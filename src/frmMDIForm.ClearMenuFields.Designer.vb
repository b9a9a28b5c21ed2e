Partial Class frmMDIForm
    Inherits System.Windows.Forms.Form

    Public WithEvents ToolStripSeparator24 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuClearFuel As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuResetClock As System.Windows.Forms.ToolStripMenuItem
End Class
