<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmSession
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
	Public WithEvents txtPace As System.Windows.Forms.TextBox
	Public WithEvents txtSession As System.Windows.Forms.TextBox
	Public WithEvents txtLaps As System.Windows.Forms.TextBox
	Public WithEvents txtOuting As System.Windows.Forms.TextBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents lblLaps As System.Windows.Forms.Label
	Public WithEvents lblSession As System.Windows.Forms.Label
	Public WithEvents lblOuting As System.Windows.Forms.Label
	Public WithEvents fraSession As System.Windows.Forms.GroupBox
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdSave As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.fraSession = New System.Windows.Forms.GroupBox
		Me.txtPace = New System.Windows.Forms.TextBox
		Me.txtSession = New System.Windows.Forms.TextBox
		Me.txtLaps = New System.Windows.Forms.TextBox
		Me.txtOuting = New System.Windows.Forms.TextBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.lblLaps = New System.Windows.Forms.Label
		Me.lblSession = New System.Windows.Forms.Label
		Me.lblOuting = New System.Windows.Forms.Label
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.cmdSave = New System.Windows.Forms.Button
		Me.fraSession.SuspendLayout()
		Me.SuspendLayout()
		Me.fraSession.BackColor = System.Drawing.SystemColors.Control
		Me.fraSession.Controls.Add(txtPace)
		Me.fraSession.Controls.Add(txtSession)
		Me.fraSession.Controls.Add(txtLaps)
		Me.fraSession.Controls.Add(txtOuting)
		Me.fraSession.Controls.Add(Label1)
		Me.fraSession.Controls.Add(lblLaps)
		Me.fraSession.Controls.Add(lblSession)
		Me.fraSession.Controls.Add(lblOuting)
		Me.fraSession.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraSession.ForeColor = System.Drawing.SystemColors.ActiveCaption
		Me.fraSession.Location = New System.Drawing.Point(8, 8)
		Me.fraSession.Name = "fraSession"
		Me.fraSession.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraSession.Size = New System.Drawing.Size(145, 121)
		Me.fraSession.TabIndex = 6
		Me.fraSession.TabStop = False
		Me.fraSession.Text = "Data"
		Me.txtPace.AcceptsReturn = True
		Me.txtPace.BackColor = System.Drawing.SystemColors.Window
		Me.txtPace.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPace.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPace.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPace.Location = New System.Drawing.Point(88, 88)
		Me.txtPace.MaxLength = 0
		Me.txtPace.Name = "txtPace"
		Me.txtPace.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPace.Size = New System.Drawing.Size(41, 19)
		Me.txtPace.TabIndex = 3
		Me.txtPace.Text = "000"
		Me.txtSession.AcceptsReturn = True
		Me.txtSession.BackColor = System.Drawing.SystemColors.Window
		Me.txtSession.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSession.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSession.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSession.Location = New System.Drawing.Point(88, 16)
		Me.txtSession.MaxLength = 0
		Me.txtSession.Name = "txtSession"
		Me.txtSession.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSession.Size = New System.Drawing.Size(41, 19)
		Me.txtSession.TabIndex = 0
		Me.txtSession.Text = "Text1"
		Me.txtLaps.AcceptsReturn = True
		Me.txtLaps.BackColor = System.Drawing.SystemColors.Window
		Me.txtLaps.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLaps.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtLaps.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLaps.Location = New System.Drawing.Point(88, 64)
		Me.txtLaps.MaxLength = 0
		Me.txtLaps.Name = "txtLaps"
		Me.txtLaps.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLaps.Size = New System.Drawing.Size(41, 19)
		Me.txtLaps.TabIndex = 2
		Me.txtLaps.Text = "Text1"
		Me.txtOuting.AcceptsReturn = True
		Me.txtOuting.BackColor = System.Drawing.SystemColors.Window
		Me.txtOuting.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtOuting.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtOuting.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtOuting.Location = New System.Drawing.Point(88, 40)
		Me.txtOuting.MaxLength = 0
		Me.txtOuting.Name = "txtOuting"
		Me.txtOuting.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtOuting.Size = New System.Drawing.Size(41, 19)
		Me.txtOuting.TabIndex = 1
		Me.txtOuting.Text = "Text1"
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(8, 91)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(65, 17)
		Me.Label1.TabIndex = 10
		Me.Label1.Text = "Pace :"
		Me.lblLaps.BackColor = System.Drawing.SystemColors.Control
		Me.lblLaps.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblLaps.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLaps.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLaps.Location = New System.Drawing.Point(8, 67)
		Me.lblLaps.Name = "lblLaps"
		Me.lblLaps.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblLaps.Size = New System.Drawing.Size(65, 17)
		Me.lblLaps.TabIndex = 9
		Me.lblLaps.Text = "Out Lap :"
		Me.lblSession.BackColor = System.Drawing.SystemColors.Control
		Me.lblSession.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSession.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSession.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSession.Location = New System.Drawing.Point(8, 19)
		Me.lblSession.Name = "lblSession"
		Me.lblSession.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSession.Size = New System.Drawing.Size(65, 17)
		Me.lblSession.TabIndex = 8
		Me.lblSession.Text = "Session :"
		Me.lblOuting.BackColor = System.Drawing.SystemColors.Control
		Me.lblOuting.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblOuting.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblOuting.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOuting.Location = New System.Drawing.Point(8, 43)
		Me.lblOuting.Name = "lblOuting"
		Me.lblOuting.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblOuting.Size = New System.Drawing.Size(65, 17)
		Me.lblOuting.TabIndex = 7
		Me.lblOuting.Text = "Outing :"
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.Location = New System.Drawing.Point(168, 48)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
		Me.cmdCancel.TabIndex = 5
		Me.cmdCancel.Text = "Cancel"
		Me.cmdCancel.UseVisualStyleBackColor = True
		Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSave.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.cmdSave.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSave.Location = New System.Drawing.Point(168, 16)
		Me.cmdSave.Name = "cmdSave"
		Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSave.Size = New System.Drawing.Size(75, 23)
		Me.cmdSave.TabIndex = 4
		Me.cmdSave.Text = "Save"
		Me.cmdSave.UseVisualStyleBackColor = True
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(251, 143)
		Me.Controls.Add(fraSession)
		Me.Controls.Add(cmdCancel)
		Me.Controls.Add(cmdSave)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(4, 23)
		Me.Name = "frmSession"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Session Data"
		Me.fraSession.ResumeLayout(False)
		Me.ResumeLayout(False)
	End Sub
#End Region 
End Class
