<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAlarmEdit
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
    Public WithEvents txtChannel As System.Windows.Forms.TextBox
    Public WithEvents fraChannel As System.Windows.Forms.GroupBox
    Public WithEvents chkEnable As System.Windows.Forms.CheckBox
    Public WithEvents txtMask As System.Windows.Forms.TextBox
    Public WithEvents chkRPM As System.Windows.Forms.CheckBox
    Public WithEvents txtRPM As System.Windows.Forms.TextBox
    Public WithEvents txtLower As System.Windows.Forms.TextBox
    Public WithEvents txtUpper As System.Windows.Forms.TextBox
    Public WithEvents lblMask As System.Windows.Forms.Label
    Public WithEvents lblRPM As System.Windows.Forms.Label
    Public WithEvents lblThreshold As System.Windows.Forms.Label
    Public WithEvents lblAdjust As System.Windows.Forms.Label
    Public WithEvents fraLimits As System.Windows.Forms.GroupBox
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents cmdOK As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
    Me.txtMask = New System.Windows.Forms.TextBox
    Me.txtRPM = New System.Windows.Forms.TextBox
    Me.txtLower = New System.Windows.Forms.TextBox
    Me.txtUpper = New System.Windows.Forms.TextBox
    Me.fraChannel = New System.Windows.Forms.GroupBox
    Me.txtChannel = New System.Windows.Forms.TextBox
    Me.fraLimits = New System.Windows.Forms.GroupBox
    Me.chkRPM = New System.Windows.Forms.CheckBox
    Me.lblMask = New System.Windows.Forms.Label
    Me.lblRPM = New System.Windows.Forms.Label
    Me.lblThreshold = New System.Windows.Forms.Label
    Me.lblAdjust = New System.Windows.Forms.Label
    Me.chkEnable = New System.Windows.Forms.CheckBox
    Me.cmdCancel = New System.Windows.Forms.Button
    Me.cmdOK = New System.Windows.Forms.Button
    Me.fraChannel.SuspendLayout()
    Me.fraLimits.SuspendLayout()
    Me.SuspendLayout()
    '
    'txtMask
    '
    Me.txtMask.AcceptsReturn = True
    Me.txtMask.BackColor = System.Drawing.SystemColors.Window
    Me.txtMask.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.txtMask.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtMask.ForeColor = System.Drawing.SystemColors.WindowText
    Me.txtMask.Location = New System.Drawing.Point(120, 128)
    Me.txtMask.MaxLength = 0
    Me.txtMask.Name = "txtMask"
    Me.txtMask.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.txtMask.Size = New System.Drawing.Size(77, 20)
    Me.txtMask.TabIndex = 7
    Me.txtMask.Text = "Text3"
    Me.ToolTip1.SetToolTip(Me.txtMask, "Alarm Adjustment")
    '
    'txtRPM
    '
    Me.txtRPM.AcceptsReturn = True
    Me.txtRPM.BackColor = System.Drawing.SystemColors.Window
    Me.txtRPM.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.txtRPM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtRPM.ForeColor = System.Drawing.SystemColors.WindowText
    Me.txtRPM.Location = New System.Drawing.Point(120, 64)
    Me.txtRPM.MaxLength = 0
    Me.txtRPM.Name = "txtRPM"
    Me.txtRPM.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.txtRPM.Size = New System.Drawing.Size(77, 20)
    Me.txtRPM.TabIndex = 5
    Me.txtRPM.Text = "Text3"
    Me.ToolTip1.SetToolTip(Me.txtRPM, "Alarm Adjustment")
    '
    'txtLower
    '
    Me.txtLower.AcceptsReturn = True
    Me.txtLower.BackColor = System.Drawing.SystemColors.Window
    Me.txtLower.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.txtLower.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtLower.ForeColor = System.Drawing.SystemColors.WindowText
    Me.txtLower.Location = New System.Drawing.Point(120, 40)
    Me.txtLower.MaxLength = 0
    Me.txtLower.Name = "txtLower"
    Me.txtLower.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.txtLower.Size = New System.Drawing.Size(77, 20)
    Me.txtLower.TabIndex = 4
    Me.txtLower.Text = "Text3"
    Me.ToolTip1.SetToolTip(Me.txtLower, "Alarm Adjustment")
    '
    'txtUpper
    '
    Me.txtUpper.AcceptsReturn = True
    Me.txtUpper.BackColor = System.Drawing.SystemColors.Window
    Me.txtUpper.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.txtUpper.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtUpper.ForeColor = System.Drawing.SystemColors.WindowText
    Me.txtUpper.Location = New System.Drawing.Point(120, 16)
    Me.txtUpper.MaxLength = 0
    Me.txtUpper.Name = "txtUpper"
    Me.txtUpper.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.txtUpper.Size = New System.Drawing.Size(77, 20)
    Me.txtUpper.TabIndex = 3
    Me.txtUpper.Text = "Text5"
    Me.ToolTip1.SetToolTip(Me.txtUpper, "Alarm Upper Limit")
    '
    'fraChannel
    '
    Me.fraChannel.BackColor = System.Drawing.SystemColors.Control
    Me.fraChannel.Controls.Add(Me.txtChannel)
    Me.fraChannel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.fraChannel.ForeColor = System.Drawing.SystemColors.ActiveCaption
    Me.fraChannel.Location = New System.Drawing.Point(8, 8)
    Me.fraChannel.Name = "fraChannel"
    Me.fraChannel.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.fraChannel.Size = New System.Drawing.Size(220, 57)
    Me.fraChannel.TabIndex = 12
    Me.fraChannel.TabStop = False
    Me.fraChannel.Text = "Channel"
    '
    'txtChannel
    '
    Me.txtChannel.AcceptsReturn = True
    Me.txtChannel.BackColor = System.Drawing.SystemColors.Window
    Me.txtChannel.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.txtChannel.Enabled = False
    Me.txtChannel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtChannel.ForeColor = System.Drawing.SystemColors.WindowText
    Me.txtChannel.Location = New System.Drawing.Point(8, 24)
    Me.txtChannel.MaxLength = 0
    Me.txtChannel.Name = "txtChannel"
    Me.txtChannel.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.txtChannel.Size = New System.Drawing.Size(198, 20)
    Me.txtChannel.TabIndex = 2
    Me.txtChannel.Text = "Text1"
    '
    'fraLimits
    '
    Me.fraLimits.BackColor = System.Drawing.SystemColors.Control
    Me.fraLimits.Controls.Add(Me.txtMask)
    Me.fraLimits.Controls.Add(Me.chkRPM)
    Me.fraLimits.Controls.Add(Me.txtRPM)
    Me.fraLimits.Controls.Add(Me.txtLower)
    Me.fraLimits.Controls.Add(Me.txtUpper)
    Me.fraLimits.Controls.Add(Me.lblMask)
    Me.fraLimits.Controls.Add(Me.lblRPM)
    Me.fraLimits.Controls.Add(Me.lblThreshold)
    Me.fraLimits.Controls.Add(Me.lblAdjust)
    Me.fraLimits.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.fraLimits.ForeColor = System.Drawing.SystemColors.ActiveCaption
    Me.fraLimits.Location = New System.Drawing.Point(8, 72)
    Me.fraLimits.Name = "fraLimits"
    Me.fraLimits.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.fraLimits.Size = New System.Drawing.Size(220, 161)
    Me.fraLimits.TabIndex = 9
    Me.fraLimits.TabStop = False
    Me.fraLimits.Text = "Limits"
    '
    'chkRPM
    '
    Me.chkRPM.BackColor = System.Drawing.SystemColors.Control
    Me.chkRPM.Cursor = System.Windows.Forms.Cursors.Default
    Me.chkRPM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.chkRPM.ForeColor = System.Drawing.SystemColors.ControlText
    Me.chkRPM.Location = New System.Drawing.Point(16, 96)
    Me.chkRPM.Name = "chkRPM"
    Me.chkRPM.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.chkRPM.Size = New System.Drawing.Size(145, 17)
    Me.chkRPM.TabIndex = 6
    Me.chkRPM.Text = "RPM &Qualified"
    Me.chkRPM.UseVisualStyleBackColor = False
    '
    'lblMask
    '
    Me.lblMask.BackColor = System.Drawing.SystemColors.Control
    Me.lblMask.Cursor = System.Windows.Forms.Cursors.Default
    Me.lblMask.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblMask.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblMask.Location = New System.Drawing.Point(8, 130)
    Me.lblMask.Name = "lblMask"
    Me.lblMask.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lblMask.Size = New System.Drawing.Size(65, 17)
    Me.lblMask.TabIndex = 14
    Me.lblMask.Text = "&Mask Time :"
    '
    'lblRPM
    '
    Me.lblRPM.BackColor = System.Drawing.SystemColors.Control
    Me.lblRPM.Cursor = System.Windows.Forms.Cursors.Default
    Me.lblRPM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblRPM.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblRPM.Location = New System.Drawing.Point(8, 66)
    Me.lblRPM.Name = "lblRPM"
    Me.lblRPM.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lblRPM.Size = New System.Drawing.Size(65, 17)
    Me.lblRPM.TabIndex = 13
    Me.lblRPM.Text = "&RPM Limit :"
    '
    'lblThreshold
    '
    Me.lblThreshold.BackColor = System.Drawing.SystemColors.Control
    Me.lblThreshold.Cursor = System.Windows.Forms.Cursors.Default
    Me.lblThreshold.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblThreshold.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblThreshold.Location = New System.Drawing.Point(8, 20)
    Me.lblThreshold.Name = "lblThreshold"
    Me.lblThreshold.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lblThreshold.Size = New System.Drawing.Size(65, 17)
    Me.lblThreshold.TabIndex = 11
    Me.lblThreshold.Text = "&Upper Limit :"
    '
    'lblAdjust
    '
    Me.lblAdjust.BackColor = System.Drawing.SystemColors.Control
    Me.lblAdjust.Cursor = System.Windows.Forms.Cursors.Default
    Me.lblAdjust.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblAdjust.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblAdjust.Location = New System.Drawing.Point(8, 43)
    Me.lblAdjust.Name = "lblAdjust"
    Me.lblAdjust.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lblAdjust.Size = New System.Drawing.Size(65, 17)
    Me.lblAdjust.TabIndex = 10
    Me.lblAdjust.Text = "&Lower Limit :"
    '
    'chkEnable
    '
    Me.chkEnable.BackColor = System.Drawing.SystemColors.Control
    Me.chkEnable.Cursor = System.Windows.Forms.Cursors.Default
    Me.chkEnable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.chkEnable.ForeColor = System.Drawing.SystemColors.ControlText
    Me.chkEnable.Location = New System.Drawing.Point(24, 248)
    Me.chkEnable.Name = "chkEnable"
    Me.chkEnable.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.chkEnable.Size = New System.Drawing.Size(113, 17)
    Me.chkEnable.TabIndex = 8
    Me.chkEnable.Text = "&Enable Alarm"
    Me.chkEnable.UseVisualStyleBackColor = False
    '
    'cmdCancel
    '
    Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
    Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
    Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdCancel.Location = New System.Drawing.Point(245, 42)
    Me.cmdCancel.Name = "cmdCancel"
    Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
    Me.cmdCancel.TabIndex = 1
    Me.cmdCancel.Text = "Cancel"
    Me.cmdCancel.UseVisualStyleBackColor = True
    '
    'cmdOK
    '
    Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
    Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
    Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
    Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdOK.Location = New System.Drawing.Point(245, 12)
    Me.cmdOK.Name = "cmdOK"
    Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.cmdOK.Size = New System.Drawing.Size(75, 23)
    Me.cmdOK.TabIndex = 0
    Me.cmdOK.Text = "OK"
    Me.cmdOK.UseVisualStyleBackColor = True
    '
    'frmAlarmEdit
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.SystemColors.Control
    Me.ClientSize = New System.Drawing.Size(332, 281)
    Me.Controls.Add(Me.chkEnable)
    Me.Controls.Add(Me.fraChannel)
    Me.Controls.Add(Me.fraLimits)
    Me.Controls.Add(Me.cmdCancel)
    Me.Controls.Add(Me.cmdOK)
    Me.Cursor = System.Windows.Forms.Cursors.Default
    Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.KeyPreview = True
    Me.Location = New System.Drawing.Point(3, 22)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmAlarmEdit"
    Me.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "Edit Alarms"
    Me.fraChannel.ResumeLayout(False)
    Me.fraChannel.PerformLayout()
    Me.fraLimits.ResumeLayout(False)
    Me.fraLimits.PerformLayout()
    Me.ResumeLayout(False)

  End Sub
#End Region 
End Class
