Partial Friend Class frmMDIForm
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	''' <summary>
	''' The designer rewrites this region, so hand edits here can be lost. Fields declared
	''' WithEvents let Handles clauses follow the field: assigning a new control rewires those
	''' handlers, and assigning Nothing detaches them.
	''' </summary>
	Public WithEvents mnuSepO As System.Windows.Forms.ToolStripSeparator
	''' <summary>
	''' Each item is its own Public field, so code in other forms can reach it and a Handles clause
	''' can bind its Click event by name.
	''' </summary>
	Public WithEvents mnuAdjustCellUp As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuAdjustCellDown As System.Windows.Forms.ToolStripMenuItem
	''' <summary>
	''' Separators are ToolStripSeparator, not ToolStripMenuItem, so they have no Checked property
	''' or shortcut keys; any loop over menu entries that casts to ToolStripMenuItem must skip them.
	''' </summary>
	Public WithEvents mnuSepLambda As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuActiveCursor As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuSyscon As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFlashLoader As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuReadFlashFile As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuSepEdel As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuFlashR1z As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFlashR1zMap As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuSepExtract As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuWindow As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuRestoreAll As System.Windows.Forms.ToolStripMenuItem
	''' <summary>
	''' As a ToolStripMenuItem it can show a tick through Checked, which stays unchanged on click
	''' unless CheckOnClick is set or a handler toggles it.
	''' </summary>
	Public WithEvents mnuLockLayout As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuCloseAll As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSepList As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuContents As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuIndex As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuSearch As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuSepAbout As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuEmailSupport As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Field order here does not set menu order; that follows the order items are added to their
    ''' parent's DropDownItems.
    ''' </summary>
    Public WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
#End Region
End Class
