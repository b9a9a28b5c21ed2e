<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInitialize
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
	Public WithEvents txtSerial As System.Windows.Forms.TextBox
	Public WithEvents cboECU As System.Windows.Forms.ComboBox
	Public WithEvents lblSerial As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOK As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.chkAuto = New System.Windows.Forms.CheckBox()
        Me.txtSerial = New System.Windows.Forms.TextBox()
        Me.cboECU = New System.Windows.Forms.ComboBox()
        Me.lblSerial = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkmodifiers = New System.Windows.Forms.CheckBox()
        Me.chkSelf = New System.Windows.Forms.CheckBox()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.CMDialog1Open = New System.Windows.Forms.OpenFileDialog()
        Me.chkBT = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmdMap = New System.Windows.Forms.Button()
        Me.cmdHex = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtMap = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtHex = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chkR1D = New System.Windows.Forms.CheckBox()
        Me.Frame1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.chkAuto)
        Me.Frame1.Controls.Add(Me.txtSerial)
        Me.Frame1.Controls.Add(Me.cboECU)
        Me.Frame1.Controls.Add(Me.lblSerial)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Frame1.Location = New System.Drawing.Point(16, 16)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(472, 121)
        Me.Frame1.TabIndex = 2
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Initialize"
        '
        'chkAuto
        '
        Me.chkAuto.AutoSize = True
        Me.chkAuto.Checked = True
        Me.chkAuto.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAuto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAuto.Location = New System.Drawing.Point(36, 95)
        Me.chkAuto.Name = "chkAuto"
        Me.chkAuto.Size = New System.Drawing.Size(167, 18)
        Me.chkAuto.TabIndex = 15
        Me.chkAuto.Text = "Auto increment serial number"
        Me.chkAuto.UseVisualStyleBackColor = True
        '
        'txtSerial
        '
        Me.txtSerial.AcceptsReturn = True
        Me.txtSerial.BackColor = System.Drawing.SystemColors.Window
        Me.txtSerial.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSerial.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSerial.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSerial.Location = New System.Drawing.Point(88, 59)
        Me.txtSerial.MaxLength = 0
        Me.txtSerial.Name = "txtSerial"
        Me.txtSerial.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSerial.Size = New System.Drawing.Size(100, 20)
        Me.txtSerial.TabIndex = 4
        '
        'cboECU
        '
        Me.cboECU.BackColor = System.Drawing.SystemColors.Window
        Me.cboECU.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboECU.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboECU.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboECU.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboECU.Location = New System.Drawing.Point(88, 27)
        Me.cboECU.Name = "cboECU"
        Me.cboECU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboECU.Size = New System.Drawing.Size(195, 22)
        Me.cboECU.TabIndex = 3
        '
        'lblSerial
        '
        Me.lblSerial.BackColor = System.Drawing.SystemColors.Control
        Me.lblSerial.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSerial.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSerial.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSerial.Location = New System.Drawing.Point(16, 59)
        Me.lblSerial.Name = "lblSerial"
        Me.lblSerial.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSerial.Size = New System.Drawing.Size(57, 17)
        Me.lblSerial.TabIndex = 6
        Me.lblSerial.Text = "Serial # :"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(16, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(66, 17)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "ECU Type :"
        '
        'chkmodifiers
        '
        Me.chkmodifiers.AutoSize = True
        Me.chkmodifiers.Checked = True
        Me.chkmodifiers.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkmodifiers.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkmodifiers.Location = New System.Drawing.Point(19, 53)
        Me.chkmodifiers.Name = "chkmodifiers"
        Me.chkmodifiers.Size = New System.Drawing.Size(184, 18)
        Me.chkmodifiers.TabIndex = 14
        Me.chkmodifiers.Text = "Reset modifiers to default values"
        Me.chkmodifiers.UseVisualStyleBackColor = True
        '
        'chkSelf
        '
        Me.chkSelf.AutoSize = True
        Me.chkSelf.Checked = True
        Me.chkSelf.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSelf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSelf.Location = New System.Drawing.Point(19, 29)
        Me.chkSelf.Name = "chkSelf"
        Me.chkSelf.Size = New System.Drawing.Size(130, 18)
        Me.chkSelf.TabIndex = 13
        Me.chkSelf.Text = "Clear Self Learn table"
        Me.chkSelf.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(310, 428)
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
        Me.cmdOK.Location = New System.Drawing.Point(224, 428)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 0
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'CMDialog1Open
        '
        Me.CMDialog1Open.FileName = "OpenFileDialog1"
        '
        'chkBT
        '
        Me.chkBT.AutoSize = True
        Me.chkBT.Checked = True
        Me.chkBT.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkBT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBT.Location = New System.Drawing.Point(73, 349)
        Me.chkBT.Name = "chkBT"
        Me.chkBT.Size = New System.Drawing.Size(96, 18)
        Me.chkBT.TabIndex = 16
        Me.chkBT.Text = "Initialize RN-42"
        Me.chkBT.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmdMap)
        Me.GroupBox1.Controls.Add(Me.cmdHex)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtMap)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtHex)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 143)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(476, 100)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Flash"
        '
        'cmdMap
        '
        Me.cmdMap.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMap.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMap.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMap.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMap.Location = New System.Drawing.Point(435, 59)
        Me.cmdMap.Name = "cmdMap"
        Me.cmdMap.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMap.Size = New System.Drawing.Size(22, 19)
        Me.cmdMap.TabIndex = 18
        Me.cmdMap.Text = "..."
        Me.cmdMap.UseVisualStyleBackColor = True
        '
        'cmdHex
        '
        Me.cmdHex.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHex.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHex.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHex.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHex.Location = New System.Drawing.Point(435, 25)
        Me.cmdHex.Name = "cmdHex"
        Me.cmdHex.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHex.Size = New System.Drawing.Size(22, 19)
        Me.cmdHex.TabIndex = 17
        Me.cmdHex.Text = "..."
        Me.cmdHex.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(14, 59)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(66, 17)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "Map Name:"
        '
        'txtMap
        '
        Me.txtMap.Location = New System.Drawing.Point(86, 59)
        Me.txtMap.Name = "txtMap"
        Me.txtMap.Size = New System.Drawing.Size(332, 20)
        Me.txtMap.TabIndex = 15
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(14, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(66, 17)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Hex File :"
        '
        'txtHex
        '
        Me.txtHex.Location = New System.Drawing.Point(86, 25)
        Me.txtHex.Name = "txtHex"
        Me.txtHex.Size = New System.Drawing.Size(332, 20)
        Me.txtHex.TabIndex = 13
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkSelf)
        Me.GroupBox2.Controls.Add(Me.chkmodifiers)
        Me.GroupBox2.Location = New System.Drawing.Point(16, 249)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(472, 82)
        Me.GroupBox2.TabIndex = 17
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Self Learn"
        '
        'chkR1D
        '
        Me.chkR1D.AutoSize = True
        Me.chkR1D.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkR1D.Location = New System.Drawing.Point(73, 373)
        Me.chkR1D.Name = "chkR1D"
        Me.chkR1D.Size = New System.Drawing.Size(107, 18)
        Me.chkR1D.TabIndex = 18
        Me.chkR1D.Text = "Initialize R1 Dash"
        Me.chkR1D.UseVisualStyleBackColor = True
        '
        'frmInitialize
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(500, 463)
        Me.Controls.Add(Me.chkR1D)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.chkBT)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInitialize"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Initialize ECU"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkmodifiers As System.Windows.Forms.CheckBox
    Friend WithEvents chkSelf As System.Windows.Forms.CheckBox
    Friend WithEvents CMDialog1Open As System.Windows.Forms.OpenFileDialog
    Friend WithEvents chkAuto As System.Windows.Forms.CheckBox
    Friend WithEvents chkBT As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents cmdMap As System.Windows.Forms.Button
    Public WithEvents cmdHex As System.Windows.Forms.Button
    Public WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtMap As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtHex As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkR1D As System.Windows.Forms.CheckBox
#End Region
End Class
