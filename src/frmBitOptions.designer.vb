<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmBitOptions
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
	Public WithEvents RadioButton0 As System.Windows.Forms.RadioButton
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmdClose = New System.Windows.Forms.Button
		Me.RadioButton0 = New System.Windows.Forms.RadioButton
		Me.RadioButton1 = New System.Windows.Forms.RadioButton
		Me.RadioButton2 = New System.Windows.Forms.RadioButton
		Me.RadioButton3 = New System.Windows.Forms.RadioButton
		Me.RadioButton4 = New System.Windows.Forms.RadioButton
		Me.RadioButton5 = New System.Windows.Forms.RadioButton
		Me.RadioButton6 = New System.Windows.Forms.RadioButton
		Me.RadioButton7 = New System.Windows.Forms.RadioButton
		Me.SuspendLayout()
		Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
		Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdClose.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdClose.Location = New System.Drawing.Point(110, 263)
		Me.cmdClose.Name = "cmdClose"
		Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdClose.Size = New System.Drawing.Size(75, 23)
		Me.cmdClose.TabIndex = 0
		Me.cmdClose.Text = "Close"
		Me.cmdClose.UseVisualStyleBackColor = True
		Me.RadioButton0.BackColor = System.Drawing.Color.White
		Me.RadioButton0.Cursor = System.Windows.Forms.Cursors.Default
		Me.RadioButton0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.RadioButton0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.RadioButton0.Location = New System.Drawing.Point(8, 16)
		Me.RadioButton0.Name = "RadioButton0"
		Me.RadioButton0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.RadioButton0.Size = New System.Drawing.Size(169, 22)
		Me.RadioButton0.TabIndex = 1
		Me.RadioButton0.Text = "Option1"
		Me.RadioButton0.UseVisualStyleBackColor = False
		Me.RadioButton1.BackColor = System.Drawing.Color.White
		Me.RadioButton1.Cursor = System.Windows.Forms.Cursors.Default
		Me.RadioButton1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.RadioButton1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.RadioButton1.Location = New System.Drawing.Point(8, 44)
		Me.RadioButton1.Name = "RadioButton1"
		Me.RadioButton1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.RadioButton1.Size = New System.Drawing.Size(169, 22)
		Me.RadioButton1.TabIndex = 2
		Me.RadioButton1.Text = "Option1"
		Me.RadioButton1.UseVisualStyleBackColor = False
		Me.RadioButton2.BackColor = System.Drawing.Color.White
		Me.RadioButton2.Cursor = System.Windows.Forms.Cursors.Default
		Me.RadioButton2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.RadioButton2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.RadioButton2.Location = New System.Drawing.Point(8, 72)
		Me.RadioButton2.Name = "RadioButton2"
		Me.RadioButton2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.RadioButton2.Size = New System.Drawing.Size(169, 22)
		Me.RadioButton2.TabIndex = 3
		Me.RadioButton2.Text = "Option1"
		Me.RadioButton2.UseVisualStyleBackColor = False
		Me.RadioButton3.BackColor = System.Drawing.Color.White
		Me.RadioButton3.Cursor = System.Windows.Forms.Cursors.Default
		Me.RadioButton3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.RadioButton3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.RadioButton3.Location = New System.Drawing.Point(8, 100)
		Me.RadioButton3.Name = "RadioButton3"
		Me.RadioButton3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.RadioButton3.Size = New System.Drawing.Size(169, 22)
		Me.RadioButton3.TabIndex = 4
		Me.RadioButton3.Text = "Option1"
		Me.RadioButton3.UseVisualStyleBackColor = False
		Me.RadioButton4.BackColor = System.Drawing.Color.White
		Me.RadioButton4.Cursor = System.Windows.Forms.Cursors.Default
		Me.RadioButton4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.RadioButton4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.RadioButton4.Location = New System.Drawing.Point(8, 128)
		Me.RadioButton4.Name = "RadioButton4"
		Me.RadioButton4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.RadioButton4.Size = New System.Drawing.Size(169, 22)
		Me.RadioButton4.TabIndex = 5
		Me.RadioButton4.Text = "Not Used"
		Me.RadioButton4.UseVisualStyleBackColor = False
		Me.RadioButton5.BackColor = System.Drawing.Color.White
		Me.RadioButton5.Cursor = System.Windows.Forms.Cursors.Default
		Me.RadioButton5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.RadioButton5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.RadioButton5.Location = New System.Drawing.Point(8, 156)
		Me.RadioButton5.Name = "RadioButton5"
		Me.RadioButton5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.RadioButton5.Size = New System.Drawing.Size(169, 22)
		Me.RadioButton5.TabIndex = 6
		Me.RadioButton5.Text = "Not Used"
		Me.RadioButton5.UseVisualStyleBackColor = False
		Me.RadioButton6.BackColor = System.Drawing.Color.White
		Me.RadioButton6.Cursor = System.Windows.Forms.Cursors.Default
		Me.RadioButton6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.RadioButton6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.RadioButton6.Location = New System.Drawing.Point(8, 184)
		Me.RadioButton6.Name = "RadioButton6"
		Me.RadioButton6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.RadioButton6.Size = New System.Drawing.Size(169, 22)
		Me.RadioButton6.TabIndex = 7
		Me.RadioButton6.Text = "Not Used"
		Me.RadioButton6.UseVisualStyleBackColor = False
		Me.RadioButton7.BackColor = System.Drawing.Color.White
		Me.RadioButton7.Cursor = System.Windows.Forms.Cursors.Default
		Me.RadioButton7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.RadioButton7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.RadioButton7.Location = New System.Drawing.Point(8, 212)
		Me.RadioButton7.Name = "RadioButton7"
		Me.RadioButton7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.RadioButton7.Size = New System.Drawing.Size(169, 22)
		Me.RadioButton7.TabIndex = 8
		Me.RadioButton7.Text = "Not Used"
		Me.RadioButton7.UseVisualStyleBackColor = False
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.White
		Me.ClientSize = New System.Drawing.Size(197, 298)
		Me.ControlBox = False
		Me.Controls.Add(RadioButton7)
		Me.Controls.Add(RadioButton6)
		Me.Controls.Add(RadioButton5)
		Me.Controls.Add(RadioButton4)
		Me.Controls.Add(RadioButton3)
		Me.Controls.Add(RadioButton2)
		Me.Controls.Add(RadioButton1)
		Me.Controls.Add(cmdClose)
		Me.Controls.Add(RadioButton0)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(196, 100)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmBitOptions"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.ResumeLayout(False)
	End Sub
	Public WithEvents RadioButton1 As System.Windows.Forms.RadioButton
	Public WithEvents RadioButton2 As System.Windows.Forms.RadioButton
	Public WithEvents RadioButton3 As System.Windows.Forms.RadioButton
	Public WithEvents RadioButton4 As System.Windows.Forms.RadioButton
	Public WithEvents RadioButton5 As System.Windows.Forms.RadioButton
	Public WithEvents RadioButton6 As System.Windows.Forms.RadioButton
	Public WithEvents RadioButton7 As System.Windows.Forms.RadioButton
#End Region 
End Class
