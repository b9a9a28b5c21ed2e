Partial Class frmMDIForm
	Inherits System.Windows.Forms.Form

    Public WithEvents mnuComments As System.Windows.Forms.ToolStripMenuItem
End Class
