<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptions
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
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.RB6 = New System.Windows.Forms.RadioButton
        Me.RB5 = New System.Windows.Forms.RadioButton
        Me.RB4 = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtInjectors = New System.Windows.Forms.TextBox
        Me.RB3 = New System.Windows.Forms.RadioButton
        Me.RB2 = New System.Windows.Forms.RadioButton
        Me.RB1 = New System.Windows.Forms.RadioButton
        Me.fraGrid = New System.Windows.Forms.GroupBox
        Me.chkDots = New System.Windows.Forms.CheckBox
        Me.chkSolid = New System.Windows.Forms.CheckBox
        Me.chkStatus = New System.Windows.Forms.CheckBox
        Me.chkColor = New System.Windows.Forms.CheckBox
        Me.chkAxis = New System.Windows.Forms.CheckBox
        Me.chkHorizontal = New System.Windows.Forms.CheckBox
        Me.chkVertical = New System.Windows.Forms.CheckBox
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.chkCAN = New System.Windows.Forms.CheckBox
        Me.chkAuto = New System.Windows.Forms.CheckBox
        Me.chkDiag = New System.Windows.Forms.CheckBox
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.chkBT = New System.Windows.Forms.CheckBox
        Me.chkSync = New System.Windows.Forms.CheckBox
        Me.tabsOptions = New System.Windows.Forms.TabControl
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Frame3 = New System.Windows.Forms.GroupBox
        Me.lblCount = New System.Windows.Forms.Label
        Me.cboCount = New System.Windows.Forms.ComboBox
        Me.chkRight = New System.Windows.Forms.CheckBox
        Me.chkUp = New System.Windows.Forms.CheckBox
        Me.TabPage2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.fraGrid.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.tabsOptions.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(387, 336)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 4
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
        Me.cmdOK.Location = New System.Drawing.Point(306, 336)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 3
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Controls.Add(Me.fraGrid)
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(446, 291)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Display"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RB6)
        Me.GroupBox2.Controls.Add(Me.RB5)
        Me.GroupBox2.Controls.Add(Me.RB4)
        Me.GroupBox2.Location = New System.Drawing.Point(228, 165)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(190, 110)
        Me.GroupBox2.TabIndex = 17
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Hover Display"
        '
        'RB6
        '
        Me.RB6.AutoSize = True
        Me.RB6.Location = New System.Drawing.Point(11, 72)
        Me.RB6.Name = "RB6"
        Me.RB6.Size = New System.Drawing.Size(148, 18)
        Me.RB6.TabIndex = 2
        Me.RB6.TabStop = True
        Me.RB6.Text = "Fuel in Gallons per Minute"
        Me.RB6.UseVisualStyleBackColor = True
        '
        'RB5
        '
        Me.RB5.AutoSize = True
        Me.RB5.Location = New System.Drawing.Point(11, 48)
        Me.RB5.Name = "RB5"
        Me.RB5.Size = New System.Drawing.Size(140, 18)
        Me.RB5.TabIndex = 1
        Me.RB5.TabStop = True
        Me.RB5.Text = "Fuel in Pounds per Hour"
        Me.RB5.UseVisualStyleBackColor = True
        '
        'RB4
        '
        Me.RB4.AutoSize = True
        Me.RB4.Location = New System.Drawing.Point(11, 24)
        Me.RB4.Name = "RB4"
        Me.RB4.Size = New System.Drawing.Size(117, 18)
        Me.RB4.TabIndex = 0
        Me.RB4.TabStop = True
        Me.RB4.Text = "Fuel in milliseconds"
        Me.RB4.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtInjectors)
        Me.GroupBox1.Controls.Add(Me.RB3)
        Me.GroupBox1.Controls.Add(Me.RB2)
        Me.GroupBox1.Controls.Add(Me.RB1)
        Me.GroupBox1.Location = New System.Drawing.Point(228, 14)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(190, 135)
        Me.GroupBox1.TabIndex = 16
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Fuel Display"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 102)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 14)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "# Injectors"
        '
        'txtInjectors
        '
        Me.txtInjectors.Location = New System.Drawing.Point(89, 100)
        Me.txtInjectors.Name = "txtInjectors"
        Me.txtInjectors.Size = New System.Drawing.Size(52, 20)
        Me.txtInjectors.TabIndex = 3
        '
        'RB3
        '
        Me.RB3.AutoSize = True
        Me.RB3.Location = New System.Drawing.Point(11, 72)
        Me.RB3.Name = "RB3"
        Me.RB3.Size = New System.Drawing.Size(148, 18)
        Me.RB3.TabIndex = 2
        Me.RB3.TabStop = True
        Me.RB3.Text = "Fuel in Gallons per Minute"
        Me.RB3.UseVisualStyleBackColor = True
        '
        'RB2
        '
        Me.RB2.AutoSize = True
        Me.RB2.Location = New System.Drawing.Point(11, 48)
        Me.RB2.Name = "RB2"
        Me.RB2.Size = New System.Drawing.Size(140, 18)
        Me.RB2.TabIndex = 1
        Me.RB2.TabStop = True
        Me.RB2.Text = "Fuel in Pounds per Hour"
        Me.RB2.UseVisualStyleBackColor = True
        '
        'RB1
        '
        Me.RB1.AutoSize = True
        Me.RB1.Location = New System.Drawing.Point(11, 24)
        Me.RB1.Name = "RB1"
        Me.RB1.Size = New System.Drawing.Size(117, 18)
        Me.RB1.TabIndex = 0
        Me.RB1.TabStop = True
        Me.RB1.Text = "Fuel in milliseconds"
        Me.RB1.UseVisualStyleBackColor = True
        '
        'fraGrid
        '
        Me.fraGrid.BackColor = System.Drawing.Color.Transparent
        Me.fraGrid.Controls.Add(Me.chkDots)
        Me.fraGrid.Controls.Add(Me.chkSolid)
        Me.fraGrid.Controls.Add(Me.chkStatus)
        Me.fraGrid.Controls.Add(Me.chkColor)
        Me.fraGrid.Controls.Add(Me.chkAxis)
        Me.fraGrid.Controls.Add(Me.chkHorizontal)
        Me.fraGrid.Controls.Add(Me.chkVertical)
        Me.fraGrid.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraGrid.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.fraGrid.Location = New System.Drawing.Point(15, 14)
        Me.fraGrid.Name = "fraGrid"
        Me.fraGrid.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraGrid.Size = New System.Drawing.Size(190, 261)
        Me.fraGrid.TabIndex = 14
        Me.fraGrid.TabStop = False
        Me.fraGrid.Text = "Display"
        '
        'chkDots
        '
        Me.chkDots.BackColor = System.Drawing.Color.Transparent
        Me.chkDots.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkDots.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDots.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDots.Location = New System.Drawing.Point(8, 141)
        Me.chkDots.Name = "chkDots"
        Me.chkDots.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkDots.Size = New System.Drawing.Size(161, 17)
        Me.chkDots.TabIndex = 42
        Me.chkDots.Text = "&Dots on 2D Graph"
        Me.chkDots.UseVisualStyleBackColor = False
        '
        'chkSolid
        '
        Me.chkSolid.BackColor = System.Drawing.Color.Transparent
        Me.chkSolid.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSolid.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSolid.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSolid.Location = New System.Drawing.Point(8, 118)
        Me.chkSolid.Name = "chkSolid"
        Me.chkSolid.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkSolid.Size = New System.Drawing.Size(149, 17)
        Me.chkSolid.TabIndex = 41
        Me.chkSolid.Text = "Solid Model Graph"
        Me.chkSolid.UseVisualStyleBackColor = False
        '
        'chkStatus
        '
        Me.chkStatus.BackColor = System.Drawing.Color.Transparent
        Me.chkStatus.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkStatus.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkStatus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkStatus.Location = New System.Drawing.Point(6, 178)
        Me.chkStatus.Name = "chkStatus"
        Me.chkStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkStatus.Size = New System.Drawing.Size(121, 17)
        Me.chkStatus.TabIndex = 40
        Me.chkStatus.Text = "&Hide Status Bar"
        Me.chkStatus.UseVisualStyleBackColor = False
        '
        'chkColor
        '
        Me.chkColor.BackColor = System.Drawing.Color.Transparent
        Me.chkColor.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkColor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkColor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkColor.Location = New System.Drawing.Point(8, 95)
        Me.chkColor.Name = "chkColor"
        Me.chkColor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkColor.Size = New System.Drawing.Size(131, 17)
        Me.chkColor.TabIndex = 39
        Me.chkColor.Text = "Rainbow 3D Graph"
        Me.chkColor.UseVisualStyleBackColor = False
        '
        'chkAxis
        '
        Me.chkAxis.BackColor = System.Drawing.Color.Transparent
        Me.chkAxis.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkAxis.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAxis.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAxis.Location = New System.Drawing.Point(8, 72)
        Me.chkAxis.Name = "chkAxis"
        Me.chkAxis.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkAxis.Size = New System.Drawing.Size(129, 17)
        Me.chkAxis.TabIndex = 35
        Me.chkAxis.Text = "&Show Axis Labels"
        Me.chkAxis.UseVisualStyleBackColor = False
        '
        'chkHorizontal
        '
        Me.chkHorizontal.BackColor = System.Drawing.Color.Transparent
        Me.chkHorizontal.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkHorizontal.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHorizontal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkHorizontal.Location = New System.Drawing.Point(8, 48)
        Me.chkHorizontal.Name = "chkHorizontal"
        Me.chkHorizontal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkHorizontal.Size = New System.Drawing.Size(129, 17)
        Me.chkHorizontal.TabIndex = 2
        Me.chkHorizontal.Text = "&Horizontal Grid On"
        Me.chkHorizontal.UseVisualStyleBackColor = False
        '
        'chkVertical
        '
        Me.chkVertical.BackColor = System.Drawing.Color.Transparent
        Me.chkVertical.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkVertical.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVertical.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkVertical.Location = New System.Drawing.Point(8, 24)
        Me.chkVertical.Name = "chkVertical"
        Me.chkVertical.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkVertical.Size = New System.Drawing.Size(129, 17)
        Me.chkVertical.TabIndex = 1
        Me.chkVertical.Text = "&Vertical Grid On"
        Me.chkVertical.UseVisualStyleBackColor = False
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Frame2)
        Me.TabPage1.Controls.Add(Me.Frame1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(446, 291)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Misc"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.Color.Transparent
        Me.Frame2.Controls.Add(Me.chkCAN)
        Me.Frame2.Controls.Add(Me.chkAuto)
        Me.Frame2.Controls.Add(Me.chkDiag)
        Me.Frame2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Frame2.Location = New System.Drawing.Point(15, 108)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(414, 150)
        Me.Frame2.TabIndex = 14
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Comms"
        '
        'chkCAN
        '
        Me.chkCAN.BackColor = System.Drawing.Color.Transparent
        Me.chkCAN.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkCAN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCAN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCAN.Location = New System.Drawing.Point(8, 70)
        Me.chkCAN.Name = "chkCAN"
        Me.chkCAN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkCAN.Size = New System.Drawing.Size(351, 17)
        Me.chkCAN.TabIndex = 14
        Me.chkCAN.Text = "Display CAN bus channels"
        Me.chkCAN.UseVisualStyleBackColor = False
        '
        'chkAuto
        '
        Me.chkAuto.BackColor = System.Drawing.Color.Transparent
        Me.chkAuto.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkAuto.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAuto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAuto.Location = New System.Drawing.Point(8, 47)
        Me.chkAuto.Name = "chkAuto"
        Me.chkAuto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkAuto.Size = New System.Drawing.Size(351, 17)
        Me.chkAuto.TabIndex = 13
        Me.chkAuto.Text = "Automatically create data download folders." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.chkAuto.UseVisualStyleBackColor = False
        '
        'chkDiag
        '
        Me.chkDiag.BackColor = System.Drawing.Color.Transparent
        Me.chkDiag.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkDiag.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDiag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDiag.Location = New System.Drawing.Point(8, 24)
        Me.chkDiag.Name = "chkDiag"
        Me.chkDiag.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkDiag.Size = New System.Drawing.Size(273, 17)
        Me.chkDiag.TabIndex = 12
        Me.chkDiag.Text = "Always warn on diagnostics errors."
        Me.chkDiag.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.Color.Transparent
        Me.Frame1.Controls.Add(Me.chkBT)
        Me.Frame1.Controls.Add(Me.chkSync)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Frame1.Location = New System.Drawing.Point(15, 16)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(414, 86)
        Me.Frame1.TabIndex = 10
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Connect"
        '
        'chkBT
        '
        Me.chkBT.BackColor = System.Drawing.Color.Transparent
        Me.chkBT.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkBT.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBT.Location = New System.Drawing.Point(8, 47)
        Me.chkBT.Name = "chkBT"
        Me.chkBT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkBT.Size = New System.Drawing.Size(265, 17)
        Me.chkBT.TabIndex = 11
        Me.chkBT.Text = "Auto connect to paired ECU Bluetooth devices."
        Me.chkBT.UseVisualStyleBackColor = False
        '
        'chkSync
        '
        Me.chkSync.BackColor = System.Drawing.Color.Transparent
        Me.chkSync.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSync.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSync.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSync.Location = New System.Drawing.Point(8, 24)
        Me.chkSync.Name = "chkSync"
        Me.chkSync.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkSync.Size = New System.Drawing.Size(265, 17)
        Me.chkSync.TabIndex = 10
        Me.chkSync.Text = "Always synchronize maps on ECU connection."
        Me.chkSync.UseVisualStyleBackColor = False
        '
        'tabsOptions
        '
        Me.tabsOptions.Controls.Add(Me.TabPage1)
        Me.tabsOptions.Controls.Add(Me.TabPage2)
        Me.tabsOptions.Controls.Add(Me.TabPage3)
        Me.tabsOptions.Location = New System.Drawing.Point(12, 12)
        Me.tabsOptions.Name = "tabsOptions"
        Me.tabsOptions.SelectedIndex = 0
        Me.tabsOptions.Size = New System.Drawing.Size(454, 318)
        Me.tabsOptions.TabIndex = 20
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Frame3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 23)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(446, 291)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Mapping"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.Color.Transparent
        Me.Frame3.Controls.Add(Me.lblCount)
        Me.Frame3.Controls.Add(Me.cboCount)
        Me.Frame3.Controls.Add(Me.chkRight)
        Me.Frame3.Controls.Add(Me.chkUp)
        Me.Frame3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Frame3.Location = New System.Drawing.Point(17, 22)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(410, 89)
        Me.Frame3.TabIndex = 39
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Copy (F11)"
        '
        'lblCount
        '
        Me.lblCount.AutoSize = True
        Me.lblCount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCount.Location = New System.Drawing.Point(142, 28)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(63, 14)
        Me.lblCount.TabIndex = 40
        Me.lblCount.Text = "Copy Count"
        '
        'cboCount
        '
        Me.cboCount.BackColor = System.Drawing.SystemColors.Window
        Me.cboCount.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboCount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCount.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCount.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboCount.Location = New System.Drawing.Point(224, 24)
        Me.cboCount.Name = "cboCount"
        Me.cboCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboCount.Size = New System.Drawing.Size(57, 22)
        Me.cboCount.TabIndex = 17
        '
        'chkRight
        '
        Me.chkRight.BackColor = System.Drawing.Color.Transparent
        Me.chkRight.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkRight.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRight.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRight.Location = New System.Drawing.Point(8, 24)
        Me.chkRight.Name = "chkRight"
        Me.chkRight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkRight.Size = New System.Drawing.Size(137, 25)
        Me.chkRight.TabIndex = 16
        Me.chkRight.Text = "Copy Cell Right"
        Me.chkRight.UseVisualStyleBackColor = False
        '
        'chkUp
        '
        Me.chkUp.BackColor = System.Drawing.Color.Transparent
        Me.chkUp.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkUp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkUp.Location = New System.Drawing.Point(8, 48)
        Me.chkUp.Name = "chkUp"
        Me.chkUp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkUp.Size = New System.Drawing.Size(137, 25)
        Me.chkUp.TabIndex = 15
        Me.chkUp.Text = "Copy Cell Up"
        Me.chkUp.UseVisualStyleBackColor = False
        '
        'frmOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(478, 378)
        Me.Controls.Add(Me.tabsOptions)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(171, 100)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOptions"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Options"
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.fraGrid.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.tabsOptions.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
	Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
	Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents chkDiag As System.Windows.Forms.CheckBox
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents chkSync As System.Windows.Forms.CheckBox
    Friend WithEvents tabsOptions As System.Windows.Forms.TabControl
    Public WithEvents fraGrid As System.Windows.Forms.GroupBox
	Public WithEvents chkColor As System.Windows.Forms.CheckBox
	Public WithEvents chkAxis As System.Windows.Forms.CheckBox
	Public WithEvents chkHorizontal As System.Windows.Forms.CheckBox
	Public WithEvents chkVertical As System.Windows.Forms.CheckBox
    Public WithEvents chkBT As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Public WithEvents cboCount As System.Windows.Forms.ComboBox
    Public WithEvents chkRight As System.Windows.Forms.CheckBox
    Public WithEvents chkUp As System.Windows.Forms.CheckBox
    Public WithEvents chkAuto As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RB3 As System.Windows.Forms.RadioButton
    Friend WithEvents RB2 As System.Windows.Forms.RadioButton
    Friend WithEvents RB1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtInjectors As System.Windows.Forms.TextBox
    Public WithEvents chkStatus As System.Windows.Forms.CheckBox
    Public WithEvents chkCAN As System.Windows.Forms.CheckBox
    Public WithEvents chkSolid As System.Windows.Forms.CheckBox
    Public WithEvents chkDots As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RB6 As System.Windows.Forms.RadioButton
    Friend WithEvents RB5 As System.Windows.Forms.RadioButton
    Friend WithEvents RB4 As System.Windows.Forms.RadioButton
#End Region
End Class
