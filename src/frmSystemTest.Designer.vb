<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSystemTest
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CB5 = New System.Windows.Forms.CheckBox()
        Me.LO1 = New System.Windows.Forms.CheckBox()
        Me.CB4 = New System.Windows.Forms.CheckBox()
        Me.CB3 = New System.Windows.Forms.CheckBox()
        Me.CB2 = New System.Windows.Forms.CheckBox()
        Me.CB1 = New System.Windows.Forms.CheckBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CO2 = New System.Windows.Forms.CheckBox()
        Me.CO1 = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.NO6 = New System.Windows.Forms.CheckBox()
        Me.NO5 = New System.Windows.Forms.CheckBox()
        Me.NO4 = New System.Windows.Forms.CheckBox()
        Me.NO3 = New System.Windows.Forms.CheckBox()
        Me.WO1 = New System.Windows.Forms.CheckBox()
        Me.NO2 = New System.Windows.Forms.CheckBox()
        Me.NO1 = New System.Windows.Forms.CheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.PO2 = New System.Windows.Forms.CheckBox()
        Me.PO1 = New System.Windows.Forms.CheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.IO8 = New System.Windows.Forms.CheckBox()
        Me.IO7 = New System.Windows.Forms.CheckBox()
        Me.IO6 = New System.Windows.Forms.CheckBox()
        Me.IO5 = New System.Windows.Forms.CheckBox()
        Me.IO4 = New System.Windows.Forms.CheckBox()
        Me.IO3 = New System.Windows.Forms.CheckBox()
        Me.IO2 = New System.Windows.Forms.CheckBox()
        Me.IO1 = New System.Windows.Forms.CheckBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.SO6 = New System.Windows.Forms.CheckBox()
        Me.SO5 = New System.Windows.Forms.CheckBox()
        Me.SO4 = New System.Windows.Forms.CheckBox()
        Me.SO3 = New System.Windows.Forms.CheckBox()
        Me.SO2 = New System.Windows.Forms.CheckBox()
        Me.SO1 = New System.Windows.Forms.CheckBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.GO9 = New System.Windows.Forms.CheckBox()
        Me.G08 = New System.Windows.Forms.CheckBox()
        Me.G07 = New System.Windows.Forms.CheckBox()
        Me.G06 = New System.Windows.Forms.CheckBox()
        Me.G05 = New System.Windows.Forms.CheckBox()
        Me.G04 = New System.Windows.Forms.CheckBox()
        Me.G03 = New System.Windows.Forms.CheckBox()
        Me.G02 = New System.Windows.Forms.CheckBox()
        Me.G01 = New System.Windows.Forms.CheckBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.chkOut4 = New System.Windows.Forms.CheckBox()
        Me.chkOut3 = New System.Windows.Forms.CheckBox()
        Me.chkOut2 = New System.Windows.Forms.CheckBox()
        Me.chkOut1 = New System.Windows.Forms.CheckBox()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.IO16 = New System.Windows.Forms.CheckBox()
        Me.IO15 = New System.Windows.Forms.CheckBox()
        Me.IO14 = New System.Windows.Forms.CheckBox()
        Me.IO13 = New System.Windows.Forms.CheckBox()
        Me.IO12 = New System.Windows.Forms.CheckBox()
        Me.IO11 = New System.Windows.Forms.CheckBox()
        Me.IO10 = New System.Windows.Forms.CheckBox()
        Me.IO9 = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(314, 340)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 7
        Me.cmdCancel.Text = "Close"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CB5)
        Me.GroupBox1.Controls.Add(Me.LO1)
        Me.GroupBox1.Controls.Add(Me.CB4)
        Me.GroupBox1.Controls.Add(Me.CB3)
        Me.GroupBox1.Controls.Add(Me.CB2)
        Me.GroupBox1.Controls.Add(Me.CB1)
        Me.GroupBox1.Location = New System.Drawing.Point(20, 15)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(145, 202)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Shift Controls"
        '
        'CB5
        '
        Me.CB5.AutoSize = True
        Me.CB5.Enabled = False
        Me.CB5.Location = New System.Drawing.Point(17, 121)
        Me.CB5.Name = "CB5"
        Me.CB5.Size = New System.Drawing.Size(91, 17)
        Me.CB5.TabIndex = 14
        Me.CB5.Tag = "4"
        Me.CB5.Text = "Shift Output 5"
        Me.CB5.UseVisualStyleBackColor = True
        '
        'LO1
        '
        Me.LO1.AutoSize = True
        Me.LO1.Location = New System.Drawing.Point(17, 154)
        Me.LO1.Name = "LO1"
        Me.LO1.Size = New System.Drawing.Size(83, 17)
        Me.LO1.TabIndex = 14
        Me.LO1.Tag = "0"
        Me.LO1.Text = "Trans brake"
        Me.LO1.UseVisualStyleBackColor = True
        '
        'CB4
        '
        Me.CB4.AutoSize = True
        Me.CB4.Location = New System.Drawing.Point(17, 98)
        Me.CB4.Name = "CB4"
        Me.CB4.Size = New System.Drawing.Size(91, 17)
        Me.CB4.TabIndex = 13
        Me.CB4.Tag = "3"
        Me.CB4.Text = "Shift Output 4"
        Me.CB4.UseVisualStyleBackColor = True
        '
        'CB3
        '
        Me.CB3.AutoSize = True
        Me.CB3.Location = New System.Drawing.Point(17, 75)
        Me.CB3.Name = "CB3"
        Me.CB3.Size = New System.Drawing.Size(91, 17)
        Me.CB3.TabIndex = 12
        Me.CB3.Tag = "2"
        Me.CB3.Text = "Shift Output 3"
        Me.CB3.UseVisualStyleBackColor = True
        '
        'CB2
        '
        Me.CB2.AutoSize = True
        Me.CB2.Location = New System.Drawing.Point(17, 52)
        Me.CB2.Name = "CB2"
        Me.CB2.Size = New System.Drawing.Size(91, 17)
        Me.CB2.TabIndex = 11
        Me.CB2.Tag = "1"
        Me.CB2.Text = "Shift Output 2"
        Me.CB2.UseVisualStyleBackColor = True
        '
        'CB1
        '
        Me.CB1.AutoSize = True
        Me.CB1.Location = New System.Drawing.Point(17, 29)
        Me.CB1.Name = "CB1"
        Me.CB1.Size = New System.Drawing.Size(91, 17)
        Me.CB1.TabIndex = 10
        Me.CB1.Tag = "0"
        Me.CB1.Text = "Shift Output 1"
        Me.CB1.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 200
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CO2)
        Me.GroupBox2.Controls.Add(Me.CO1)
        Me.GroupBox2.Location = New System.Drawing.Point(186, 15)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(145, 92)
        Me.GroupBox2.TabIndex = 10
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Converter"
        '
        'CO2
        '
        Me.CO2.AutoSize = True
        Me.CO2.Location = New System.Drawing.Point(17, 52)
        Me.CO2.Name = "CO2"
        Me.CO2.Size = New System.Drawing.Size(81, 17)
        Me.CO2.TabIndex = 12
        Me.CO2.Tag = "0"
        Me.CO2.Text = "Converter 2"
        Me.CO2.UseVisualStyleBackColor = True
        '
        'CO1
        '
        Me.CO1.AutoSize = True
        Me.CO1.Location = New System.Drawing.Point(17, 29)
        Me.CO1.Name = "CO1"
        Me.CO1.Size = New System.Drawing.Size(81, 17)
        Me.CO1.TabIndex = 11
        Me.CO1.Tag = "0"
        Me.CO1.Text = "Converter 1"
        Me.CO1.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.NO6)
        Me.GroupBox3.Controls.Add(Me.NO5)
        Me.GroupBox3.Controls.Add(Me.NO4)
        Me.GroupBox3.Controls.Add(Me.NO3)
        Me.GroupBox3.Controls.Add(Me.WO1)
        Me.GroupBox3.Controls.Add(Me.NO2)
        Me.GroupBox3.Controls.Add(Me.NO1)
        Me.GroupBox3.Location = New System.Drawing.Point(20, 15)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(145, 207)
        Me.GroupBox3.TabIndex = 11
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Nitrous"
        '
        'NO6
        '
        Me.NO6.AutoSize = True
        Me.NO6.Location = New System.Drawing.Point(17, 144)
        Me.NO6.Name = "NO6"
        Me.NO6.Size = New System.Drawing.Size(63, 17)
        Me.NO6.TabIndex = 15
        Me.NO6.Tag = "4"
        Me.NO6.Text = "Stage 6"
        Me.NO6.UseVisualStyleBackColor = True
        '
        'NO5
        '
        Me.NO5.AutoSize = True
        Me.NO5.Location = New System.Drawing.Point(17, 121)
        Me.NO5.Name = "NO5"
        Me.NO5.Size = New System.Drawing.Size(63, 17)
        Me.NO5.TabIndex = 14
        Me.NO5.Tag = "4"
        Me.NO5.Text = "Stage 5"
        Me.NO5.UseVisualStyleBackColor = True
        '
        'NO4
        '
        Me.NO4.AutoSize = True
        Me.NO4.Location = New System.Drawing.Point(17, 98)
        Me.NO4.Name = "NO4"
        Me.NO4.Size = New System.Drawing.Size(63, 17)
        Me.NO4.TabIndex = 13
        Me.NO4.Tag = "3"
        Me.NO4.Text = "Stage 4"
        Me.NO4.UseVisualStyleBackColor = True
        '
        'NO3
        '
        Me.NO3.AutoSize = True
        Me.NO3.Location = New System.Drawing.Point(17, 75)
        Me.NO3.Name = "NO3"
        Me.NO3.Size = New System.Drawing.Size(63, 17)
        Me.NO3.TabIndex = 12
        Me.NO3.Tag = "2"
        Me.NO3.Text = "Stage 3"
        Me.NO3.UseVisualStyleBackColor = True
        '
        'WO1
        '
        Me.WO1.AutoSize = True
        Me.WO1.Location = New System.Drawing.Point(17, 173)
        Me.WO1.Name = "WO1"
        Me.WO1.Size = New System.Drawing.Size(98, 17)
        Me.WO1.TabIndex = 11
        Me.WO1.Tag = "0"
        Me.WO1.Text = "Water Injection"
        Me.WO1.UseVisualStyleBackColor = True
        '
        'NO2
        '
        Me.NO2.AutoSize = True
        Me.NO2.Location = New System.Drawing.Point(17, 52)
        Me.NO2.Name = "NO2"
        Me.NO2.Size = New System.Drawing.Size(63, 17)
        Me.NO2.TabIndex = 11
        Me.NO2.Tag = "1"
        Me.NO2.Text = "Stage 2"
        Me.NO2.UseVisualStyleBackColor = True
        '
        'NO1
        '
        Me.NO1.AutoSize = True
        Me.NO1.Location = New System.Drawing.Point(17, 29)
        Me.NO1.Name = "NO1"
        Me.NO1.Size = New System.Drawing.Size(63, 17)
        Me.NO1.TabIndex = 10
        Me.NO1.Tag = "0"
        Me.NO1.Text = "Stage 1"
        Me.NO1.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.PO2)
        Me.GroupBox4.Controls.Add(Me.PO1)
        Me.GroupBox4.Location = New System.Drawing.Point(186, 15)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(145, 92)
        Me.GroupBox4.TabIndex = 12
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Auto Purge"
        '
        'PO2
        '
        Me.PO2.AutoSize = True
        Me.PO2.Location = New System.Drawing.Point(17, 52)
        Me.PO2.Name = "PO2"
        Me.PO2.Size = New System.Drawing.Size(93, 17)
        Me.PO2.TabIndex = 12
        Me.PO2.Tag = "0"
        Me.PO2.Text = "Purge Valve 2"
        Me.PO2.UseVisualStyleBackColor = True
        '
        'PO1
        '
        Me.PO1.AutoSize = True
        Me.PO1.Location = New System.Drawing.Point(17, 29)
        Me.PO1.Name = "PO1"
        Me.PO1.Size = New System.Drawing.Size(93, 17)
        Me.PO1.TabIndex = 11
        Me.PO1.Tag = "0"
        Me.PO1.Text = "Purge Valve 1"
        Me.PO1.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.IO16)
        Me.GroupBox5.Controls.Add(Me.IO15)
        Me.GroupBox5.Controls.Add(Me.IO14)
        Me.GroupBox5.Controls.Add(Me.IO13)
        Me.GroupBox5.Controls.Add(Me.IO12)
        Me.GroupBox5.Controls.Add(Me.IO11)
        Me.GroupBox5.Controls.Add(Me.IO10)
        Me.GroupBox5.Controls.Add(Me.IO9)
        Me.GroupBox5.Controls.Add(Me.IO8)
        Me.GroupBox5.Controls.Add(Me.IO7)
        Me.GroupBox5.Controls.Add(Me.IO6)
        Me.GroupBox5.Controls.Add(Me.IO5)
        Me.GroupBox5.Controls.Add(Me.IO4)
        Me.GroupBox5.Controls.Add(Me.IO3)
        Me.GroupBox5.Controls.Add(Me.IO2)
        Me.GroupBox5.Controls.Add(Me.IO1)
        Me.GroupBox5.Location = New System.Drawing.Point(20, 15)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(315, 236)
        Me.GroupBox5.TabIndex = 13
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Injectors"
        '
        'IO8
        '
        Me.IO8.AutoSize = True
        Me.IO8.Location = New System.Drawing.Point(17, 190)
        Me.IO8.Name = "IO8"
        Me.IO8.Size = New System.Drawing.Size(70, 17)
        Me.IO8.TabIndex = 18
        Me.IO8.Tag = "0"
        Me.IO8.Text = "Injector 8"
        Me.IO8.UseVisualStyleBackColor = True
        '
        'IO7
        '
        Me.IO7.AutoSize = True
        Me.IO7.Location = New System.Drawing.Point(17, 167)
        Me.IO7.Name = "IO7"
        Me.IO7.Size = New System.Drawing.Size(70, 17)
        Me.IO7.TabIndex = 17
        Me.IO7.Tag = "0"
        Me.IO7.Text = "Injector 7"
        Me.IO7.UseVisualStyleBackColor = True
        '
        'IO6
        '
        Me.IO6.AutoSize = True
        Me.IO6.Location = New System.Drawing.Point(17, 144)
        Me.IO6.Name = "IO6"
        Me.IO6.Size = New System.Drawing.Size(70, 17)
        Me.IO6.TabIndex = 16
        Me.IO6.Tag = "0"
        Me.IO6.Text = "Injector 6"
        Me.IO6.UseVisualStyleBackColor = True
        '
        'IO5
        '
        Me.IO5.AutoSize = True
        Me.IO5.Location = New System.Drawing.Point(17, 121)
        Me.IO5.Name = "IO5"
        Me.IO5.Size = New System.Drawing.Size(70, 17)
        Me.IO5.TabIndex = 15
        Me.IO5.Tag = "0"
        Me.IO5.Text = "Injector 5"
        Me.IO5.UseVisualStyleBackColor = True
        '
        'IO4
        '
        Me.IO4.AutoSize = True
        Me.IO4.Location = New System.Drawing.Point(17, 98)
        Me.IO4.Name = "IO4"
        Me.IO4.Size = New System.Drawing.Size(70, 17)
        Me.IO4.TabIndex = 14
        Me.IO4.Tag = "0"
        Me.IO4.Text = "Injector 4"
        Me.IO4.UseVisualStyleBackColor = True
        '
        'IO3
        '
        Me.IO3.AutoSize = True
        Me.IO3.Location = New System.Drawing.Point(17, 75)
        Me.IO3.Name = "IO3"
        Me.IO3.Size = New System.Drawing.Size(70, 17)
        Me.IO3.TabIndex = 13
        Me.IO3.Tag = "0"
        Me.IO3.Text = "Injector 3"
        Me.IO3.UseVisualStyleBackColor = True
        '
        'IO2
        '
        Me.IO2.AutoSize = True
        Me.IO2.Location = New System.Drawing.Point(17, 52)
        Me.IO2.Name = "IO2"
        Me.IO2.Size = New System.Drawing.Size(70, 17)
        Me.IO2.TabIndex = 12
        Me.IO2.Tag = "0"
        Me.IO2.Text = "Injector 2"
        Me.IO2.UseVisualStyleBackColor = True
        '
        'IO1
        '
        Me.IO1.AutoSize = True
        Me.IO1.Location = New System.Drawing.Point(17, 29)
        Me.IO1.Name = "IO1"
        Me.IO1.Size = New System.Drawing.Size(70, 17)
        Me.IO1.TabIndex = 11
        Me.IO1.Tag = "0"
        Me.IO1.Text = "Injector 1"
        Me.IO1.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.SO6)
        Me.GroupBox6.Controls.Add(Me.SO5)
        Me.GroupBox6.Controls.Add(Me.SO4)
        Me.GroupBox6.Controls.Add(Me.SO3)
        Me.GroupBox6.Controls.Add(Me.SO2)
        Me.GroupBox6.Controls.Add(Me.SO1)
        Me.GroupBox6.Location = New System.Drawing.Point(20, 15)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(145, 196)
        Me.GroupBox6.TabIndex = 14
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Chassis"
        '
        'SO6
        '
        Me.SO6.AutoSize = True
        Me.SO6.Location = New System.Drawing.Point(17, 144)
        Me.SO6.Name = "SO6"
        Me.SO6.Size = New System.Drawing.Size(88, 17)
        Me.SO6.TabIndex = 18
        Me.SO6.Tag = "0"
        Me.SO6.Text = "PWM Output"
        Me.SO6.UseVisualStyleBackColor = True
        '
        'SO5
        '
        Me.SO5.AutoSize = True
        Me.SO5.Location = New System.Drawing.Point(17, 121)
        Me.SO5.Name = "SO5"
        Me.SO5.Size = New System.Drawing.Size(99, 17)
        Me.SO5.TabIndex = 17
        Me.SO5.Tag = "0"
        Me.SO5.Text = "Lambda Heater"
        Me.SO5.UseVisualStyleBackColor = True
        '
        'SO4
        '
        Me.SO4.AutoSize = True
        Me.SO4.Location = New System.Drawing.Point(17, 98)
        Me.SO4.Name = "SO4"
        Me.SO4.Size = New System.Drawing.Size(76, 17)
        Me.SO4.TabIndex = 16
        Me.SO4.Tag = "0"
        Me.SO4.Text = "Fuel Pump"
        Me.SO4.UseVisualStyleBackColor = True
        '
        'SO3
        '
        Me.SO3.AutoSize = True
        Me.SO3.Location = New System.Drawing.Point(17, 75)
        Me.SO3.Name = "SO3"
        Me.SO3.Size = New System.Drawing.Size(96, 17)
        Me.SO3.TabIndex = 15
        Me.SO3.Tag = "0"
        Me.SO3.Text = "Chute Release"
        Me.SO3.UseVisualStyleBackColor = True
        '
        'SO2
        '
        Me.SO2.AutoSize = True
        Me.SO2.Location = New System.Drawing.Point(17, 52)
        Me.SO2.Name = "SO2"
        Me.SO2.Size = New System.Drawing.Size(73, 17)
        Me.SO2.TabIndex = 13
        Me.SO2.Tag = "0"
        Me.SO2.Text = "Auxiliary 2"
        Me.SO2.UseVisualStyleBackColor = True
        '
        'SO1
        '
        Me.SO1.AutoSize = True
        Me.SO1.Location = New System.Drawing.Point(17, 29)
        Me.SO1.Name = "SO1"
        Me.SO1.Size = New System.Drawing.Size(73, 17)
        Me.SO1.TabIndex = 12
        Me.SO1.Tag = "0"
        Me.SO1.Text = "Auxiliary 1"
        Me.SO1.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(381, 315)
        Me.TabControl1.TabIndex = 16
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox5)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(373, 289)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Injectors"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox7)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(373, 289)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Ignitions"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.GO9)
        Me.GroupBox7.Controls.Add(Me.G08)
        Me.GroupBox7.Controls.Add(Me.G07)
        Me.GroupBox7.Controls.Add(Me.G06)
        Me.GroupBox7.Controls.Add(Me.G05)
        Me.GroupBox7.Controls.Add(Me.G04)
        Me.GroupBox7.Controls.Add(Me.G03)
        Me.GroupBox7.Controls.Add(Me.G02)
        Me.GroupBox7.Controls.Add(Me.G01)
        Me.GroupBox7.Location = New System.Drawing.Point(20, 15)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(194, 275)
        Me.GroupBox7.TabIndex = 14
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Ignitions"
        '
        'GO9
        '
        Me.GO9.AutoSize = True
        Me.GO9.Location = New System.Drawing.Point(17, 228)
        Me.GO9.Name = "GO9"
        Me.GO9.Size = New System.Drawing.Size(44, 17)
        Me.GO9.TabIndex = 19
        Me.GO9.Tag = "0"
        Me.GO9.Text = "CDI"
        Me.GO9.UseVisualStyleBackColor = True
        '
        'G08
        '
        Me.G08.AutoSize = True
        Me.G08.Location = New System.Drawing.Point(17, 190)
        Me.G08.Name = "G08"
        Me.G08.Size = New System.Drawing.Size(69, 17)
        Me.G08.TabIndex = 18
        Me.G08.Tag = "0"
        Me.G08.Text = "Ignition 8"
        Me.G08.UseVisualStyleBackColor = True
        '
        'G07
        '
        Me.G07.AutoSize = True
        Me.G07.Location = New System.Drawing.Point(17, 167)
        Me.G07.Name = "G07"
        Me.G07.Size = New System.Drawing.Size(69, 17)
        Me.G07.TabIndex = 17
        Me.G07.Tag = "0"
        Me.G07.Text = "Ignition 7"
        Me.G07.UseVisualStyleBackColor = True
        '
        'G06
        '
        Me.G06.AutoSize = True
        Me.G06.Location = New System.Drawing.Point(17, 144)
        Me.G06.Name = "G06"
        Me.G06.Size = New System.Drawing.Size(69, 17)
        Me.G06.TabIndex = 16
        Me.G06.Tag = "0"
        Me.G06.Text = "Ignition 6"
        Me.G06.UseVisualStyleBackColor = True
        '
        'G05
        '
        Me.G05.AutoSize = True
        Me.G05.Location = New System.Drawing.Point(17, 121)
        Me.G05.Name = "G05"
        Me.G05.Size = New System.Drawing.Size(69, 17)
        Me.G05.TabIndex = 15
        Me.G05.Tag = "0"
        Me.G05.Text = "Ignition 5"
        Me.G05.UseVisualStyleBackColor = True
        '
        'G04
        '
        Me.G04.AutoSize = True
        Me.G04.Location = New System.Drawing.Point(17, 98)
        Me.G04.Name = "G04"
        Me.G04.Size = New System.Drawing.Size(69, 17)
        Me.G04.TabIndex = 14
        Me.G04.Tag = "0"
        Me.G04.Text = "Ignition 4"
        Me.G04.UseVisualStyleBackColor = True
        '
        'G03
        '
        Me.G03.AutoSize = True
        Me.G03.Location = New System.Drawing.Point(17, 75)
        Me.G03.Name = "G03"
        Me.G03.Size = New System.Drawing.Size(69, 17)
        Me.G03.TabIndex = 13
        Me.G03.Tag = "0"
        Me.G03.Text = "Ignition 3"
        Me.G03.UseVisualStyleBackColor = True
        '
        'G02
        '
        Me.G02.AutoSize = True
        Me.G02.Location = New System.Drawing.Point(17, 52)
        Me.G02.Name = "G02"
        Me.G02.Size = New System.Drawing.Size(69, 17)
        Me.G02.TabIndex = 12
        Me.G02.Tag = "0"
        Me.G02.Text = "Ignition 2"
        Me.G02.UseVisualStyleBackColor = True
        '
        'G01
        '
        Me.G01.AutoSize = True
        Me.G01.Location = New System.Drawing.Point(17, 29)
        Me.G01.Name = "G01"
        Me.G01.Size = New System.Drawing.Size(69, 17)
        Me.G01.TabIndex = 11
        Me.G01.Tag = "0"
        Me.G01.Text = "Ignition 1"
        Me.G01.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox3)
        Me.TabPage3.Controls.Add(Me.GroupBox4)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(373, 289)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Nitrous"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.GroupBox1)
        Me.TabPage4.Controls.Add(Me.GroupBox2)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(373, 289)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Shifter"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.GroupBox6)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(373, 289)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Chassis"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.GroupBox8)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(373, 289)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Expansion"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.chkOut4)
        Me.GroupBox8.Controls.Add(Me.chkOut3)
        Me.GroupBox8.Controls.Add(Me.chkOut2)
        Me.GroupBox8.Controls.Add(Me.chkOut1)
        Me.GroupBox8.Location = New System.Drawing.Point(20, 15)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(145, 196)
        Me.GroupBox8.TabIndex = 15
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Expansion"
        '
        'chkOut4
        '
        Me.chkOut4.AutoSize = True
        Me.chkOut4.Location = New System.Drawing.Point(17, 98)
        Me.chkOut4.Name = "chkOut4"
        Me.chkOut4.Size = New System.Drawing.Size(67, 17)
        Me.chkOut4.TabIndex = 16
        Me.chkOut4.Tag = "0"
        Me.chkOut4.Text = "Output 4"
        Me.chkOut4.UseVisualStyleBackColor = True
        '
        'chkOut3
        '
        Me.chkOut3.AutoSize = True
        Me.chkOut3.Location = New System.Drawing.Point(17, 75)
        Me.chkOut3.Name = "chkOut3"
        Me.chkOut3.Size = New System.Drawing.Size(67, 17)
        Me.chkOut3.TabIndex = 15
        Me.chkOut3.Tag = "0"
        Me.chkOut3.Text = "Output 3"
        Me.chkOut3.UseVisualStyleBackColor = True
        '
        'chkOut2
        '
        Me.chkOut2.AutoSize = True
        Me.chkOut2.Location = New System.Drawing.Point(17, 52)
        Me.chkOut2.Name = "chkOut2"
        Me.chkOut2.Size = New System.Drawing.Size(67, 17)
        Me.chkOut2.TabIndex = 13
        Me.chkOut2.Tag = "0"
        Me.chkOut2.Text = "Output 2"
        Me.chkOut2.UseVisualStyleBackColor = True
        '
        'chkOut1
        '
        Me.chkOut1.AutoSize = True
        Me.chkOut1.Location = New System.Drawing.Point(17, 29)
        Me.chkOut1.Name = "chkOut1"
        Me.chkOut1.Size = New System.Drawing.Size(67, 17)
        Me.chkOut1.TabIndex = 12
        Me.chkOut1.Tag = "0"
        Me.chkOut1.Text = "Output 1"
        Me.chkOut1.UseVisualStyleBackColor = True
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 120
        '
        'Timer3
        '
        Me.Timer3.Enabled = True
        Me.Timer3.Interval = 200
        '
        'IO16
        '
        Me.IO16.AutoSize = True
        Me.IO16.Location = New System.Drawing.Point(122, 190)
        Me.IO16.Name = "IO16"
        Me.IO16.Size = New System.Drawing.Size(76, 17)
        Me.IO16.TabIndex = 26
        Me.IO16.Tag = "0"
        Me.IO16.Text = "Injector 16"
        Me.IO16.UseVisualStyleBackColor = True
        '
        'IO15
        '
        Me.IO15.AutoSize = True
        Me.IO15.Location = New System.Drawing.Point(122, 167)
        Me.IO15.Name = "IO15"
        Me.IO15.Size = New System.Drawing.Size(76, 17)
        Me.IO15.TabIndex = 25
        Me.IO15.Tag = "0"
        Me.IO15.Text = "Injector 15"
        Me.IO15.UseVisualStyleBackColor = True
        '
        'IO14
        '
        Me.IO14.AutoSize = True
        Me.IO14.Location = New System.Drawing.Point(122, 144)
        Me.IO14.Name = "IO14"
        Me.IO14.Size = New System.Drawing.Size(76, 17)
        Me.IO14.TabIndex = 24
        Me.IO14.Tag = "0"
        Me.IO14.Text = "Injector 14"
        Me.IO14.UseVisualStyleBackColor = True
        '
        'IO13
        '
        Me.IO13.AutoSize = True
        Me.IO13.Location = New System.Drawing.Point(122, 121)
        Me.IO13.Name = "IO13"
        Me.IO13.Size = New System.Drawing.Size(76, 17)
        Me.IO13.TabIndex = 23
        Me.IO13.Tag = "0"
        Me.IO13.Text = "Injector 13"
        Me.IO13.UseVisualStyleBackColor = True
        '
        'IO12
        '
        Me.IO12.AutoSize = True
        Me.IO12.Location = New System.Drawing.Point(122, 98)
        Me.IO12.Name = "IO12"
        Me.IO12.Size = New System.Drawing.Size(76, 17)
        Me.IO12.TabIndex = 22
        Me.IO12.Tag = "0"
        Me.IO12.Text = "Injector 12"
        Me.IO12.UseVisualStyleBackColor = True
        '
        'IO11
        '
        Me.IO11.AutoSize = True
        Me.IO11.Location = New System.Drawing.Point(122, 75)
        Me.IO11.Name = "IO11"
        Me.IO11.Size = New System.Drawing.Size(76, 17)
        Me.IO11.TabIndex = 21
        Me.IO11.Tag = "0"
        Me.IO11.Text = "Injector 11"
        Me.IO11.UseVisualStyleBackColor = True
        '
        'IO10
        '
        Me.IO10.AutoSize = True
        Me.IO10.Location = New System.Drawing.Point(122, 52)
        Me.IO10.Name = "IO10"
        Me.IO10.Size = New System.Drawing.Size(76, 17)
        Me.IO10.TabIndex = 20
        Me.IO10.Tag = "0"
        Me.IO10.Text = "Injector 10"
        Me.IO10.UseVisualStyleBackColor = True
        '
        'IO9
        '
        Me.IO9.AutoSize = True
        Me.IO9.Location = New System.Drawing.Point(122, 29)
        Me.IO9.Name = "IO9"
        Me.IO9.Size = New System.Drawing.Size(70, 17)
        Me.IO9.TabIndex = 19
        Me.IO9.Tag = "0"
        Me.IO9.Text = "Injector 9"
        Me.IO9.UseVisualStyleBackColor = True
        '
        'frmSystemTest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(406, 375)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.cmdCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSystemTest"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "System Test"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CB1 As System.Windows.Forms.CheckBox
    Friend WithEvents CB5 As System.Windows.Forms.CheckBox
    Friend WithEvents CB4 As System.Windows.Forms.CheckBox
    Friend WithEvents CB3 As System.Windows.Forms.CheckBox
    Friend WithEvents CB2 As System.Windows.Forms.CheckBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents CO1 As System.Windows.Forms.CheckBox
    Friend WithEvents CO2 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents NO6 As System.Windows.Forms.CheckBox
    Friend WithEvents NO5 As System.Windows.Forms.CheckBox
    Friend WithEvents NO4 As System.Windows.Forms.CheckBox
    Friend WithEvents NO3 As System.Windows.Forms.CheckBox
    Friend WithEvents NO2 As System.Windows.Forms.CheckBox
    Friend WithEvents NO1 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents PO2 As System.Windows.Forms.CheckBox
    Friend WithEvents PO1 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents IO2 As System.Windows.Forms.CheckBox
    Friend WithEvents IO1 As System.Windows.Forms.CheckBox
    Friend WithEvents WO1 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents SO3 As System.Windows.Forms.CheckBox
    Friend WithEvents LO1 As System.Windows.Forms.CheckBox
    Friend WithEvents SO2 As System.Windows.Forms.CheckBox
    Friend WithEvents SO1 As System.Windows.Forms.CheckBox
    Friend WithEvents IO3 As System.Windows.Forms.CheckBox
    Friend WithEvents IO8 As System.Windows.Forms.CheckBox
    Friend WithEvents IO7 As System.Windows.Forms.CheckBox
    Friend WithEvents IO6 As System.Windows.Forms.CheckBox
    Friend WithEvents IO5 As System.Windows.Forms.CheckBox
    Friend WithEvents IO4 As System.Windows.Forms.CheckBox
    Friend WithEvents SO5 As System.Windows.Forms.CheckBox
    Friend WithEvents SO4 As System.Windows.Forms.CheckBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents G08 As System.Windows.Forms.CheckBox
    Friend WithEvents G07 As System.Windows.Forms.CheckBox
    Friend WithEvents G06 As System.Windows.Forms.CheckBox
    Friend WithEvents G05 As System.Windows.Forms.CheckBox
    Friend WithEvents G04 As System.Windows.Forms.CheckBox
    Friend WithEvents G03 As System.Windows.Forms.CheckBox
    Friend WithEvents G02 As System.Windows.Forms.CheckBox
    Friend WithEvents G01 As System.Windows.Forms.CheckBox
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents GO9 As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents chkOut4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOut3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOut2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOut1 As System.Windows.Forms.CheckBox
    Friend WithEvents SO6 As System.Windows.Forms.CheckBox
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents IO16 As System.Windows.Forms.CheckBox
    Friend WithEvents IO15 As System.Windows.Forms.CheckBox
    Friend WithEvents IO14 As System.Windows.Forms.CheckBox
    Friend WithEvents IO13 As System.Windows.Forms.CheckBox
    Friend WithEvents IO12 As System.Windows.Forms.CheckBox
    Friend WithEvents IO11 As System.Windows.Forms.CheckBox
    Friend WithEvents IO10 As System.Windows.Forms.CheckBox
    Friend WithEvents IO9 As System.Windows.Forms.CheckBox
End Class
