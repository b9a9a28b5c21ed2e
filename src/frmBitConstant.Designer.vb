<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBitConstant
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
	Public WithEvents cmdClose As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmdClose = New System.Windows.Forms.Button()
		Me.CheckBox0 = New System.Windows.Forms.CheckBox
		Me.CheckBox1 = New System.Windows.Forms.CheckBox
		Me.CheckBox2 = New System.Windows.Forms.CheckBox
		Me.CheckBox3 = New System.Windows.Forms.CheckBox
		Me.CheckBox4 = New System.Windows.Forms.CheckBox
		Me.CheckBox5 = New System.Windows.Forms.CheckBox
		Me.CheckBox6 = New System.Windows.Forms.CheckBox
		Me.CheckBox7 = New System.Windows.Forms.CheckBox
		Me.CheckBox8 = New System.Windows.Forms.CheckBox
		Me.CheckBox9 = New System.Windows.Forms.CheckBox
		Me.SuspendLayout()
		Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
		Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdClose.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdClose.Location = New System.Drawing.Point(128, 311)
		Me.cmdClose.Name = "cmdClose"
		Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdClose.Size = New System.Drawing.Size(75, 23)
		Me.cmdClose.TabIndex = 0
		Me.cmdClose.Text = "Close"
		Me.cmdClose.UseVisualStyleBackColor = True
		Me.CheckBox0.BackColor = System.Drawing.Color.White
		Me.CheckBox0.Cursor = System.Windows.Forms.Cursors.Default
		Me.CheckBox0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CheckBox0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckBox0.Location = New System.Drawing.Point(8, 16)
		Me.CheckBox0.Name = "CheckBox0"
		Me.CheckBox0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CheckBox0.Size = New System.Drawing.Size(195, 22)
		Me.CheckBox0.TabIndex = 1
		Me.CheckBox0.Text = "Check1"
		Me.CheckBox0.UseVisualStyleBackColor = False
		Me.CheckBox1.BackColor = System.Drawing.Color.White
		Me.CheckBox1.Cursor = System.Windows.Forms.Cursors.Default
		Me.CheckBox1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CheckBox1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckBox1.Location = New System.Drawing.Point(8, 44)
		Me.CheckBox1.Name = "CheckBox1"
		Me.CheckBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CheckBox1.Size = New System.Drawing.Size(195, 22)
		Me.CheckBox1.TabIndex = 2
		Me.CheckBox1.Text = "Check1"
		Me.CheckBox1.UseVisualStyleBackColor = False
		Me.CheckBox2.BackColor = System.Drawing.Color.White
		Me.CheckBox2.Cursor = System.Windows.Forms.Cursors.Default
		Me.CheckBox2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CheckBox2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckBox2.Location = New System.Drawing.Point(8, 72)
		Me.CheckBox2.Name = "CheckBox2"
		Me.CheckBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CheckBox2.Size = New System.Drawing.Size(195, 22)
		Me.CheckBox2.TabIndex = 3
		Me.CheckBox2.Text = "Check1"
		Me.CheckBox2.UseVisualStyleBackColor = False
		Me.CheckBox3.BackColor = System.Drawing.Color.White
		Me.CheckBox3.Cursor = System.Windows.Forms.Cursors.Default
		Me.CheckBox3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CheckBox3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckBox3.Location = New System.Drawing.Point(8, 100)
		Me.CheckBox3.Name = "CheckBox3"
		Me.CheckBox3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CheckBox3.Size = New System.Drawing.Size(195, 22)
		Me.CheckBox3.TabIndex = 4
		Me.CheckBox3.Text = "Check1"
		Me.CheckBox3.UseVisualStyleBackColor = False
		Me.CheckBox4.BackColor = System.Drawing.Color.White
		Me.CheckBox4.Cursor = System.Windows.Forms.Cursors.Default
		Me.CheckBox4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CheckBox4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckBox4.Location = New System.Drawing.Point(8, 128)
		Me.CheckBox4.Name = "CheckBox4"
		Me.CheckBox4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CheckBox4.Size = New System.Drawing.Size(195, 22)
		Me.CheckBox4.TabIndex = 5
		Me.CheckBox4.Text = "Check1"
		Me.CheckBox4.UseVisualStyleBackColor = False
		Me.CheckBox5.BackColor = System.Drawing.Color.White
		Me.CheckBox5.Cursor = System.Windows.Forms.Cursors.Default
		Me.CheckBox5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CheckBox5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckBox5.Location = New System.Drawing.Point(8, 156)
		Me.CheckBox5.Name = "CheckBox5"
		Me.CheckBox5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CheckBox5.Size = New System.Drawing.Size(195, 22)
		Me.CheckBox5.TabIndex = 6
		Me.CheckBox5.Text = "Check1"
		Me.CheckBox5.UseVisualStyleBackColor = False
		Me.CheckBox6.BackColor = System.Drawing.Color.White
		Me.CheckBox6.Cursor = System.Windows.Forms.Cursors.Default
		Me.CheckBox6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CheckBox6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckBox6.Location = New System.Drawing.Point(8, 184)
		Me.CheckBox6.Name = "CheckBox6"
		Me.CheckBox6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CheckBox6.Size = New System.Drawing.Size(195, 22)
		Me.CheckBox6.TabIndex = 7
		Me.CheckBox6.Text = "Check1"
		Me.CheckBox6.UseVisualStyleBackColor = False
		Me.CheckBox7.BackColor = System.Drawing.Color.White
		Me.CheckBox7.Cursor = System.Windows.Forms.Cursors.Default
		Me.CheckBox7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CheckBox7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckBox7.Location = New System.Drawing.Point(8, 212)
		Me.CheckBox7.Name = "CheckBox7"
		Me.CheckBox7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CheckBox7.Size = New System.Drawing.Size(195, 22)
		Me.CheckBox7.TabIndex = 8
		Me.CheckBox7.Text = "Check1"
		Me.CheckBox7.UseVisualStyleBackColor = False
		Me.CheckBox8.BackColor = System.Drawing.Color.White
		Me.CheckBox8.Cursor = System.Windows.Forms.Cursors.Default
		Me.CheckBox8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CheckBox8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckBox8.Location = New System.Drawing.Point(8, 240)
		Me.CheckBox8.Name = "CheckBox8"
		Me.CheckBox8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CheckBox8.Size = New System.Drawing.Size(195, 22)
		Me.CheckBox8.TabIndex = 9
		Me.CheckBox8.Text = "Check1"
		Me.CheckBox8.UseVisualStyleBackColor = False
		Me.CheckBox9.BackColor = System.Drawing.Color.White
		Me.CheckBox9.Cursor = System.Windows.Forms.Cursors.Default
		Me.CheckBox9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CheckBox9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckBox9.Location = New System.Drawing.Point(8, 268)
		Me.CheckBox9.Name = "CheckBox9"
		Me.CheckBox9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CheckBox9.Size = New System.Drawing.Size(195, 22)
		Me.CheckBox9.TabIndex = 10
		Me.CheckBox9.Text = "Check1"
		Me.CheckBox9.UseVisualStyleBackColor = False
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.White
		Me.ClientSize = New System.Drawing.Size(215, 346)
		Me.ControlBox = False
		Me.Controls.Add(CheckBox9)
		Me.Controls.Add(CheckBox8)
		Me.Controls.Add(CheckBox7)
		Me.Controls.Add(CheckBox6)
		Me.Controls.Add(CheckBox5)
		Me.Controls.Add(CheckBox4)
		Me.Controls.Add(CheckBox3)
		Me.Controls.Add(CheckBox2)
		Me.Controls.Add(CheckBox1)
		Me.Controls.Add(cmdClose)
		Me.Controls.Add(CheckBox0)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(196, 100)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmBitConstant"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.ResumeLayout(False)

	End Sub
	Public WithEvents CheckBox0 As System.Windows.Forms.CheckBox
	Public WithEvents CheckBox1 As System.Windows.Forms.CheckBox
	Public WithEvents CheckBox2 As System.Windows.Forms.CheckBox
	Public WithEvents CheckBox3 As System.Windows.Forms.CheckBox
	Public WithEvents CheckBox4 As System.Windows.Forms.CheckBox
	Public WithEvents CheckBox5 As System.Windows.Forms.CheckBox
	Public WithEvents CheckBox6 As System.Windows.Forms.CheckBox
	Public WithEvents CheckBox7 As System.Windows.Forms.CheckBox
	Public WithEvents CheckBox8 As System.Windows.Forms.CheckBox
	Public WithEvents CheckBox9 As System.Windows.Forms.CheckBox
#End Region 
End Class
