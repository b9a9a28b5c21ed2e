<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmQuickTPS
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
	Public WithEvents txtDataIn1 As System.Windows.Forms.TextBox
	Public WithEvents txtDataIn0 As System.Windows.Forms.TextBox
    Public WithEvents _lblDataIn_1 As System.Windows.Forms.Label
    Public WithEvents _lblDataIn_0 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents Check1 As System.Windows.Forms.CheckBox
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOK As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.txtDataIn1 = New System.Windows.Forms.TextBox
        Me.txtDataIn0 = New System.Windows.Forms.TextBox
        Me._lblDataIn_1 = New System.Windows.Forms.Label
        Me._lblDataIn_0 = New System.Windows.Forms.Label
        Me.Check1 = New System.Windows.Forms.CheckBox
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Frame1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.txtDataIn1)
        Me.Frame1.Controls.Add(Me.Check1)
        Me.Frame1.Controls.Add(Me.txtDataIn0)
        Me.Frame1.Controls.Add(Me._lblDataIn_1)
        Me.Frame1.Controls.Add(Me._lblDataIn_0)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Frame1.Location = New System.Drawing.Point(12, 137)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(351, 123)
        Me.Frame1.TabIndex = 3
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Calibration"
        '
        'txtDataIn1
        '
        Me.txtDataIn1.AcceptsReturn = True
        Me.txtDataIn1.BackColor = System.Drawing.SystemColors.Window
        Me.txtDataIn1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDataIn1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataIn1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDataIn1.Location = New System.Drawing.Point(196, 48)
        Me.txtDataIn1.MaxLength = 0
        Me.txtDataIn1.Name = "txtDataIn1"
        Me.txtDataIn1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDataIn1.Size = New System.Drawing.Size(68, 20)
        Me.txtDataIn1.TabIndex = 6
        '
        'txtDataIn0
        '
        Me.txtDataIn0.AcceptsReturn = True
        Me.txtDataIn0.BackColor = System.Drawing.SystemColors.Window
        Me.txtDataIn0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDataIn0.Enabled = False
        Me.txtDataIn0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataIn0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDataIn0.Location = New System.Drawing.Point(196, 19)
        Me.txtDataIn0.MaxLength = 0
        Me.txtDataIn0.Name = "txtDataIn0"
        Me.txtDataIn0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDataIn0.Size = New System.Drawing.Size(68, 20)
        Me.txtDataIn0.TabIndex = 4
        '
        '_lblDataIn_1
        '
        Me._lblDataIn_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblDataIn_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDataIn_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblDataIn_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblDataIn_1.Location = New System.Drawing.Point(16, 51)
        Me._lblDataIn_1.Name = "_lblDataIn_1"
        Me._lblDataIn_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDataIn_1.Size = New System.Drawing.Size(145, 17)
        Me._lblDataIn_1.TabIndex = 7
        Me._lblDataIn_1.Text = "Throttle Position (deg):"
        '
        '_lblDataIn_0
        '
        Me._lblDataIn_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblDataIn_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblDataIn_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblDataIn_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblDataIn_0.Location = New System.Drawing.Point(16, 24)
        Me._lblDataIn_0.Name = "_lblDataIn_0"
        Me._lblDataIn_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblDataIn_0.Size = New System.Drawing.Size(145, 17)
        Me._lblDataIn_0.TabIndex = 5
        Me._lblDataIn_0.Text = "Raw Input (volts) :"
        '
        'Check1
        '
        Me.Check1.BackColor = System.Drawing.SystemColors.Control
        Me.Check1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check1.Location = New System.Drawing.Point(30, 90)
        Me.Check1.Name = "Check1"
        Me.Check1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check1.Size = New System.Drawing.Size(169, 17)
        Me.Check1.TabIndex = 2
        Me.Check1.Text = "Manual ADC"
        Me.Check1.UseVisualStyleBackColor = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(289, 279)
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
        Me.cmdOK.Location = New System.Drawing.Point(201, 279)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 0
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 200
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 13)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(351, 118)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Quick TPS"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(333, 40)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "STEP1:To perform a quick calibration of the throttle sensor first close the thrott" & _
            "le, check the voltage output then press OK." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(6, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(333, 42)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "STEP2: Open the throttle to its full position check the voltage once again and th" & _
            "en press OK to complete the calibration process." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'frmQuickTPS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(380, 322)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmQuickTPS"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Input Data"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
#End Region 
End Class
