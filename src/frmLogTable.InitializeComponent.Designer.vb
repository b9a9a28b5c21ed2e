Partial Class frmLogTable
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogTable))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.cmdOK = New System.Windows.Forms.Button
		Me.tabLogger = New System.Windows.Forms.TabControl
		Me.TabPage1 = New System.Windows.Forms.TabPage
		Me.DGMaps = New System.Windows.Forms.DataGridView
		Me.XColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
		Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
		Me.TabPage2 = New System.Windows.Forms.TabPage
		Me.chkAuto = New System.Windows.Forms.CheckBox
		Me.chkCyclic = New System.Windows.Forms.CheckBox
		Me.fraSwitch = New System.Windows.Forms.GroupBox
		Me.optSwitch5 = New System.Windows.Forms.RadioButton
		Me.optSwitch1 = New System.Windows.Forms.RadioButton
		Me.optSwitch2 = New System.Windows.Forms.RadioButton
		Me.optSwitch3 = New System.Windows.Forms.RadioButton
		Me.optSwitch4 = New System.Windows.Forms.RadioButton
		Me.fraStop = New System.Windows.Forms.GroupBox
		Me.txtStopSpeed = New System.Windows.Forms.TextBox
		Me.txtStopRPM = New System.Windows.Forms.TextBox
		Me._lblSpeed_1 = New System.Windows.Forms.Label
		Me._lblRPM_1 = New System.Windows.Forms.Label
		Me.fraStart = New System.Windows.Forms.GroupBox
		Me.txtEnableRPM = New System.Windows.Forms.TextBox
		Me.txtEnableSpeed = New System.Windows.Forms.TextBox
		Me._lblRPM_0 = New System.Windows.Forms.Label
		Me._lblSpeed_0 = New System.Windows.Forms.Label
		Me.TabPage3 = New System.Windows.Forms.TabPage
		Me.GroupBox7 = New System.Windows.Forms.GroupBox
		Me.Label25 = New System.Windows.Forms.Label
		Me.cboNumber = New System.Windows.Forms.ComboBox
		Me.Label24 = New System.Windows.Forms.Label
		Me.cboSession = New System.Windows.Forms.ComboBox
		Me.GroupBox2 = New System.Windows.Forms.GroupBox
		Me.txtComment1 = New System.Windows.Forms.TextBox
		Me.txtComment0 = New System.Windows.Forms.TextBox
		Me.GroupBox1 = New System.Windows.Forms.GroupBox
		Me.txtCar = New System.Windows.Forms.TextBox
		Me.txtDriver = New System.Windows.Forms.TextBox
		Me.lblCar = New System.Windows.Forms.Label
		Me.lblDriver = New System.Windows.Forms.Label
		Me._fraTrack_1 = New System.Windows.Forms.GroupBox
		Me.txtLength = New System.Windows.Forms.TextBox
		Me.txtMask = New System.Windows.Forms.TextBox
		Me.txtName = New System.Windows.Forms.TextBox
		Me.lblTrack = New System.Windows.Forms.Label
		Me.lblMask = New System.Windows.Forms.Label
		Me.lblName = New System.Windows.Forms.Label
		Me.TabPage4 = New System.Windows.Forms.TabPage
		Me.GroupBox4 = New System.Windows.Forms.GroupBox
		Me.Label7 = New System.Windows.Forms.Label
		Me.txtWater = New System.Windows.Forms.TextBox
		Me.Label6 = New System.Windows.Forms.Label
		Me.txtDew = New System.Windows.Forms.TextBox
		Me.txtPv = New System.Windows.Forms.TextBox
		Me.Label8 = New System.Windows.Forms.Label
		Me.Label9 = New System.Windows.Forms.Label
		Me.Label10 = New System.Windows.Forms.Label
		Me.txtDensity = New System.Windows.Forms.TextBox
		Me.txtPd = New System.Windows.Forms.TextBox
		Me.txtCorr = New System.Windows.Forms.TextBox
		Me.Label11 = New System.Windows.Forms.Label
		Me.GroupBox3 = New System.Windows.Forms.GroupBox
		Me.Label5 = New System.Windows.Forms.Label
		Me.txtBarometer = New System.Windows.Forms.TextBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.txtTemp = New System.Windows.Forms.TextBox
		Me.Label4 = New System.Windows.Forms.Label
		Me.txtHumidity = New System.Windows.Forms.TextBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.txtConditions = New System.Windows.Forms.TextBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.txtWind = New System.Windows.Forms.TextBox
		Me.TabPage5 = New System.Windows.Forms.TabPage
		Me.GroupBox6 = New System.Windows.Forms.GroupBox
		Me.Label23 = New System.Windows.Forms.Label
		Me.txtRR = New System.Windows.Forms.TextBox
		Me.Label14 = New System.Windows.Forms.Label
		Me.txtLR = New System.Windows.Forms.TextBox
		Me.Label21 = New System.Windows.Forms.Label
		Me.txtRF = New System.Windows.Forms.TextBox
		Me.Label22 = New System.Windows.Forms.Label
		Me.txtLF = New System.Windows.Forms.TextBox
		Me.GroupBox5 = New System.Windows.Forms.GroupBox
		Me.Label19 = New System.Windows.Forms.Label
		Me.txtRear = New System.Windows.Forms.TextBox
		Me.Label20 = New System.Windows.Forms.Label
		Me.txtFront = New System.Windows.Forms.TextBox
		Me.Label17 = New System.Windows.Forms.Label
		Me.txtTireSet = New System.Windows.Forms.TextBox
		Me.Label18 = New System.Windows.Forms.Label
		Me.txtTires = New System.Windows.Forms.TextBox
		Me.Label12 = New System.Windows.Forms.Label
		Me.txtWheelbase = New System.Windows.Forms.TextBox
		Me.Label13 = New System.Windows.Forms.Label
		Me.txtTrack = New System.Windows.Forms.TextBox
		Me.Label15 = New System.Windows.Forms.Label
		Me.txtChassis = New System.Windows.Forms.TextBox
		Me.Label16 = New System.Windows.Forms.Label
		Me.txtWeight = New System.Windows.Forms.TextBox
		Me.cmdHelp = New System.Windows.Forms.Button
		Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
		Me.StatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
		Me.StatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel
		Me.StatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel
		Me.cmdImport = New System.Windows.Forms.Button
		Me.tabLogger.SuspendLayout()
		Me.TabPage1.SuspendLayout()
		CType(Me.DGMaps, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.ContextMenuStrip1.SuspendLayout()
		Me.TabPage2.SuspendLayout()
		Me.fraSwitch.SuspendLayout()
		Me.fraStop.SuspendLayout()
		Me.fraStart.SuspendLayout()
		Me.TabPage3.SuspendLayout()
		Me.GroupBox7.SuspendLayout()
		Me.GroupBox2.SuspendLayout()
		Me.GroupBox1.SuspendLayout()
		Me._fraTrack_1.SuspendLayout()
		Me.TabPage4.SuspendLayout()
		Me.GroupBox4.SuspendLayout()
		Me.GroupBox3.SuspendLayout()
		Me.TabPage5.SuspendLayout()
		Me.GroupBox6.SuspendLayout()
		Me.GroupBox5.SuspendLayout()
		Me.StatusStrip1.SuspendLayout()
		Me.SuspendLayout()
		'
		'ImageList1
		'
		Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
		Me.ImageList1.TransparentColor = System.Drawing.Color.White
		Me.ImageList1.Images.SetKeyName(0, "")
		Me.ImageList1.Images.SetKeyName(1, "")
		Me.ImageList1.Images.SetKeyName(2, "")
		Me.ImageList1.Images.SetKeyName(3, "")
		'
		'cmdCancel
		'
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.Location = New System.Drawing.Point(367, 64)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
		Me.cmdCancel.TabIndex = 6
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
		Me.cmdOK.Location = New System.Drawing.Point(367, 35)
		Me.cmdOK.Name = "cmdOK"
		Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOK.Size = New System.Drawing.Size(75, 23)
		Me.cmdOK.TabIndex = 5
		Me.cmdOK.Text = "OK"
		Me.cmdOK.UseVisualStyleBackColor = True
		'
		'tabLogger
		'
		Me.tabLogger.Controls.Add(Me.TabPage1)
		Me.tabLogger.Controls.Add(Me.TabPage2)
		Me.tabLogger.Controls.Add(Me.TabPage3)
		Me.tabLogger.Controls.Add(Me.TabPage4)
		Me.tabLogger.Controls.Add(Me.TabPage5)
		Me.tabLogger.Location = New System.Drawing.Point(12, 12)
		Me.tabLogger.Name = "tabLogger"
		Me.tabLogger.SelectedIndex = 0
		Me.tabLogger.Size = New System.Drawing.Size(340, 457)
		Me.tabLogger.TabIndex = 34
		'
		'TabPage1
		'
		Me.TabPage1.Controls.Add(Me.DGMaps)
		Me.TabPage1.Location = New System.Drawing.Point(4, 23)
		Me.TabPage1.Name = "TabPage1"
		Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPage1.Size = New System.Drawing.Size(332, 430)
		Me.TabPage1.TabIndex = 0
		Me.TabPage1.Text = "Channels"
		Me.TabPage1.UseVisualStyleBackColor = True
		'
		'DGMaps
		'
		Me.DGMaps.AllowUserToAddRows = False
		Me.DGMaps.AllowUserToDeleteRows = False
		Me.DGMaps.AllowUserToResizeColumns = False
		Me.DGMaps.AllowUserToResizeRows = False
		Me.DGMaps.BackgroundColor = System.Drawing.SystemColors.Window
		Me.DGMaps.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.DGMaps.ColumnHeadersHeight = 20
		Me.DGMaps.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
		Me.DGMaps.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.XColumn, Me.Column1})
		Me.DGMaps.ContextMenuStrip = Me.ContextMenuStrip1
		Me.DGMaps.Dock = System.Windows.Forms.DockStyle.Left
		Me.DGMaps.Location = New System.Drawing.Point(3, 3)
		Me.DGMaps.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
		Me.DGMaps.Name = "DGMaps"
		Me.DGMaps.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
		Me.DGMaps.RowHeadersWidth = 50
		Me.DGMaps.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
		Me.DGMaps.RowTemplate.Height = 18
		Me.DGMaps.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.DGMaps.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.DGMaps.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
		Me.DGMaps.Size = New System.Drawing.Size(324, 424)
		Me.DGMaps.TabIndex = 14
		'
		'XColumn
		'
		Me.XColumn.HeaderText = "Channel"
		Me.XColumn.Name = "XColumn"
		Me.XColumn.ReadOnly = True
		Me.XColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.XColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.XColumn.Width = 200
		'
		'Column1
		'
		Me.Column1.HeaderText = "Rate"
		Me.Column1.Name = "Column1"
		Me.Column1.ReadOnly = True
		Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.Column1.Width = 75
		'
		'ContextMenuStrip1
		'
		Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripSeparator1, Me.ToolStripMenuItem2})
		Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
		Me.ContextMenuStrip1.Size = New System.Drawing.Size(134, 54)
		'
		'ToolStripMenuItem1
		'
		Me.ToolStripMenuItem1.Image = Global.talneNor.My.Resources.Resources.new_edit
		Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
		Me.ToolStripMenuItem1.Size = New System.Drawing.Size(133, 22)
		Me.ToolStripMenuItem1.Text = "Edit Rate(s)"
		'
		'ToolStripSeparator1
		'
		Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
		Me.ToolStripSeparator1.Size = New System.Drawing.Size(130, 6)
		'
		'ToolStripMenuItem2
		'
		Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
		Me.ToolStripMenuItem2.Size = New System.Drawing.Size(133, 22)
		Me.ToolStripMenuItem2.Text = "Exit"
		'
		'TabPage2
		'
		Me.TabPage2.Controls.Add(Me.chkAuto)
		Me.TabPage2.Controls.Add(Me.chkCyclic)
		Me.TabPage2.Controls.Add(Me.fraSwitch)
		Me.TabPage2.Controls.Add(Me.fraStop)
		Me.TabPage2.Controls.Add(Me.fraStart)
		Me.TabPage2.Location = New System.Drawing.Point(4, 23)
		Me.TabPage2.Name = "TabPage2"
		Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPage2.Size = New System.Drawing.Size(332, 430)
		Me.TabPage2.TabIndex = 1
		Me.TabPage2.Text = "Enable"
		Me.TabPage2.UseVisualStyleBackColor = True
		'
		'chkAuto
		'
		Me.chkAuto.BackColor = System.Drawing.Color.Transparent
		Me.chkAuto.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkAuto.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkAuto.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkAuto.Location = New System.Drawing.Point(165, 343)
		Me.chkAuto.Name = "chkAuto"
		Me.chkAuto.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkAuto.Size = New System.Drawing.Size(109, 17)
		Me.chkAuto.TabIndex = 25
		Me.chkAuto.Text = "&Pit Stop Beacon"
		Me.chkAuto.UseVisualStyleBackColor = False
		'
		'chkCyclic
		'
		Me.chkCyclic.BackColor = System.Drawing.Color.Transparent
		Me.chkCyclic.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkCyclic.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkCyclic.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkCyclic.Location = New System.Drawing.Point(33, 343)
		Me.chkCyclic.Name = "chkCyclic"
		Me.chkCyclic.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkCyclic.Size = New System.Drawing.Size(109, 17)
		Me.chkCyclic.TabIndex = 24
		Me.chkCyclic.Text = "&Cyclic Logging "
		Me.chkCyclic.UseVisualStyleBackColor = False
		'
		'fraSwitch
		'
		Me.fraSwitch.BackColor = System.Drawing.Color.Transparent
		Me.fraSwitch.Controls.Add(Me.optSwitch5)
		Me.fraSwitch.Controls.Add(Me.optSwitch1)
		Me.fraSwitch.Controls.Add(Me.optSwitch2)
		Me.fraSwitch.Controls.Add(Me.optSwitch3)
		Me.fraSwitch.Controls.Add(Me.optSwitch4)
		Me.fraSwitch.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraSwitch.ForeColor = System.Drawing.SystemColors.Highlight
		Me.fraSwitch.Location = New System.Drawing.Point(17, 175)
		Me.fraSwitch.Name = "fraSwitch"
		Me.fraSwitch.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraSwitch.Size = New System.Drawing.Size(294, 153)
		Me.fraSwitch.TabIndex = 23
		Me.fraSwitch.TabStop = False
		Me.fraSwitch.Text = "Switch &Activate"
		'
		'optSwitch5
		'
		Me.optSwitch5.BackColor = System.Drawing.Color.Transparent
		Me.optSwitch5.Cursor = System.Windows.Forms.Cursors.Default
		Me.optSwitch5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optSwitch5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optSwitch5.Location = New System.Drawing.Point(16, 120)
		Me.optSwitch5.Name = "optSwitch5"
		Me.optSwitch5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optSwitch5.Size = New System.Drawing.Size(162, 17)
		Me.optSwitch5.TabIndex = 25
		Me.optSwitch5.TabStop = True
		Me.optSwitch5.Text = "Switch 4 (Arm Switch)"
		Me.optSwitch5.UseVisualStyleBackColor = False
		'
		'optSwitch1
		'
		Me.optSwitch1.BackColor = System.Drawing.Color.Transparent
		Me.optSwitch1.Checked = True
		Me.optSwitch1.Cursor = System.Windows.Forms.Cursors.Default
		Me.optSwitch1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optSwitch1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optSwitch1.Location = New System.Drawing.Point(16, 24)
		Me.optSwitch1.Name = "optSwitch1"
		Me.optSwitch1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optSwitch1.Size = New System.Drawing.Size(121, 17)
		Me.optSwitch1.TabIndex = 24
		Me.optSwitch1.TabStop = True
		Me.optSwitch1.Text = "Off"
		Me.optSwitch1.UseVisualStyleBackColor = False
		'
		'optSwitch2
		'
		Me.optSwitch2.BackColor = System.Drawing.Color.Transparent
		Me.optSwitch2.Cursor = System.Windows.Forms.Cursors.Default
		Me.optSwitch2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optSwitch2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optSwitch2.Location = New System.Drawing.Point(16, 48)
		Me.optSwitch2.Name = "optSwitch2"
		Me.optSwitch2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optSwitch2.Size = New System.Drawing.Size(113, 17)
		Me.optSwitch2.TabIndex = 23
		Me.optSwitch2.TabStop = True
		Me.optSwitch2.Text = "Switch 1"
		Me.optSwitch2.UseVisualStyleBackColor = False
		'
		'optSwitch3
		'
		Me.optSwitch3.BackColor = System.Drawing.Color.Transparent
		Me.optSwitch3.Cursor = System.Windows.Forms.Cursors.Default
		Me.optSwitch3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optSwitch3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optSwitch3.Location = New System.Drawing.Point(16, 72)
		Me.optSwitch3.Name = "optSwitch3"
		Me.optSwitch3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optSwitch3.Size = New System.Drawing.Size(121, 17)
		Me.optSwitch3.TabIndex = 22
		Me.optSwitch3.TabStop = True
		Me.optSwitch3.Text = "Switch 2"
		Me.optSwitch3.UseVisualStyleBackColor = False
		'
		'optSwitch4
		'
		Me.optSwitch4.BackColor = System.Drawing.Color.Transparent
		Me.optSwitch4.Cursor = System.Windows.Forms.Cursors.Default
		Me.optSwitch4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optSwitch4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optSwitch4.Location = New System.Drawing.Point(16, 95)
		Me.optSwitch4.Name = "optSwitch4"
		Me.optSwitch4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optSwitch4.Size = New System.Drawing.Size(162, 17)
		Me.optSwitch4.TabIndex = 21
		Me.optSwitch4.TabStop = True
		Me.optSwitch4.Text = "Switch 3 (Transbrake)"
		Me.optSwitch4.UseVisualStyleBackColor = False
		'
		'fraStop
		'
		Me.fraStop.BackColor = System.Drawing.Color.Transparent
		Me.fraStop.Controls.Add(Me.txtStopSpeed)
		Me.fraStop.Controls.Add(Me.txtStopRPM)
		Me.fraStop.Controls.Add(Me._lblSpeed_1)
		Me.fraStop.Controls.Add(Me._lblRPM_1)
		Me.fraStop.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraStop.ForeColor = System.Drawing.SystemColors.Highlight
		Me.fraStop.Location = New System.Drawing.Point(17, 96)
		Me.fraStop.Name = "fraStop"
		Me.fraStop.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraStop.Size = New System.Drawing.Size(294, 73)
		Me.fraStop.TabIndex = 22
		Me.fraStop.TabStop = False
		Me.fraStop.Text = "Stop &Conditions"
		'
		'txtStopSpeed
		'
		Me.txtStopSpeed.AcceptsReturn = True
		Me.txtStopSpeed.BackColor = System.Drawing.SystemColors.Window
		Me.txtStopSpeed.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtStopSpeed.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtStopSpeed.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtStopSpeed.Location = New System.Drawing.Point(128, 43)
		Me.txtStopSpeed.MaxLength = 0
		Me.txtStopSpeed.Name = "txtStopSpeed"
		Me.txtStopSpeed.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtStopSpeed.Size = New System.Drawing.Size(65, 20)
		Me.txtStopSpeed.TabIndex = 3
		Me.txtStopSpeed.Text = "Text2"
		'
		'txtStopRPM
		'
		Me.txtStopRPM.AcceptsReturn = True
		Me.txtStopRPM.BackColor = System.Drawing.SystemColors.Window
		Me.txtStopRPM.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtStopRPM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtStopRPM.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtStopRPM.Location = New System.Drawing.Point(128, 19)
		Me.txtStopRPM.MaxLength = 0
		Me.txtStopRPM.Name = "txtStopRPM"
		Me.txtStopRPM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtStopRPM.Size = New System.Drawing.Size(65, 20)
		Me.txtStopRPM.TabIndex = 2
		Me.txtStopRPM.Text = "Text1"
		'
		'_lblSpeed_1
		'
		Me._lblSpeed_1.BackColor = System.Drawing.Color.Transparent
		Me._lblSpeed_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblSpeed_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblSpeed_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblSpeed_1.Location = New System.Drawing.Point(16, 48)
		Me._lblSpeed_1.Name = "_lblSpeed_1"
		Me._lblSpeed_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblSpeed_1.Size = New System.Drawing.Size(89, 17)
		Me._lblSpeed_1.TabIndex = 14
		Me._lblSpeed_1.Text = "AND if &Speed   <"
		'
		'_lblRPM_1
		'
		Me._lblRPM_1.BackColor = System.Drawing.Color.Transparent
		Me._lblRPM_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblRPM_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblRPM_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblRPM_1.Location = New System.Drawing.Point(16, 24)
		Me._lblRPM_1.Name = "_lblRPM_1"
		Me._lblRPM_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblRPM_1.Size = New System.Drawing.Size(89, 17)
		Me._lblRPM_1.TabIndex = 13
		Me._lblRPM_1.Text = "Stop if &RPM      <"
		'
		'fraStart
		'
		Me.fraStart.BackColor = System.Drawing.Color.Transparent
		Me.fraStart.Controls.Add(Me.txtEnableRPM)
		Me.fraStart.Controls.Add(Me.txtEnableSpeed)
		Me.fraStart.Controls.Add(Me._lblRPM_0)
		Me.fraStart.Controls.Add(Me._lblSpeed_0)
		Me.fraStart.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraStart.ForeColor = System.Drawing.SystemColors.Highlight
		Me.fraStart.Location = New System.Drawing.Point(17, 16)
		Me.fraStart.Name = "fraStart"
		Me.fraStart.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraStart.Size = New System.Drawing.Size(294, 73)
		Me.fraStart.TabIndex = 21
		Me.fraStart.TabStop = False
		Me.fraStart.Text = "&Start Conditions"
		'
		'txtEnableRPM
		'
		Me.txtEnableRPM.AcceptsReturn = True
		Me.txtEnableRPM.BackColor = System.Drawing.SystemColors.Window
		Me.txtEnableRPM.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtEnableRPM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtEnableRPM.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtEnableRPM.Location = New System.Drawing.Point(128, 19)
		Me.txtEnableRPM.MaxLength = 0
		Me.txtEnableRPM.Name = "txtEnableRPM"
		Me.txtEnableRPM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtEnableRPM.Size = New System.Drawing.Size(65, 20)
		Me.txtEnableRPM.TabIndex = 0
		Me.txtEnableRPM.Text = "Text1"
		'
		'txtEnableSpeed
		'
		Me.txtEnableSpeed.AcceptsReturn = True
		Me.txtEnableSpeed.BackColor = System.Drawing.SystemColors.Window
		Me.txtEnableSpeed.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtEnableSpeed.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtEnableSpeed.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtEnableSpeed.Location = New System.Drawing.Point(128, 43)
		Me.txtEnableSpeed.MaxLength = 0
		Me.txtEnableSpeed.Name = "txtEnableSpeed"
		Me.txtEnableSpeed.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtEnableSpeed.Size = New System.Drawing.Size(65, 20)
		Me.txtEnableSpeed.TabIndex = 1
		Me.txtEnableSpeed.Text = "Text2"
		'
		'_lblRPM_0
		'
		Me._lblRPM_0.BackColor = System.Drawing.Color.Transparent
		Me._lblRPM_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblRPM_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblRPM_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblRPM_0.Location = New System.Drawing.Point(16, 24)
		Me._lblRPM_0.Name = "_lblRPM_0"
		Me._lblRPM_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblRPM_0.Size = New System.Drawing.Size(89, 17)
		Me._lblRPM_0.TabIndex = 11
		Me._lblRPM_0.Text = "Start if &RPM      >"
		'
		'_lblSpeed_0
		'
		Me._lblSpeed_0.BackColor = System.Drawing.Color.Transparent
		Me._lblSpeed_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblSpeed_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblSpeed_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblSpeed_0.Location = New System.Drawing.Point(16, 48)
		Me._lblSpeed_0.Name = "_lblSpeed_0"
		Me._lblSpeed_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblSpeed_0.Size = New System.Drawing.Size(89, 17)
		Me._lblSpeed_0.TabIndex = 10
		Me._lblSpeed_0.Text = "OR if &Speed      >"
		'
		'TabPage3
		'
		Me.TabPage3.Controls.Add(Me.GroupBox7)
		Me.TabPage3.Controls.Add(Me.GroupBox2)
		Me.TabPage3.Controls.Add(Me.GroupBox1)
		Me.TabPage3.Controls.Add(Me._fraTrack_1)
		Me.TabPage3.Location = New System.Drawing.Point(4, 23)
		Me.TabPage3.Name = "TabPage3"
		Me.TabPage3.Size = New System.Drawing.Size(332, 430)
		Me.TabPage3.TabIndex = 2
		Me.TabPage3.Text = "Outing Data"
		Me.TabPage3.UseVisualStyleBackColor = True
		'
		'GroupBox7
		'
		Me.GroupBox7.Controls.Add(Me.Label25)
		Me.GroupBox7.Controls.Add(Me.cboNumber)
		Me.GroupBox7.Controls.Add(Me.Label24)
		Me.GroupBox7.Controls.Add(Me.cboSession)
		Me.GroupBox7.ForeColor = System.Drawing.SystemColors.Highlight
		Me.GroupBox7.Location = New System.Drawing.Point(17, 140)
		Me.GroupBox7.Name = "GroupBox7"
		Me.GroupBox7.Size = New System.Drawing.Size(300, 68)
		Me.GroupBox7.TabIndex = 21
		Me.GroupBox7.TabStop = False
		Me.GroupBox7.Text = "Session Data"
		'
		'Label25
		'
		Me.Label25.AutoSize = True
		Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label25.Location = New System.Drawing.Point(212, 31)
		Me.Label25.Name = "Label25"
		Me.Label25.Size = New System.Drawing.Size(13, 14)
		Me.Label25.TabIndex = 38
		Me.Label25.Text = "#"
		'
		'cboNumber
		'
		Me.cboNumber.FormattingEnabled = True
		Me.cboNumber.Location = New System.Drawing.Point(235, 28)
		Me.cboNumber.Name = "cboNumber"
		Me.cboNumber.Size = New System.Drawing.Size(49, 22)
		Me.cboNumber.TabIndex = 2
		'
		'Label24
		'
		Me.Label24.AutoSize = True
		Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label24.Location = New System.Drawing.Point(10, 31)
		Me.Label24.Name = "Label24"
		Me.Label24.Size = New System.Drawing.Size(52, 14)
		Me.Label24.TabIndex = 1
		Me.Label24.Text = "Session :"
		'
		'cboSession
		'
		Me.cboSession.FormattingEnabled = True
		Me.cboSession.Location = New System.Drawing.Point(81, 28)
		Me.cboSession.Name = "cboSession"
		Me.cboSession.Size = New System.Drawing.Size(109, 22)
		Me.cboSession.TabIndex = 0
		'
		'GroupBox2
		'
		Me.GroupBox2.Controls.Add(Me.txtComment1)
		Me.GroupBox2.Controls.Add(Me.txtComment0)
		Me.GroupBox2.ForeColor = System.Drawing.SystemColors.Highlight
		Me.GroupBox2.Location = New System.Drawing.Point(17, 220)
		Me.GroupBox2.Name = "GroupBox2"
		Me.GroupBox2.Size = New System.Drawing.Size(300, 90)
		Me.GroupBox2.TabIndex = 20
		Me.GroupBox2.TabStop = False
		Me.GroupBox2.Text = "Comments"
		'
		'txtComment1
		'
		Me.txtComment1.AcceptsReturn = True
		Me.txtComment1.BackColor = System.Drawing.SystemColors.Window
		Me.txtComment1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtComment1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtComment1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtComment1.Location = New System.Drawing.Point(11, 52)
		Me.txtComment1.MaxLength = 32
		Me.txtComment1.Name = "txtComment1"
		Me.txtComment1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtComment1.Size = New System.Drawing.Size(273, 20)
		Me.txtComment1.TabIndex = 21
		'
		'txtComment0
		'
		Me.txtComment0.AcceptsReturn = True
		Me.txtComment0.BackColor = System.Drawing.SystemColors.Window
		Me.txtComment0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtComment0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtComment0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtComment0.Location = New System.Drawing.Point(11, 24)
		Me.txtComment0.MaxLength = 32
		Me.txtComment0.Name = "txtComment0"
		Me.txtComment0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtComment0.Size = New System.Drawing.Size(273, 20)
		Me.txtComment0.TabIndex = 20
		'
		'GroupBox1
		'
		Me.GroupBox1.Controls.Add(Me.txtCar)
		Me.GroupBox1.Controls.Add(Me.txtDriver)
		Me.GroupBox1.Controls.Add(Me.lblCar)
		Me.GroupBox1.Controls.Add(Me.lblDriver)
		Me.GroupBox1.ForeColor = System.Drawing.SystemColors.Highlight
		Me.GroupBox1.Location = New System.Drawing.Point(17, 324)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(300, 87)
		Me.GroupBox1.TabIndex = 19
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = "Car"
		'
		'txtCar
		'
		Me.txtCar.AcceptsReturn = True
		Me.txtCar.BackColor = System.Drawing.SystemColors.Window
		Me.txtCar.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtCar.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtCar.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtCar.Location = New System.Drawing.Point(81, 51)
		Me.txtCar.MaxLength = 8
		Me.txtCar.Name = "txtCar"
		Me.txtCar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtCar.Size = New System.Drawing.Size(144, 20)
		Me.txtCar.TabIndex = 17
		'
		'txtDriver
		'
		Me.txtDriver.AcceptsReturn = True
		Me.txtDriver.BackColor = System.Drawing.SystemColors.Window
		Me.txtDriver.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDriver.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDriver.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDriver.Location = New System.Drawing.Point(81, 23)
		Me.txtDriver.MaxLength = 16
		Me.txtDriver.Name = "txtDriver"
		Me.txtDriver.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDriver.Size = New System.Drawing.Size(183, 20)
		Me.txtDriver.TabIndex = 16
		'
		'lblCar
		'
		Me.lblCar.BackColor = System.Drawing.Color.Transparent
		Me.lblCar.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCar.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCar.Location = New System.Drawing.Point(10, 54)
		Me.lblCar.Name = "lblCar"
		Me.lblCar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCar.Size = New System.Drawing.Size(67, 17)
		Me.lblCar.TabIndex = 22
		Me.lblCar.Text = "&Car Name :"
		'
		'lblDriver
		'
		Me.lblDriver.BackColor = System.Drawing.Color.Transparent
		Me.lblDriver.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblDriver.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDriver.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDriver.Location = New System.Drawing.Point(10, 26)
		Me.lblDriver.Name = "lblDriver"
		Me.lblDriver.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblDriver.Size = New System.Drawing.Size(49, 17)
		Me.lblDriver.TabIndex = 20
		Me.lblDriver.Text = "&Driver :"
		'
		'_fraTrack_1
		'
		Me._fraTrack_1.BackColor = System.Drawing.Color.Transparent
		Me._fraTrack_1.Controls.Add(Me.txtLength)
		Me._fraTrack_1.Controls.Add(Me.txtMask)
		Me._fraTrack_1.Controls.Add(Me.txtName)
		Me._fraTrack_1.Controls.Add(Me.lblTrack)
		Me._fraTrack_1.Controls.Add(Me.lblMask)
		Me._fraTrack_1.Controls.Add(Me.lblName)
		Me._fraTrack_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraTrack_1.ForeColor = System.Drawing.SystemColors.Highlight
		Me._fraTrack_1.Location = New System.Drawing.Point(17, 14)
		Me._fraTrack_1.Name = "_fraTrack_1"
		Me._fraTrack_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraTrack_1.Size = New System.Drawing.Size(300, 114)
		Me._fraTrack_1.TabIndex = 18
		Me._fraTrack_1.TabStop = False
		Me._fraTrack_1.Text = "Track"
		'
		'txtLength
		'
		Me.txtLength.AcceptsReturn = True
		Me.txtLength.BackColor = System.Drawing.SystemColors.Window
		Me.txtLength.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLength.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtLength.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLength.Location = New System.Drawing.Point(153, 48)
		Me.txtLength.MaxLength = 0
		Me.txtLength.Name = "txtLength"
		Me.txtLength.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLength.Size = New System.Drawing.Size(75, 20)
		Me.txtLength.TabIndex = 5
		Me.txtLength.Text = "Text1"
		'
		'txtMask
		'
		Me.txtMask.AcceptsReturn = True
		Me.txtMask.BackColor = System.Drawing.SystemColors.Window
		Me.txtMask.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtMask.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtMask.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtMask.Location = New System.Drawing.Point(153, 78)
		Me.txtMask.MaxLength = 0
		Me.txtMask.Name = "txtMask"
		Me.txtMask.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtMask.Size = New System.Drawing.Size(75, 20)
		Me.txtMask.TabIndex = 6
		Me.txtMask.Text = "Text1"
		'
		'txtName
		'
		Me.txtName.AcceptsReturn = True
		Me.txtName.BackColor = System.Drawing.SystemColors.Window
		Me.txtName.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtName.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtName.Location = New System.Drawing.Point(56, 19)
		Me.txtName.MaxLength = 16
		Me.txtName.Name = "txtName"
		Me.txtName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtName.Size = New System.Drawing.Size(199, 20)
		Me.txtName.TabIndex = 4
		'
		'lblTrack
		'
		Me.lblTrack.BackColor = System.Drawing.Color.Transparent
		Me.lblTrack.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTrack.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTrack.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTrack.Location = New System.Drawing.Point(10, 52)
		Me.lblTrack.Name = "lblTrack"
		Me.lblTrack.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTrack.Size = New System.Drawing.Size(123, 17)
		Me.lblTrack.TabIndex = 14
		Me.lblTrack.Text = "&Track Length (mile) :"
		'
		'lblMask
		'
		Me.lblMask.BackColor = System.Drawing.Color.Transparent
		Me.lblMask.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblMask.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblMask.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblMask.Location = New System.Drawing.Point(10, 78)
		Me.lblMask.Name = "lblMask"
		Me.lblMask.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblMask.Size = New System.Drawing.Size(123, 17)
		Me.lblMask.TabIndex = 13
		Me.lblMask.Text = "&Beacon Mask (sec) :"
		'
		'lblName
		'
		Me.lblName.BackColor = System.Drawing.Color.Transparent
		Me.lblName.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblName.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblName.Location = New System.Drawing.Point(10, 21)
		Me.lblName.Name = "lblName"
		Me.lblName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblName.Size = New System.Drawing.Size(41, 17)
		Me.lblName.TabIndex = 10
		Me.lblName.Text = "&Name :"
		'
		'TabPage4
		'
		Me.TabPage4.Controls.Add(Me.GroupBox4)
		Me.TabPage4.Controls.Add(Me.GroupBox3)
		Me.TabPage4.Location = New System.Drawing.Point(4, 23)
		Me.TabPage4.Name = "TabPage4"
		Me.TabPage4.Size = New System.Drawing.Size(332, 430)
		Me.TabPage4.TabIndex = 3
		Me.TabPage4.Text = "Weather"
		Me.TabPage4.UseVisualStyleBackColor = True
		'
		'GroupBox4
		'
		Me.GroupBox4.Controls.Add(Me.Label7)
		Me.GroupBox4.Controls.Add(Me.txtWater)
		Me.GroupBox4.Controls.Add(Me.Label6)
		Me.GroupBox4.Controls.Add(Me.txtDew)
		Me.GroupBox4.Controls.Add(Me.txtPv)
		Me.GroupBox4.Controls.Add(Me.Label8)
		Me.GroupBox4.Controls.Add(Me.Label9)
		Me.GroupBox4.Controls.Add(Me.Label10)
		Me.GroupBox4.Controls.Add(Me.txtDensity)
		Me.GroupBox4.Controls.Add(Me.txtPd)
		Me.GroupBox4.Controls.Add(Me.txtCorr)
		Me.GroupBox4.Controls.Add(Me.Label11)
		Me.GroupBox4.ForeColor = System.Drawing.SystemColors.Highlight
		Me.GroupBox4.Location = New System.Drawing.Point(17, 195)
		Me.GroupBox4.Name = "GroupBox4"
		Me.GroupBox4.Size = New System.Drawing.Size(294, 210)
		Me.GroupBox4.TabIndex = 20
		Me.GroupBox4.TabStop = False
		Me.GroupBox4.Text = "Output"
		'
		'Label7
		'
		Me.Label7.BackColor = System.Drawing.Color.Transparent
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(10, 108)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.Size = New System.Drawing.Size(121, 17)
		Me.Label7.TabIndex = 32
		Me.Label7.Text = "Water Grains (g/m3) :"
		'
		'txtWater
		'
		Me.txtWater.AcceptsReturn = True
		Me.txtWater.BackColor = System.Drawing.SystemColors.Window
		Me.txtWater.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtWater.Enabled = False
		Me.txtWater.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtWater.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtWater.Location = New System.Drawing.Point(195, 108)
		Me.txtWater.MaxLength = 0
		Me.txtWater.Name = "txtWater"
		Me.txtWater.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtWater.Size = New System.Drawing.Size(79, 20)
		Me.txtWater.TabIndex = 31
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.Color.Transparent
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(10, 82)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(121, 17)
		Me.Label6.TabIndex = 30
		Me.Label6.Text = "&Dew Point (deg F) :"
		'
		'txtDew
		'
		Me.txtDew.AcceptsReturn = True
		Me.txtDew.BackColor = System.Drawing.SystemColors.Window
		Me.txtDew.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDew.Enabled = False
		Me.txtDew.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDew.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDew.Location = New System.Drawing.Point(195, 80)
		Me.txtDew.MaxLength = 0
		Me.txtDew.Name = "txtDew"
		Me.txtDew.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDew.Size = New System.Drawing.Size(79, 20)
		Me.txtDew.TabIndex = 29
		'
		'txtPv
		'
		Me.txtPv.Enabled = False
		Me.txtPv.Location = New System.Drawing.Point(195, 26)
		Me.txtPv.Name = "txtPv"
		Me.txtPv.Size = New System.Drawing.Size(79, 20)
		Me.txtPv.TabIndex = 14
		'
		'Label8
		'
		Me.Label8.AutoSize = True
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(10, 26)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(118, 14)
		Me.Label8.TabIndex = 13
		Me.Label8.Text = "Vapor Pressure (In Hg)"
		'
		'Label9
		'
		Me.Label9.AutoSize = True
		Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label9.Location = New System.Drawing.Point(10, 166)
		Me.Label9.Name = "Label9"
		Me.Label9.Size = New System.Drawing.Size(111, 14)
		Me.Label9.TabIndex = 20
		Me.Label9.Text = "Density Altitude (feet)"
		'
		'Label10
		'
		Me.Label10.AutoSize = True
		Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label10.Location = New System.Drawing.Point(9, 54)
		Me.Label10.Name = "Label10"
		Me.Label10.Size = New System.Drawing.Size(122, 14)
		Me.Label10.TabIndex = 15
		Me.Label10.Text = "Dry Air Pressure (In Hg)"
		'
		'txtDensity
		'
		Me.txtDensity.Enabled = False
		Me.txtDensity.Location = New System.Drawing.Point(195, 166)
		Me.txtDensity.Name = "txtDensity"
		Me.txtDensity.Size = New System.Drawing.Size(79, 20)
		Me.txtDensity.TabIndex = 19
		'
		'txtPd
		'
		Me.txtPd.Enabled = False
		Me.txtPd.Location = New System.Drawing.Point(195, 52)
		Me.txtPd.Name = "txtPd"
		Me.txtPd.Size = New System.Drawing.Size(79, 20)
		Me.txtPd.TabIndex = 16
		'
		'txtCorr
		'
		Me.txtCorr.Enabled = False
		Me.txtCorr.Location = New System.Drawing.Point(195, 136)
		Me.txtCorr.Name = "txtCorr"
		Me.txtCorr.Size = New System.Drawing.Size(79, 20)
		Me.txtCorr.TabIndex = 18
		'
		'Label11
		'
		Me.Label11.AutoSize = True
		Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label11.Location = New System.Drawing.Point(10, 136)
		Me.Label11.Name = "Label11"
		Me.Label11.Size = New System.Drawing.Size(91, 14)
		Me.Label11.TabIndex = 17
		Me.Label11.Text = "Correction Factor"
		'
		'GroupBox3
		'
		Me.GroupBox3.Controls.Add(Me.Label5)
		Me.GroupBox3.Controls.Add(Me.txtBarometer)
		Me.GroupBox3.Controls.Add(Me.Label3)
		Me.GroupBox3.Controls.Add(Me.txtTemp)
		Me.GroupBox3.Controls.Add(Me.Label4)
		Me.GroupBox3.Controls.Add(Me.txtHumidity)
		Me.GroupBox3.Controls.Add(Me.Label1)
		Me.GroupBox3.Controls.Add(Me.txtConditions)
		Me.GroupBox3.Controls.Add(Me.Label2)
		Me.GroupBox3.Controls.Add(Me.txtWind)
		Me.GroupBox3.ForeColor = System.Drawing.SystemColors.Highlight
		Me.GroupBox3.Location = New System.Drawing.Point(17, 14)
		Me.GroupBox3.Name = "GroupBox3"
		Me.GroupBox3.Size = New System.Drawing.Size(294, 173)
		Me.GroupBox3.TabIndex = 19
		Me.GroupBox3.TabStop = False
		Me.GroupBox3.Text = "Weather"
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.Color.Transparent
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(10, 138)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(121, 17)
		Me.Label5.TabIndex = 26
		Me.Label5.Text = "&Barometer (In Hg) :"
		'
		'txtBarometer
		'
		Me.txtBarometer.AcceptsReturn = True
		Me.txtBarometer.BackColor = System.Drawing.SystemColors.Window
		Me.txtBarometer.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtBarometer.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtBarometer.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBarometer.Location = New System.Drawing.Point(195, 138)
		Me.txtBarometer.MaxLength = 0
		Me.txtBarometer.Name = "txtBarometer"
		Me.txtBarometer.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtBarometer.Size = New System.Drawing.Size(79, 20)
		Me.txtBarometer.TabIndex = 23
		Me.txtBarometer.Text = "Text1"
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.Color.Transparent
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(10, 82)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(132, 17)
		Me.Label3.TabIndex = 22
		Me.Label3.Text = "&Air Temperature (deg F) :"
		'
		'txtTemp
		'
		Me.txtTemp.AcceptsReturn = True
		Me.txtTemp.BackColor = System.Drawing.SystemColors.Window
		Me.txtTemp.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTemp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtTemp.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTemp.Location = New System.Drawing.Point(195, 82)
		Me.txtTemp.MaxLength = 0
		Me.txtTemp.Name = "txtTemp"
		Me.txtTemp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTemp.Size = New System.Drawing.Size(79, 20)
		Me.txtTemp.TabIndex = 19
		Me.txtTemp.Text = "Text1"
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.Color.Transparent
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(9, 110)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(122, 17)
		Me.Label4.TabIndex = 21
		Me.Label4.Text = "&Rel. Humidity (%) :"
		'
		'txtHumidity
		'
		Me.txtHumidity.AcceptsReturn = True
		Me.txtHumidity.BackColor = System.Drawing.SystemColors.Window
		Me.txtHumidity.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtHumidity.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtHumidity.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtHumidity.Location = New System.Drawing.Point(195, 110)
		Me.txtHumidity.MaxLength = 0
		Me.txtHumidity.Name = "txtHumidity"
		Me.txtHumidity.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtHumidity.Size = New System.Drawing.Size(79, 20)
		Me.txtHumidity.TabIndex = 20
		Me.txtHumidity.Text = "Text1"
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(10, 29)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(98, 17)
		Me.Label1.TabIndex = 18
		Me.Label1.Text = "&Conditions :"
		'
		'txtConditions
		'
		Me.txtConditions.AcceptsReturn = True
		Me.txtConditions.BackColor = System.Drawing.SystemColors.Window
		Me.txtConditions.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtConditions.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtConditions.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtConditions.Location = New System.Drawing.Point(123, 24)
		Me.txtConditions.MaxLength = 32
		Me.txtConditions.Name = "txtConditions"
		Me.txtConditions.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtConditions.Size = New System.Drawing.Size(151, 20)
		Me.txtConditions.TabIndex = 15
		Me.txtConditions.Text = "Text1"
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(10, 53)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(98, 17)
		Me.Label2.TabIndex = 17
		Me.Label2.Text = "&Wind :"
		'
		'txtWind
		'
		Me.txtWind.AcceptsReturn = True
		Me.txtWind.BackColor = System.Drawing.SystemColors.Window
		Me.txtWind.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtWind.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtWind.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtWind.Location = New System.Drawing.Point(123, 52)
		Me.txtWind.MaxLength = 8
		Me.txtWind.Name = "txtWind"
		Me.txtWind.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtWind.Size = New System.Drawing.Size(151, 20)
		Me.txtWind.TabIndex = 16
		Me.txtWind.Text = "Text1"
		'
		'TabPage5
		'
		Me.TabPage5.Controls.Add(Me.GroupBox6)
		Me.TabPage5.Controls.Add(Me.GroupBox5)
		Me.TabPage5.Location = New System.Drawing.Point(4, 23)
		Me.TabPage5.Name = "TabPage5"
		Me.TabPage5.Size = New System.Drawing.Size(332, 430)
		Me.TabPage5.TabIndex = 4
		Me.TabPage5.Text = "Vehicle"
		Me.TabPage5.UseVisualStyleBackColor = True
		'
		'GroupBox6
		'
		Me.GroupBox6.Controls.Add(Me.Label23)
		Me.GroupBox6.Controls.Add(Me.txtRR)
		Me.GroupBox6.Controls.Add(Me.Label14)
		Me.GroupBox6.Controls.Add(Me.txtLR)
		Me.GroupBox6.Controls.Add(Me.Label21)
		Me.GroupBox6.Controls.Add(Me.txtRF)
		Me.GroupBox6.Controls.Add(Me.Label22)
		Me.GroupBox6.Controls.Add(Me.txtLF)
		Me.GroupBox6.ForeColor = System.Drawing.SystemColors.Highlight
		Me.GroupBox6.Location = New System.Drawing.Point(17, 277)
		Me.GroupBox6.Name = "GroupBox6"
		Me.GroupBox6.Size = New System.Drawing.Size(294, 136)
		Me.GroupBox6.TabIndex = 21
		Me.GroupBox6.TabStop = False
		Me.GroupBox6.Text = "Ride Heights"
		'
		'Label23
		'
		Me.Label23.BackColor = System.Drawing.Color.Transparent
		Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label23.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label23.Location = New System.Drawing.Point(10, 105)
		Me.Label23.Name = "Label23"
		Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label23.Size = New System.Drawing.Size(121, 17)
		Me.Label23.TabIndex = 42
		Me.Label23.Text = "Right Rear :"
		'
		'txtRR
		'
		Me.txtRR.AcceptsReturn = True
		Me.txtRR.BackColor = System.Drawing.SystemColors.Window
		Me.txtRR.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtRR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtRR.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtRR.Location = New System.Drawing.Point(195, 105)
		Me.txtRR.MaxLength = 0
		Me.txtRR.Name = "txtRR"
		Me.txtRR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtRR.Size = New System.Drawing.Size(79, 20)
		Me.txtRR.TabIndex = 41
		Me.txtRR.Text = "Text1"
		'
		'Label14
		'
		Me.Label14.BackColor = System.Drawing.Color.Transparent
		Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label14.Location = New System.Drawing.Point(11, 78)
		Me.Label14.Name = "Label14"
		Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label14.Size = New System.Drawing.Size(121, 17)
		Me.Label14.TabIndex = 40
		Me.Label14.Text = "Left Rear :"
		'
		'txtLR
		'
		Me.txtLR.AcceptsReturn = True
		Me.txtLR.BackColor = System.Drawing.SystemColors.Window
		Me.txtLR.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtLR.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLR.Location = New System.Drawing.Point(196, 76)
		Me.txtLR.MaxLength = 0
		Me.txtLR.Name = "txtLR"
		Me.txtLR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLR.Size = New System.Drawing.Size(79, 20)
		Me.txtLR.TabIndex = 39
		Me.txtLR.Text = "Text1"
		'
		'Label21
		'
		Me.Label21.BackColor = System.Drawing.Color.Transparent
		Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label21.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label21.Location = New System.Drawing.Point(10, 50)
		Me.Label21.Name = "Label21"
		Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label21.Size = New System.Drawing.Size(122, 17)
		Me.Label21.TabIndex = 38
		Me.Label21.Text = "&Right Front :"
		'
		'txtRF
		'
		Me.txtRF.AcceptsReturn = True
		Me.txtRF.BackColor = System.Drawing.SystemColors.Window
		Me.txtRF.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtRF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtRF.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtRF.Location = New System.Drawing.Point(196, 48)
		Me.txtRF.MaxLength = 0
		Me.txtRF.Name = "txtRF"
		Me.txtRF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtRF.Size = New System.Drawing.Size(79, 20)
		Me.txtRF.TabIndex = 37
		Me.txtRF.Text = "Text1"
		'
		'Label22
		'
		Me.Label22.BackColor = System.Drawing.Color.Transparent
		Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label22.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label22.Location = New System.Drawing.Point(10, 24)
		Me.Label22.Name = "Label22"
		Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label22.Size = New System.Drawing.Size(121, 17)
		Me.Label22.TabIndex = 36
		Me.Label22.Text = "&Left Front :"
		'
		'txtLF
		'
		Me.txtLF.AcceptsReturn = True
		Me.txtLF.BackColor = System.Drawing.SystemColors.Window
		Me.txtLF.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtLF.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLF.Location = New System.Drawing.Point(195, 20)
		Me.txtLF.MaxLength = 0
		Me.txtLF.Name = "txtLF"
		Me.txtLF.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLF.Size = New System.Drawing.Size(79, 20)
		Me.txtLF.TabIndex = 35
		Me.txtLF.Text = "Text1"
		'
		'GroupBox5
		'
		Me.GroupBox5.Controls.Add(Me.Label19)
		Me.GroupBox5.Controls.Add(Me.txtRear)
		Me.GroupBox5.Controls.Add(Me.Label20)
		Me.GroupBox5.Controls.Add(Me.txtFront)
		Me.GroupBox5.Controls.Add(Me.Label17)
		Me.GroupBox5.Controls.Add(Me.txtTireSet)
		Me.GroupBox5.Controls.Add(Me.Label18)
		Me.GroupBox5.Controls.Add(Me.txtTires)
		Me.GroupBox5.Controls.Add(Me.Label12)
		Me.GroupBox5.Controls.Add(Me.txtWheelbase)
		Me.GroupBox5.Controls.Add(Me.Label13)
		Me.GroupBox5.Controls.Add(Me.txtTrack)
		Me.GroupBox5.Controls.Add(Me.Label15)
		Me.GroupBox5.Controls.Add(Me.txtChassis)
		Me.GroupBox5.Controls.Add(Me.Label16)
		Me.GroupBox5.Controls.Add(Me.txtWeight)
		Me.GroupBox5.ForeColor = System.Drawing.SystemColors.Highlight
		Me.GroupBox5.Location = New System.Drawing.Point(17, 14)
		Me.GroupBox5.Name = "GroupBox5"
		Me.GroupBox5.Size = New System.Drawing.Size(294, 255)
		Me.GroupBox5.TabIndex = 20
		Me.GroupBox5.TabStop = False
		Me.GroupBox5.Text = "Vehicle"
		'
		'Label19
		'
		Me.Label19.BackColor = System.Drawing.Color.Transparent
		Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label19.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label19.Location = New System.Drawing.Point(11, 220)
		Me.Label19.Name = "Label19"
		Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label19.Size = New System.Drawing.Size(121, 17)
		Me.Label19.TabIndex = 34
		Me.Label19.Text = "&Rear Diameter :"
		'
		'txtRear
		'
		Me.txtRear.AcceptsReturn = True
		Me.txtRear.BackColor = System.Drawing.SystemColors.Window
		Me.txtRear.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtRear.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtRear.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtRear.Location = New System.Drawing.Point(196, 220)
		Me.txtRear.MaxLength = 0
		Me.txtRear.Name = "txtRear"
		Me.txtRear.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtRear.Size = New System.Drawing.Size(79, 20)
		Me.txtRear.TabIndex = 33
		Me.txtRear.Text = "Text1"
		'
		'Label20
		'
		Me.Label20.BackColor = System.Drawing.Color.Transparent
		Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label20.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label20.Location = New System.Drawing.Point(10, 192)
		Me.Label20.Name = "Label20"
		Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label20.Size = New System.Drawing.Size(122, 17)
		Me.Label20.TabIndex = 32
		Me.Label20.Text = "&Front Diameter :"
		'
		'txtFront
		'
		Me.txtFront.AcceptsReturn = True
		Me.txtFront.BackColor = System.Drawing.SystemColors.Window
		Me.txtFront.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFront.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtFront.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFront.Location = New System.Drawing.Point(196, 192)
		Me.txtFront.MaxLength = 0
		Me.txtFront.Name = "txtFront"
		Me.txtFront.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFront.Size = New System.Drawing.Size(79, 20)
		Me.txtFront.TabIndex = 31
		Me.txtFront.Text = "Text1"
		'
		'Label17
		'
		Me.Label17.BackColor = System.Drawing.Color.Transparent
		Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label17.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label17.Location = New System.Drawing.Point(10, 164)
		Me.Label17.Name = "Label17"
		Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label17.Size = New System.Drawing.Size(121, 17)
		Me.Label17.TabIndex = 30
		Me.Label17.Text = "&Tire Set :"
		'
		'txtTireSet
		'
		Me.txtTireSet.AcceptsReturn = True
		Me.txtTireSet.BackColor = System.Drawing.SystemColors.Window
		Me.txtTireSet.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTireSet.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtTireSet.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTireSet.Location = New System.Drawing.Point(195, 164)
		Me.txtTireSet.MaxLength = 0
		Me.txtTireSet.Name = "txtTireSet"
		Me.txtTireSet.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTireSet.Size = New System.Drawing.Size(79, 20)
		Me.txtTireSet.TabIndex = 29
		Me.txtTireSet.Text = "Text1"
		'
		'Label18
		'
		Me.Label18.BackColor = System.Drawing.Color.Transparent
		Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label18.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label18.Location = New System.Drawing.Point(9, 136)
		Me.Label18.Name = "Label18"
		Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label18.Size = New System.Drawing.Size(99, 17)
		Me.Label18.TabIndex = 28
		Me.Label18.Text = "&Tires :"
		'
		'txtTires
		'
		Me.txtTires.AcceptsReturn = True
		Me.txtTires.BackColor = System.Drawing.SystemColors.Window
		Me.txtTires.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTires.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtTires.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTires.Location = New System.Drawing.Point(123, 136)
		Me.txtTires.MaxLength = 8
		Me.txtTires.Name = "txtTires"
		Me.txtTires.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTires.Size = New System.Drawing.Size(151, 20)
		Me.txtTires.TabIndex = 27
		Me.txtTires.Text = "Text1"
		'
		'Label12
		'
		Me.Label12.BackColor = System.Drawing.Color.Transparent
		Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label12.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label12.Location = New System.Drawing.Point(10, 108)
		Me.Label12.Name = "Label12"
		Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label12.Size = New System.Drawing.Size(121, 17)
		Me.Label12.TabIndex = 26
		Me.Label12.Text = "&Wheelbase :"
		'
		'txtWheelbase
		'
		Me.txtWheelbase.AcceptsReturn = True
		Me.txtWheelbase.BackColor = System.Drawing.SystemColors.Window
		Me.txtWheelbase.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtWheelbase.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtWheelbase.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtWheelbase.Location = New System.Drawing.Point(195, 108)
		Me.txtWheelbase.MaxLength = 0
		Me.txtWheelbase.Name = "txtWheelbase"
		Me.txtWheelbase.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtWheelbase.Size = New System.Drawing.Size(79, 20)
		Me.txtWheelbase.TabIndex = 23
		Me.txtWheelbase.Text = "Text1"
		'
		'Label13
		'
		Me.Label13.BackColor = System.Drawing.Color.Transparent
		Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label13.Location = New System.Drawing.Point(10, 78)
		Me.Label13.Name = "Label13"
		Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label13.Size = New System.Drawing.Size(132, 17)
		Me.Label13.TabIndex = 22
		Me.Label13.Text = "&Track :"
		'
		'txtTrack
		'
		Me.txtTrack.AcceptsReturn = True
		Me.txtTrack.BackColor = System.Drawing.SystemColors.Window
		Me.txtTrack.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTrack.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtTrack.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTrack.Location = New System.Drawing.Point(195, 78)
		Me.txtTrack.MaxLength = 0
		Me.txtTrack.Name = "txtTrack"
		Me.txtTrack.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTrack.Size = New System.Drawing.Size(79, 20)
		Me.txtTrack.TabIndex = 19
		Me.txtTrack.Text = "Text1"
		'
		'Label15
		'
		Me.Label15.BackColor = System.Drawing.Color.Transparent
		Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label15.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label15.Location = New System.Drawing.Point(10, 24)
		Me.Label15.Name = "Label15"
		Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label15.Size = New System.Drawing.Size(98, 17)
		Me.Label15.TabIndex = 18
		Me.Label15.Text = "&Chassis :"
		'
		'txtChassis
		'
		Me.txtChassis.AcceptsReturn = True
		Me.txtChassis.BackColor = System.Drawing.SystemColors.Window
		Me.txtChassis.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtChassis.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtChassis.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtChassis.Location = New System.Drawing.Point(123, 20)
		Me.txtChassis.MaxLength = 16
		Me.txtChassis.Name = "txtChassis"
		Me.txtChassis.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtChassis.Size = New System.Drawing.Size(151, 20)
		Me.txtChassis.TabIndex = 15
		Me.txtChassis.Text = "Text1"
		'
		'Label16
		'
		Me.Label16.BackColor = System.Drawing.Color.Transparent
		Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label16.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label16.Location = New System.Drawing.Point(10, 49)
		Me.Label16.Name = "Label16"
		Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label16.Size = New System.Drawing.Size(98, 17)
		Me.Label16.TabIndex = 17
		Me.Label16.Text = "&Weight :"
		'
		'txtWeight
		'
		Me.txtWeight.AcceptsReturn = True
		Me.txtWeight.BackColor = System.Drawing.SystemColors.Window
		Me.txtWeight.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtWeight.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtWeight.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtWeight.Location = New System.Drawing.Point(195, 48)
		Me.txtWeight.MaxLength = 8
		Me.txtWeight.Name = "txtWeight"
		Me.txtWeight.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtWeight.Size = New System.Drawing.Size(79, 20)
		Me.txtWeight.TabIndex = 16
		Me.txtWeight.Text = "Text1"
		'
		'cmdHelp
		'
		Me.cmdHelp.BackColor = System.Drawing.SystemColors.Control
		Me.cmdHelp.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdHelp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdHelp.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdHelp.Location = New System.Drawing.Point(367, 105)
		Me.cmdHelp.Name = "cmdHelp"
		Me.cmdHelp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdHelp.Size = New System.Drawing.Size(75, 23)
		Me.cmdHelp.TabIndex = 35
		Me.cmdHelp.Text = "Help"
		Me.cmdHelp.UseVisualStyleBackColor = True
		'
		'StatusStrip1
		'
		Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusLabel1, Me.StatusLabel2, Me.StatusLabel3})
		Me.StatusStrip1.Location = New System.Drawing.Point(0, 484)
		Me.StatusStrip1.Name = "StatusStrip1"
		Me.StatusStrip1.Size = New System.Drawing.Size(457, 24)
		Me.StatusStrip1.TabIndex = 36
		Me.StatusStrip1.Text = "StatusStrip1"
		'
		'StatusLabel1
		'
		Me.StatusLabel1.AutoSize = False
		Me.StatusLabel1.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
		Me.StatusLabel1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.StatusLabel1.Name = "StatusLabel1"
		Me.StatusLabel1.Size = New System.Drawing.Size(100, 19)
		Me.StatusLabel1.Text = "Channels"
		Me.StatusLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'StatusLabel2
		'
		Me.StatusLabel2.AutoSize = False
		Me.StatusLabel2.BorderStyle = System.Windows.Forms.Border3DStyle.RaisedInner
		Me.StatusLabel2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.StatusLabel2.Name = "StatusLabel2"
		Me.StatusLabel2.Size = New System.Drawing.Size(175, 19)
		Me.StatusLabel2.Text = "Logging"
		Me.StatusLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'StatusLabel3
		'
		Me.StatusLabel3.Name = "StatusLabel3"
		Me.StatusLabel3.Size = New System.Drawing.Size(167, 19)
		Me.StatusLabel3.Spring = True
		Me.StatusLabel3.Text = "Bandwidth"
		Me.StatusLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'cmdImport
		'
		Me.cmdImport.BackColor = System.Drawing.SystemColors.Control
		Me.cmdImport.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdImport.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdImport.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdImport.Location = New System.Drawing.Point(367, 134)
		Me.cmdImport.Name = "cmdImport"
		Me.cmdImport.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdImport.Size = New System.Drawing.Size(75, 23)
		Me.cmdImport.TabIndex = 37
		Me.cmdImport.Text = "Import"
		Me.cmdImport.UseVisualStyleBackColor = True
		Me.cmdImport.Visible = False
		'
		'frmLogTable
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton = Me.cmdCancel
		Me.ClientSize = New System.Drawing.Size(457, 508)
		Me.Controls.Add(Me.cmdImport)
		Me.Controls.Add(Me.StatusStrip1)
		Me.Controls.Add(Me.cmdHelp)
		Me.Controls.Add(Me.tabLogger)
		Me.Controls.Add(Me.cmdCancel)
		Me.Controls.Add(Me.cmdOK)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(171, 100)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmLogTable"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Logger Setup"
		Me.tabLogger.ResumeLayout(False)
		Me.TabPage1.ResumeLayout(False)
		CType(Me.DGMaps, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ContextMenuStrip1.ResumeLayout(False)
		Me.TabPage2.ResumeLayout(False)
		Me.fraSwitch.ResumeLayout(False)
		Me.fraStop.ResumeLayout(False)
		Me.fraStop.PerformLayout()
		Me.fraStart.ResumeLayout(False)
		Me.fraStart.PerformLayout()
		Me.TabPage3.ResumeLayout(False)
		Me.GroupBox7.ResumeLayout(False)
		Me.GroupBox7.PerformLayout()
		Me.GroupBox2.ResumeLayout(False)
		Me.GroupBox2.PerformLayout()
		Me.GroupBox1.ResumeLayout(False)
		Me.GroupBox1.PerformLayout()
		Me._fraTrack_1.ResumeLayout(False)
		Me._fraTrack_1.PerformLayout()
		Me.TabPage4.ResumeLayout(False)
		Me.GroupBox4.ResumeLayout(False)
		Me.GroupBox4.PerformLayout()
		Me.GroupBox3.ResumeLayout(False)
		Me.GroupBox3.PerformLayout()
		Me.TabPage5.ResumeLayout(False)
		Me.GroupBox6.ResumeLayout(False)
		Me.GroupBox6.PerformLayout()
		Me.GroupBox5.ResumeLayout(False)
		Me.GroupBox5.PerformLayout()
		Me.StatusStrip1.ResumeLayout(False)
		Me.StatusStrip1.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub

End Class
