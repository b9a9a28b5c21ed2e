Partial Class frmTrackData
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'The Logger Setup form, cut down to its Outing Data tab.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.SuspendLayout()
		Me.tabLogger.TabPages.Remove(Me.TabPage1)
		Me.tabLogger.TabPages.Remove(Me.TabPage2)
		Me.tabLogger.TabPages.Remove(Me.TabPage4)
		Me.tabLogger.TabPages.Remove(Me.TabPage5)
		Me.StatusStrip1.Visible = False
		Me.Name = "frmTrackData"
		Me.Text = "Outing Data"
		Me.ResumeLayout(False)
	End Sub
#End Region
End Class
