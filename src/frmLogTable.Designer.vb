<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogTable
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOK As System.Windows.Forms.Button
    Public WithEvents ImageList1 As System.Windows.Forms.ImageList
#End Region 
	Private StandardChannels As Short
	
	Private SavedTrack As String
    Friend WithEvents tabLogger As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents chkAuto As CheckBox
    Friend WithEvents chkCyclic As CheckBox
    Friend WithEvents fraSwitch As GroupBox
    Friend WithEvents optSwitch5 As RadioButton
    Friend WithEvents optSwitch1 As RadioButton
    Friend WithEvents optSwitch2 As RadioButton
    Friend WithEvents optSwitch3 As RadioButton
    Friend WithEvents optSwitch4 As RadioButton
    Friend WithEvents fraStop As GroupBox
    Friend WithEvents _lblSpeed_1 As Label
    Friend WithEvents _lblRPM_1 As Label
    Friend WithEvents fraStart As GroupBox
    Friend WithEvents _lblRPM_0 As Label
    Friend WithEvents _lblSpeed_0 As Label
    Friend WithEvents cmdHelp As Button
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents DGMaps As DataGridView
    Friend WithEvents StatusLabel1 As ToolStripStatusLabel
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents XColumn As DataGridViewTextBoxColumn
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents txtComment1 As TextBox
    Friend WithEvents txtComment0 As TextBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents txtCar As TextBox
    Friend WithEvents txtDriver As TextBox
    Friend WithEvents lblCar As Label
    Friend WithEvents lblDriver As Label
    Friend WithEvents _fraTrack_1 As GroupBox
    Friend WithEvents lblTrack As Label
    Friend WithEvents lblMask As Label
    Friend WithEvents lblName As Label
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents Label1 As Label
    Friend WithEvents txtConditions As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtWind As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents txtPv As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents txtDensity As TextBox
    Friend WithEvents txtPd As TextBox
    Friend WithEvents txtCorr As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents StatusLabel2 As ToolStripStatusLabel
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents TabPage5 As TabPage
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents Label12 As Label
    Friend WithEvents txtWheelbase As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents txtTrack As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents txtChassis As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents txtWeight As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents txtTireSet As TextBox
    Friend WithEvents Label18 As Label
    Friend WithEvents txtTires As TextBox
    Friend WithEvents Label19 As Label
    Friend WithEvents txtRear As TextBox
    Friend WithEvents Label20 As Label
    Friend WithEvents txtFront As TextBox
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents Label23 As Label
    Friend WithEvents txtRR As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents txtLR As TextBox
    Friend WithEvents Label21 As Label
    Friend WithEvents txtRF As TextBox
    Friend WithEvents Label22 As Label
    Friend WithEvents txtLF As TextBox
    Friend WithEvents GroupBox7 As GroupBox
    Friend WithEvents Label24 As Label
    Friend WithEvents cboSession As ComboBox
    Friend WithEvents cboNumber As ComboBox
    Friend WithEvents Label25 As Label
    Friend WithEvents StatusLabel3 As ToolStripStatusLabel
End Class
