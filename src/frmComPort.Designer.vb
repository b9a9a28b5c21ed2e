<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmComPort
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
	Public WithEvents optPort1 As System.Windows.Forms.RadioButton
	Public WithEvents optPort2 As System.Windows.Forms.RadioButton
	Public WithEvents optPort3 As System.Windows.Forms.RadioButton
	Public WithEvents optPort4 As System.Windows.Forms.RadioButton
	Public WithEvents fraPort As System.Windows.Forms.GroupBox
	Public WithEvents optStop2 As System.Windows.Forms.RadioButton
	Public WithEvents optStop1 As System.Windows.Forms.RadioButton
	Public WithEvents fraStop As System.Windows.Forms.GroupBox
	Public WithEvents optParity3 As System.Windows.Forms.RadioButton
	Public WithEvents optParity2 As System.Windows.Forms.RadioButton
	Public WithEvents optParity1 As System.Windows.Forms.RadioButton
	Public WithEvents fraParity As System.Windows.Forms.GroupBox
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.fraPort = New System.Windows.Forms.GroupBox
        Me.optPort8 = New System.Windows.Forms.RadioButton
        Me.optPort7 = New System.Windows.Forms.RadioButton
        Me.optPort6 = New System.Windows.Forms.RadioButton
        Me.optPort5 = New System.Windows.Forms.RadioButton
        Me.optPort1 = New System.Windows.Forms.RadioButton
        Me.optPort2 = New System.Windows.Forms.RadioButton
        Me.optPort3 = New System.Windows.Forms.RadioButton
        Me.optPort4 = New System.Windows.Forms.RadioButton
        Me.fraStop = New System.Windows.Forms.GroupBox
        Me.optStop2 = New System.Windows.Forms.RadioButton
        Me.optStop1 = New System.Windows.Forms.RadioButton
        Me.fraParity = New System.Windows.Forms.GroupBox
        Me.optParity3 = New System.Windows.Forms.RadioButton
        Me.optParity2 = New System.Windows.Forms.RadioButton
        Me.optParity1 = New System.Windows.Forms.RadioButton
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.fraPort.SuspendLayout()
        Me.fraStop.SuspendLayout()
        Me.fraParity.SuspendLayout()
        Me.SuspendLayout()
        '
        'fraPort
        '
        Me.fraPort.BackColor = System.Drawing.SystemColors.Control
        Me.fraPort.Controls.Add(Me.optPort8)
        Me.fraPort.Controls.Add(Me.optPort7)
        Me.fraPort.Controls.Add(Me.optPort6)
        Me.fraPort.Controls.Add(Me.optPort5)
        Me.fraPort.Controls.Add(Me.optPort1)
        Me.fraPort.Controls.Add(Me.optPort2)
        Me.fraPort.Controls.Add(Me.optPort3)
        Me.fraPort.Controls.Add(Me.optPort4)
        Me.fraPort.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraPort.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.fraPort.Location = New System.Drawing.Point(8, 8)
        Me.fraPort.Name = "fraPort"
        Me.fraPort.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraPort.Size = New System.Drawing.Size(99, 213)
        Me.fraPort.TabIndex = 2
        Me.fraPort.TabStop = False
        Me.fraPort.Text = "Port"
        '
        'optPort8
        '
        Me.optPort8.BackColor = System.Drawing.SystemColors.Control
        Me.optPort8.Cursor = System.Windows.Forms.Cursors.Default
        Me.optPort8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPort8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPort8.Location = New System.Drawing.Point(8, 182)
        Me.optPort8.Name = "optPort8"
        Me.optPort8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optPort8.Size = New System.Drawing.Size(57, 17)
        Me.optPort8.TabIndex = 10
        Me.optPort8.TabStop = True
        Me.optPort8.Text = "COM 8"
        Me.optPort8.UseVisualStyleBackColor = False
        '
        'optPort7
        '
        Me.optPort7.BackColor = System.Drawing.SystemColors.Control
        Me.optPort7.Cursor = System.Windows.Forms.Cursors.Default
        Me.optPort7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPort7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPort7.Location = New System.Drawing.Point(8, 159)
        Me.optPort7.Name = "optPort7"
        Me.optPort7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optPort7.Size = New System.Drawing.Size(57, 17)
        Me.optPort7.TabIndex = 9
        Me.optPort7.TabStop = True
        Me.optPort7.Text = "COM 7"
        Me.optPort7.UseVisualStyleBackColor = False
        '
        'optPort6
        '
        Me.optPort6.BackColor = System.Drawing.SystemColors.Control
        Me.optPort6.Cursor = System.Windows.Forms.Cursors.Default
        Me.optPort6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPort6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPort6.Location = New System.Drawing.Point(8, 136)
        Me.optPort6.Name = "optPort6"
        Me.optPort6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optPort6.Size = New System.Drawing.Size(57, 17)
        Me.optPort6.TabIndex = 8
        Me.optPort6.TabStop = True
        Me.optPort6.Text = "COM 6"
        Me.optPort6.UseVisualStyleBackColor = False
        '
        'optPort5
        '
        Me.optPort5.BackColor = System.Drawing.SystemColors.Control
        Me.optPort5.Cursor = System.Windows.Forms.Cursors.Default
        Me.optPort5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPort5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPort5.Location = New System.Drawing.Point(8, 112)
        Me.optPort5.Name = "optPort5"
        Me.optPort5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optPort5.Size = New System.Drawing.Size(57, 17)
        Me.optPort5.TabIndex = 7
        Me.optPort5.TabStop = True
        Me.optPort5.Text = "COM 5"
        Me.optPort5.UseVisualStyleBackColor = False
        '
        'optPort1
        '
        Me.optPort1.BackColor = System.Drawing.SystemColors.Control
        Me.optPort1.Cursor = System.Windows.Forms.Cursors.Default
        Me.optPort1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPort1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPort1.Location = New System.Drawing.Point(8, 16)
        Me.optPort1.Name = "optPort1"
        Me.optPort1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optPort1.Size = New System.Drawing.Size(57, 17)
        Me.optPort1.TabIndex = 3
        Me.optPort1.TabStop = True
        Me.optPort1.Text = "COM 1"
        Me.optPort1.UseVisualStyleBackColor = False
        '
        'optPort2
        '
        Me.optPort2.BackColor = System.Drawing.SystemColors.Control
        Me.optPort2.Cursor = System.Windows.Forms.Cursors.Default
        Me.optPort2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPort2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPort2.Location = New System.Drawing.Point(8, 40)
        Me.optPort2.Name = "optPort2"
        Me.optPort2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optPort2.Size = New System.Drawing.Size(57, 17)
        Me.optPort2.TabIndex = 4
        Me.optPort2.TabStop = True
        Me.optPort2.Text = "COM 2"
        Me.optPort2.UseVisualStyleBackColor = False
        '
        'optPort3
        '
        Me.optPort3.BackColor = System.Drawing.SystemColors.Control
        Me.optPort3.Cursor = System.Windows.Forms.Cursors.Default
        Me.optPort3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPort3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPort3.Location = New System.Drawing.Point(8, 64)
        Me.optPort3.Name = "optPort3"
        Me.optPort3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optPort3.Size = New System.Drawing.Size(57, 17)
        Me.optPort3.TabIndex = 5
        Me.optPort3.TabStop = True
        Me.optPort3.Text = "COM 3"
        Me.optPort3.UseVisualStyleBackColor = False
        '
        'optPort4
        '
        Me.optPort4.BackColor = System.Drawing.SystemColors.Control
        Me.optPort4.Cursor = System.Windows.Forms.Cursors.Default
        Me.optPort4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPort4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPort4.Location = New System.Drawing.Point(8, 88)
        Me.optPort4.Name = "optPort4"
        Me.optPort4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optPort4.Size = New System.Drawing.Size(57, 17)
        Me.optPort4.TabIndex = 6
        Me.optPort4.TabStop = True
        Me.optPort4.Text = "COM 4"
        Me.optPort4.UseVisualStyleBackColor = False
        '
        'fraStop
        '
        Me.fraStop.BackColor = System.Drawing.SystemColors.Control
        Me.fraStop.Controls.Add(Me.optStop2)
        Me.fraStop.Controls.Add(Me.optStop1)
        Me.fraStop.Enabled = False
        Me.fraStop.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraStop.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.fraStop.Location = New System.Drawing.Point(126, 8)
        Me.fraStop.Name = "fraStop"
        Me.fraStop.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraStop.Size = New System.Drawing.Size(81, 65)
        Me.fraStop.TabIndex = 7
        Me.fraStop.TabStop = False
        Me.fraStop.Text = "Stop Bits"
        '
        'optStop2
        '
        Me.optStop2.BackColor = System.Drawing.SystemColors.Control
        Me.optStop2.Cursor = System.Windows.Forms.Cursors.Default
        Me.optStop2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optStop2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optStop2.Location = New System.Drawing.Point(8, 40)
        Me.optStop2.Name = "optStop2"
        Me.optStop2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optStop2.Size = New System.Drawing.Size(57, 17)
        Me.optStop2.TabIndex = 9
        Me.optStop2.TabStop = True
        Me.optStop2.Text = "Two"
        Me.optStop2.UseVisualStyleBackColor = False
        '
        'optStop1
        '
        Me.optStop1.BackColor = System.Drawing.SystemColors.Control
        Me.optStop1.Checked = True
        Me.optStop1.Cursor = System.Windows.Forms.Cursors.Default
        Me.optStop1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optStop1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optStop1.Location = New System.Drawing.Point(8, 16)
        Me.optStop1.Name = "optStop1"
        Me.optStop1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optStop1.Size = New System.Drawing.Size(57, 17)
        Me.optStop1.TabIndex = 8
        Me.optStop1.TabStop = True
        Me.optStop1.Text = "One"
        Me.optStop1.UseVisualStyleBackColor = False
        '
        'fraParity
        '
        Me.fraParity.BackColor = System.Drawing.SystemColors.Control
        Me.fraParity.Controls.Add(Me.optParity3)
        Me.fraParity.Controls.Add(Me.optParity2)
        Me.fraParity.Controls.Add(Me.optParity1)
        Me.fraParity.Enabled = False
        Me.fraParity.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraParity.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.fraParity.Location = New System.Drawing.Point(126, 79)
        Me.fraParity.Name = "fraParity"
        Me.fraParity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraParity.Size = New System.Drawing.Size(81, 89)
        Me.fraParity.TabIndex = 10
        Me.fraParity.TabStop = False
        Me.fraParity.Text = "Parity"
        '
        'optParity3
        '
        Me.optParity3.BackColor = System.Drawing.SystemColors.Control
        Me.optParity3.Checked = True
        Me.optParity3.Cursor = System.Windows.Forms.Cursors.Default
        Me.optParity3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optParity3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optParity3.Location = New System.Drawing.Point(8, 64)
        Me.optParity3.Name = "optParity3"
        Me.optParity3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optParity3.Size = New System.Drawing.Size(57, 17)
        Me.optParity3.TabIndex = 13
        Me.optParity3.TabStop = True
        Me.optParity3.Text = "None"
        Me.optParity3.UseVisualStyleBackColor = False
        '
        'optParity2
        '
        Me.optParity2.BackColor = System.Drawing.SystemColors.Control
        Me.optParity2.Cursor = System.Windows.Forms.Cursors.Default
        Me.optParity2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optParity2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optParity2.Location = New System.Drawing.Point(8, 40)
        Me.optParity2.Name = "optParity2"
        Me.optParity2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optParity2.Size = New System.Drawing.Size(57, 17)
        Me.optParity2.TabIndex = 12
        Me.optParity2.TabStop = True
        Me.optParity2.Text = "Odd"
        Me.optParity2.UseVisualStyleBackColor = False
        '
        'optParity1
        '
        Me.optParity1.BackColor = System.Drawing.SystemColors.Control
        Me.optParity1.Cursor = System.Windows.Forms.Cursors.Default
        Me.optParity1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optParity1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optParity1.Location = New System.Drawing.Point(8, 16)
        Me.optParity1.Name = "optParity1"
        Me.optParity1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optParity1.Size = New System.Drawing.Size(57, 17)
        Me.optParity1.TabIndex = 11
        Me.optParity1.TabStop = True
        Me.optParity1.Text = "Even"
        Me.optParity1.UseVisualStyleBackColor = False
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(224, 18)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 0
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(224, 50)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 1
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'frmComPort
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(312, 237)
        Me.Controls.Add(Me.fraPort)
        Me.Controls.Add(Me.fraStop)
        Me.Controls.Add(Me.fraParity)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(49, 96)
        Me.Name = "frmComPort"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Port Settings"
        Me.fraPort.ResumeLayout(False)
        Me.fraStop.ResumeLayout(False)
        Me.fraParity.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents optPort8 As System.Windows.Forms.RadioButton
    Public WithEvents optPort7 As System.Windows.Forms.RadioButton
    Public WithEvents optPort6 As System.Windows.Forms.RadioButton
    Public WithEvents optPort5 As System.Windows.Forms.RadioButton
#End Region
End Class
