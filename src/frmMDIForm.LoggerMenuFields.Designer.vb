Partial Class frmMDIForm
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "

    Public WithEvents mnuLoggingTable As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuOutingData As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuECUChannels As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuUnits As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuImperial As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuMetric As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuExtractConfig As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuInitializeECU As System.Windows.Forms.ToolStripMenuItem
#End Region
End Class
