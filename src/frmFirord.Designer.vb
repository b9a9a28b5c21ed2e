<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFirord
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
    Public WithEvents opt12_1 As System.Windows.Forms.RadioButton
    Public WithEvents opt12_0 As System.Windows.Forms.RadioButton
    Public WithEvents Frame12 As System.Windows.Forms.GroupBox
    Public WithEvents opt11_1 As System.Windows.Forms.RadioButton
    Public WithEvents opt11_0 As System.Windows.Forms.RadioButton
    Public WithEvents Frame11 As System.Windows.Forms.GroupBox
    Public WithEvents opt10_1 As System.Windows.Forms.RadioButton
    Public WithEvents opt10_0 As System.Windows.Forms.RadioButton
    Public WithEvents Frame10 As System.Windows.Forms.GroupBox
    Public WithEvents opt9_1 As System.Windows.Forms.RadioButton
    Public WithEvents opt9_0 As System.Windows.Forms.RadioButton
    Public WithEvents Frame9 As System.Windows.Forms.GroupBox
    Public WithEvents opt8_0 As System.Windows.Forms.RadioButton
    Public WithEvents opt8_1 As System.Windows.Forms.RadioButton
    Public WithEvents Frame8 As System.Windows.Forms.GroupBox
    Public WithEvents opt7_0 As System.Windows.Forms.RadioButton
    Public WithEvents opt7_1 As System.Windows.Forms.RadioButton
    Public WithEvents Frame7 As System.Windows.Forms.GroupBox
    Public WithEvents opt5_0 As System.Windows.Forms.RadioButton
    Public WithEvents opt5_1 As System.Windows.Forms.RadioButton
    Public WithEvents Frame6 As System.Windows.Forms.GroupBox
    Public WithEvents opt6_1 As System.Windows.Forms.RadioButton
    Public WithEvents opt6_0 As System.Windows.Forms.RadioButton
    Public WithEvents Frame5 As System.Windows.Forms.GroupBox
    Public WithEvents opt4_1 As System.Windows.Forms.RadioButton
    Public WithEvents opt4_0 As System.Windows.Forms.RadioButton
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents opt3_1 As System.Windows.Forms.RadioButton
    Public WithEvents opt3_0 As System.Windows.Forms.RadioButton
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents opt2_0 As System.Windows.Forms.RadioButton
    Public WithEvents opt2_1 As System.Windows.Forms.RadioButton
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents opt1_0 As System.Windows.Forms.RadioButton
    Public WithEvents opt1_1 As System.Windows.Forms.RadioButton
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.Frame12 = New System.Windows.Forms.GroupBox()
        Me.opt12_1 = New System.Windows.Forms.RadioButton()
        Me.opt12_0 = New System.Windows.Forms.RadioButton()
        Me.Frame11 = New System.Windows.Forms.GroupBox()
        Me.opt11_1 = New System.Windows.Forms.RadioButton()
        Me.opt11_0 = New System.Windows.Forms.RadioButton()
        Me.Frame10 = New System.Windows.Forms.GroupBox()
        Me.opt10_1 = New System.Windows.Forms.RadioButton()
        Me.opt10_0 = New System.Windows.Forms.RadioButton()
        Me.Frame9 = New System.Windows.Forms.GroupBox()
        Me.opt9_1 = New System.Windows.Forms.RadioButton()
        Me.opt9_0 = New System.Windows.Forms.RadioButton()
        Me.Frame8 = New System.Windows.Forms.GroupBox()
        Me.opt8_0 = New System.Windows.Forms.RadioButton()
        Me.opt8_1 = New System.Windows.Forms.RadioButton()
        Me.Frame7 = New System.Windows.Forms.GroupBox()
        Me.opt7_0 = New System.Windows.Forms.RadioButton()
        Me.opt7_1 = New System.Windows.Forms.RadioButton()
        Me.Frame6 = New System.Windows.Forms.GroupBox()
        Me.opt5_0 = New System.Windows.Forms.RadioButton()
        Me.opt5_1 = New System.Windows.Forms.RadioButton()
        Me.Frame5 = New System.Windows.Forms.GroupBox()
        Me.opt6_1 = New System.Windows.Forms.RadioButton()
        Me.opt6_0 = New System.Windows.Forms.RadioButton()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.opt4_1 = New System.Windows.Forms.RadioButton()
        Me.opt4_0 = New System.Windows.Forms.RadioButton()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.opt3_1 = New System.Windows.Forms.RadioButton()
        Me.opt3_0 = New System.Windows.Forms.RadioButton()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.opt2_0 = New System.Windows.Forms.RadioButton()
        Me.opt2_1 = New System.Windows.Forms.RadioButton()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.opt1_0 = New System.Windows.Forms.RadioButton()
        Me.opt1_1 = New System.Windows.Forms.RadioButton()
        Me.Frame12.SuspendLayout()
        Me.Frame11.SuspendLayout()
        Me.Frame10.SuspendLayout()
        Me.Frame9.SuspendLayout()
        Me.Frame8.SuspendLayout()
        Me.Frame7.SuspendLayout()
        Me.Frame6.SuspendLayout()
        Me.Frame5.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClose.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClose.Location = New System.Drawing.Point(237, 256)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClose.Size = New System.Drawing.Size(75, 23)
        Me.cmdClose.TabIndex = 0
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'Frame12
        '
        Me.Frame12.BackColor = System.Drawing.Color.White
        Me.Frame12.Controls.Add(Me.opt12_1)
        Me.Frame12.Controls.Add(Me.opt12_0)
        Me.Frame12.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame12.Location = New System.Drawing.Point(168, 208)
        Me.Frame12.Name = "Frame12"
        Me.Frame12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame12.Size = New System.Drawing.Size(145, 37)
        Me.Frame12.TabIndex = 32
        Me.Frame12.TabStop = False
        Me.Frame12.Text = "Injector 12"
        '
        'opt12_1
        '
        Me.opt12_1.BackColor = System.Drawing.Color.White
        Me.opt12_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.opt12_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt12_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opt12_1.Location = New System.Drawing.Point(80, 16)
        Me.opt12_1.Name = "opt12_1"
        Me.opt12_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.opt12_1.Size = New System.Drawing.Size(57, 17)
        Me.opt12_1.TabIndex = 34
        Me.opt12_1.TabStop = True
        Me.opt12_1.Text = "Right"
        Me.opt12_1.UseVisualStyleBackColor = False
        '
        'opt12_0
        '
        Me.opt12_0.BackColor = System.Drawing.Color.White
        Me.opt12_0.Checked = True
        Me.opt12_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.opt12_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt12_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opt12_0.Location = New System.Drawing.Point(24, 16)
        Me.opt12_0.Name = "opt12_0"
        Me.opt12_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.opt12_0.Size = New System.Drawing.Size(52, 17)
        Me.opt12_0.TabIndex = 33
        Me.opt12_0.TabStop = True
        Me.opt12_0.Text = "Left"
        Me.opt12_0.UseVisualStyleBackColor = False
        '
        'Frame11
        '
        Me.Frame11.BackColor = System.Drawing.Color.White
        Me.Frame11.Controls.Add(Me.opt11_1)
        Me.Frame11.Controls.Add(Me.opt11_0)
        Me.Frame11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame11.Location = New System.Drawing.Point(168, 168)
        Me.Frame11.Name = "Frame11"
        Me.Frame11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame11.Size = New System.Drawing.Size(145, 37)
        Me.Frame11.TabIndex = 29
        Me.Frame11.TabStop = False
        Me.Frame11.Text = "Injector 11"
        '
        'opt11_1
        '
        Me.opt11_1.BackColor = System.Drawing.Color.White
        Me.opt11_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.opt11_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt11_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opt11_1.Location = New System.Drawing.Point(80, 16)
        Me.opt11_1.Name = "opt11_1"
        Me.opt11_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.opt11_1.Size = New System.Drawing.Size(57, 17)
        Me.opt11_1.TabIndex = 31
        Me.opt11_1.TabStop = True
        Me.opt11_1.Text = "Right"
        Me.opt11_1.UseVisualStyleBackColor = False
        '
        'opt11_0
        '
        Me.opt11_0.BackColor = System.Drawing.Color.White
        Me.opt11_0.Checked = True
        Me.opt11_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.opt11_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt11_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opt11_0.Location = New System.Drawing.Point(24, 16)
        Me.opt11_0.Name = "opt11_0"
        Me.opt11_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.opt11_0.Size = New System.Drawing.Size(52, 17)
        Me.opt11_0.TabIndex = 30
        Me.opt11_0.TabStop = True
        Me.opt11_0.Text = "Left"
        Me.opt11_0.UseVisualStyleBackColor = False
        '
        'Frame10
        '
        Me.Frame10.BackColor = System.Drawing.Color.White
        Me.Frame10.Controls.Add(Me.opt10_1)
        Me.Frame10.Controls.Add(Me.opt10_0)
        Me.Frame10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame10.Location = New System.Drawing.Point(168, 128)
        Me.Frame10.Name = "Frame10"
        Me.Frame10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame10.Size = New System.Drawing.Size(145, 37)
        Me.Frame10.TabIndex = 26
        Me.Frame10.TabStop = False
        Me.Frame10.Text = "Injector 10"
        '
        'opt10_1
        '
        Me.opt10_1.BackColor = System.Drawing.Color.White
        Me.opt10_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.opt10_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt10_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opt10_1.Location = New System.Drawing.Point(80, 16)
        Me.opt10_1.Name = "opt10_1"
        Me.opt10_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.opt10_1.Size = New System.Drawing.Size(57, 17)
        Me.opt10_1.TabIndex = 28
        Me.opt10_1.TabStop = True
        Me.opt10_1.Text = "Right"
        Me.opt10_1.UseVisualStyleBackColor = False
        '
        'opt10_0
        '
        Me.opt10_0.BackColor = System.Drawing.Color.White
        Me.opt10_0.Checked = True
        Me.opt10_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.opt10_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt10_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opt10_0.Location = New System.Drawing.Point(24, 16)
        Me.opt10_0.Name = "opt10_0"
        Me.opt10_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.opt10_0.Size = New System.Drawing.Size(52, 17)
        Me.opt10_0.TabIndex = 27
        Me.opt10_0.TabStop = True
        Me.opt10_0.Text = "Left"
        Me.opt10_0.UseVisualStyleBackColor = False
        '
        'Frame9
        '
        Me.Frame9.BackColor = System.Drawing.Color.White
        Me.Frame9.Controls.Add(Me.opt9_1)
        Me.Frame9.Controls.Add(Me.opt9_0)
        Me.Frame9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame9.Location = New System.Drawing.Point(168, 88)
        Me.Frame9.Name = "Frame9"
        Me.Frame9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame9.Size = New System.Drawing.Size(145, 37)
        Me.Frame9.TabIndex = 23
        Me.Frame9.TabStop = False
        Me.Frame9.Text = "Injector 9"
        '
        'opt9_1
        '
        Me.opt9_1.BackColor = System.Drawing.Color.White
        Me.opt9_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.opt9_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt9_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opt9_1.Location = New System.Drawing.Point(80, 16)
        Me.opt9_1.Name = "opt9_1"
        Me.opt9_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.opt9_1.Size = New System.Drawing.Size(57, 17)
        Me.opt9_1.TabIndex = 25
        Me.opt9_1.TabStop = True
        Me.opt9_1.Text = "Right"
        Me.opt9_1.UseVisualStyleBackColor = False
        '
        'opt9_0
        '
        Me.opt9_0.BackColor = System.Drawing.Color.White
        Me.opt9_0.Checked = True
        Me.opt9_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.opt9_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt9_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opt9_0.Location = New System.Drawing.Point(24, 16)
        Me.opt9_0.Name = "opt9_0"
        Me.opt9_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.opt9_0.Size = New System.Drawing.Size(52, 17)
        Me.opt9_0.TabIndex = 24
        Me.opt9_0.TabStop = True
        Me.opt9_0.Text = "Left"
        Me.opt9_0.UseVisualStyleBackColor = False
        '
        'Frame8
        '
        Me.Frame8.BackColor = System.Drawing.Color.White
        Me.Frame8.Controls.Add(Me.opt8_0)
        Me.Frame8.Controls.Add(Me.opt8_1)
        Me.Frame8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame8.Location = New System.Drawing.Point(168, 48)
        Me.Frame8.Name = "Frame8"
        Me.Frame8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame8.Size = New System.Drawing.Size(145, 37)
        Me.Frame8.TabIndex = 20
        Me.Frame8.TabStop = False
        Me.Frame8.Text = "Injector 8"
        '
        'opt8_0
        '
        Me.opt8_0.BackColor = System.Drawing.Color.White
        Me.opt8_0.Checked = True
        Me.opt8_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.opt8_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt8_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opt8_0.Location = New System.Drawing.Point(24, 16)
        Me.opt8_0.Name = "opt8_0"
        Me.opt8_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.opt8_0.Size = New System.Drawing.Size(52, 17)
        Me.opt8_0.TabIndex = 22
        Me.opt8_0.TabStop = True
        Me.opt8_0.Text = "Left"
        Me.opt8_0.UseVisualStyleBackColor = False
        '
        'opt8_1
        '
        Me.opt8_1.BackColor = System.Drawing.Color.White
        Me.opt8_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.opt8_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt8_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opt8_1.Location = New System.Drawing.Point(80, 16)
        Me.opt8_1.Name = "opt8_1"
        Me.opt8_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.opt8_1.Size = New System.Drawing.Size(57, 17)
        Me.opt8_1.TabIndex = 21
        Me.opt8_1.TabStop = True
        Me.opt8_1.Text = "Right"
        Me.opt8_1.UseVisualStyleBackColor = False
        '
        'Frame7
        '
        Me.Frame7.BackColor = System.Drawing.Color.White
        Me.Frame7.Controls.Add(Me.opt7_0)
        Me.Frame7.Controls.Add(Me.opt7_1)
        Me.Frame7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame7.Location = New System.Drawing.Point(168, 8)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame7.Size = New System.Drawing.Size(145, 37)
        Me.Frame7.TabIndex = 17
        Me.Frame7.TabStop = False
        Me.Frame7.Text = "Injector 7"
        '
        'opt7_0
        '
        Me.opt7_0.BackColor = System.Drawing.Color.White
        Me.opt7_0.Checked = True
        Me.opt7_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.opt7_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt7_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opt7_0.Location = New System.Drawing.Point(24, 16)
        Me.opt7_0.Name = "opt7_0"
        Me.opt7_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.opt7_0.Size = New System.Drawing.Size(52, 17)
        Me.opt7_0.TabIndex = 19
        Me.opt7_0.TabStop = True
        Me.opt7_0.Text = "Left"
        Me.opt7_0.UseVisualStyleBackColor = False
        '
        'opt7_1
        '
        Me.opt7_1.BackColor = System.Drawing.Color.White
        Me.opt7_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.opt7_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt7_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opt7_1.Location = New System.Drawing.Point(80, 16)
        Me.opt7_1.Name = "opt7_1"
        Me.opt7_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.opt7_1.Size = New System.Drawing.Size(57, 17)
        Me.opt7_1.TabIndex = 18
        Me.opt7_1.TabStop = True
        Me.opt7_1.Text = "Right"
        Me.opt7_1.UseVisualStyleBackColor = False
        '
        'Frame6
        '
        Me.Frame6.BackColor = System.Drawing.Color.White
        Me.Frame6.Controls.Add(Me.opt5_0)
        Me.Frame6.Controls.Add(Me.opt5_1)
        Me.Frame6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame6.Location = New System.Drawing.Point(8, 168)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame6.Size = New System.Drawing.Size(145, 37)
        Me.Frame6.TabIndex = 14
        Me.Frame6.TabStop = False
        Me.Frame6.Text = "Injector 5"
        '
        'opt5_0
        '
        Me.opt5_0.BackColor = System.Drawing.Color.White
        Me.opt5_0.Checked = True
        Me.opt5_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.opt5_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt5_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opt5_0.Location = New System.Drawing.Point(24, 16)
        Me.opt5_0.Name = "opt5_0"
        Me.opt5_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.opt5_0.Size = New System.Drawing.Size(52, 17)
        Me.opt5_0.TabIndex = 16
        Me.opt5_0.TabStop = True
        Me.opt5_0.Text = "Left"
        Me.opt5_0.UseVisualStyleBackColor = False
        '
        'opt5_1
        '
        Me.opt5_1.BackColor = System.Drawing.Color.White
        Me.opt5_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.opt5_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt5_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opt5_1.Location = New System.Drawing.Point(80, 16)
        Me.opt5_1.Name = "opt5_1"
        Me.opt5_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.opt5_1.Size = New System.Drawing.Size(57, 17)
        Me.opt5_1.TabIndex = 15
        Me.opt5_1.TabStop = True
        Me.opt5_1.Text = "Right"
        Me.opt5_1.UseVisualStyleBackColor = False
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.Color.White
        Me.Frame5.Controls.Add(Me.opt6_1)
        Me.Frame5.Controls.Add(Me.opt6_0)
        Me.Frame5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(8, 208)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame5.Size = New System.Drawing.Size(145, 37)
        Me.Frame5.TabIndex = 11
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Injector 6"
        '
        'opt6_1
        '
        Me.opt6_1.BackColor = System.Drawing.Color.White
        Me.opt6_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.opt6_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt6_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opt6_1.Location = New System.Drawing.Point(80, 16)
        Me.opt6_1.Name = "opt6_1"
        Me.opt6_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.opt6_1.Size = New System.Drawing.Size(57, 17)
        Me.opt6_1.TabIndex = 13
        Me.opt6_1.TabStop = True
        Me.opt6_1.Text = "Right"
        Me.opt6_1.UseVisualStyleBackColor = False
        '
        'opt6_0
        '
        Me.opt6_0.BackColor = System.Drawing.Color.White
        Me.opt6_0.Checked = True
        Me.opt6_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.opt6_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt6_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opt6_0.Location = New System.Drawing.Point(24, 16)
        Me.opt6_0.Name = "opt6_0"
        Me.opt6_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.opt6_0.Size = New System.Drawing.Size(52, 17)
        Me.opt6_0.TabIndex = 12
        Me.opt6_0.TabStop = True
        Me.opt6_0.Text = "Left"
        Me.opt6_0.UseVisualStyleBackColor = False
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.Color.White
        Me.Frame4.Controls.Add(Me.opt4_1)
        Me.Frame4.Controls.Add(Me.opt4_0)
        Me.Frame4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(8, 128)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(145, 37)
        Me.Frame4.TabIndex = 8
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Injector 4"
        '
        'opt4_1
        '
        Me.opt4_1.BackColor = System.Drawing.Color.White
        Me.opt4_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.opt4_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt4_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opt4_1.Location = New System.Drawing.Point(80, 16)
        Me.opt4_1.Name = "opt4_1"
        Me.opt4_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.opt4_1.Size = New System.Drawing.Size(57, 17)
        Me.opt4_1.TabIndex = 10
        Me.opt4_1.TabStop = True
        Me.opt4_1.Text = "Right"
        Me.opt4_1.UseVisualStyleBackColor = False
        '
        'opt4_0
        '
        Me.opt4_0.BackColor = System.Drawing.Color.White
        Me.opt4_0.Checked = True
        Me.opt4_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.opt4_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt4_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opt4_0.Location = New System.Drawing.Point(24, 16)
        Me.opt4_0.Name = "opt4_0"
        Me.opt4_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.opt4_0.Size = New System.Drawing.Size(52, 17)
        Me.opt4_0.TabIndex = 9
        Me.opt4_0.TabStop = True
        Me.opt4_0.Text = "Left"
        Me.opt4_0.UseVisualStyleBackColor = False
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.Color.White
        Me.Frame3.Controls.Add(Me.opt3_1)
        Me.Frame3.Controls.Add(Me.opt3_0)
        Me.Frame3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(8, 88)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(145, 37)
        Me.Frame3.TabIndex = 5
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Injector 3"
        '
        'opt3_1
        '
        Me.opt3_1.BackColor = System.Drawing.Color.White
        Me.opt3_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.opt3_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt3_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opt3_1.Location = New System.Drawing.Point(80, 16)
        Me.opt3_1.Name = "opt3_1"
        Me.opt3_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.opt3_1.Size = New System.Drawing.Size(57, 17)
        Me.opt3_1.TabIndex = 7
        Me.opt3_1.TabStop = True
        Me.opt3_1.Text = "Right"
        Me.opt3_1.UseVisualStyleBackColor = False
        '
        'opt3_0
        '
        Me.opt3_0.BackColor = System.Drawing.Color.White
        Me.opt3_0.Checked = True
        Me.opt3_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.opt3_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt3_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opt3_0.Location = New System.Drawing.Point(24, 16)
        Me.opt3_0.Name = "opt3_0"
        Me.opt3_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.opt3_0.Size = New System.Drawing.Size(52, 17)
        Me.opt3_0.TabIndex = 6
        Me.opt3_0.TabStop = True
        Me.opt3_0.Text = "Left"
        Me.opt3_0.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.Color.White
        Me.Frame2.Controls.Add(Me.opt2_0)
        Me.Frame2.Controls.Add(Me.opt2_1)
        Me.Frame2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(8, 48)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(145, 37)
        Me.Frame2.TabIndex = 2
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Injector 2"
        '
        'opt2_0
        '
        Me.opt2_0.BackColor = System.Drawing.Color.White
        Me.opt2_0.Checked = True
        Me.opt2_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.opt2_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt2_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opt2_0.Location = New System.Drawing.Point(24, 16)
        Me.opt2_0.Name = "opt2_0"
        Me.opt2_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.opt2_0.Size = New System.Drawing.Size(52, 17)
        Me.opt2_0.TabIndex = 4
        Me.opt2_0.TabStop = True
        Me.opt2_0.Text = "Left"
        Me.opt2_0.UseVisualStyleBackColor = False
        '
        'opt2_1
        '
        Me.opt2_1.BackColor = System.Drawing.Color.White
        Me.opt2_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.opt2_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt2_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opt2_1.Location = New System.Drawing.Point(80, 16)
        Me.opt2_1.Name = "opt2_1"
        Me.opt2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.opt2_1.Size = New System.Drawing.Size(57, 17)
        Me.opt2_1.TabIndex = 3
        Me.opt2_1.TabStop = True
        Me.opt2_1.Text = "Right"
        Me.opt2_1.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.Color.White
        Me.Frame1.Controls.Add(Me.opt1_0)
        Me.Frame1.Controls.Add(Me.opt1_1)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 8)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(145, 37)
        Me.Frame1.TabIndex = 1
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Injector 1"
        '
        'opt1_0
        '
        Me.opt1_0.BackColor = System.Drawing.Color.White
        Me.opt1_0.Checked = True
        Me.opt1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.opt1_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opt1_0.Location = New System.Drawing.Point(24, 14)
        Me.opt1_0.Name = "opt1_0"
        Me.opt1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.opt1_0.Size = New System.Drawing.Size(52, 17)
        Me.opt1_0.TabIndex = 36
        Me.opt1_0.TabStop = True
        Me.opt1_0.Text = "Left"
        Me.opt1_0.UseVisualStyleBackColor = False
        '
        'opt1_1
        '
        Me.opt1_1.BackColor = System.Drawing.Color.White
        Me.opt1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.opt1_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opt1_1.Location = New System.Drawing.Point(80, 16)
        Me.opt1_1.Name = "opt1_1"
        Me.opt1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.opt1_1.Size = New System.Drawing.Size(57, 17)
        Me.opt1_1.TabIndex = 35
        Me.opt1_1.TabStop = True
        Me.opt1_1.Text = "Right"
        Me.opt1_1.UseVisualStyleBackColor = False
        '
        'frmFirord
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(324, 291)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.Frame12)
        Me.Controls.Add(Me.Frame11)
        Me.Controls.Add(Me.Frame10)
        Me.Controls.Add(Me.Frame9)
        Me.Controls.Add(Me.Frame8)
        Me.Controls.Add(Me.Frame7)
        Me.Controls.Add(Me.Frame6)
        Me.Controls.Add(Me.Frame5)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(196, 100)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFirord"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Frame12.ResumeLayout(False)
        Me.Frame11.ResumeLayout(False)
        Me.Frame10.ResumeLayout(False)
        Me.Frame9.ResumeLayout(False)
        Me.Frame8.ResumeLayout(False)
        Me.Frame7.ResumeLayout(False)
        Me.Frame6.ResumeLayout(False)
        Me.Frame5.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
