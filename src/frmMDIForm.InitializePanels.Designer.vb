Partial Class frmMDIForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMDIForm))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.mnuCopyMap.Size = New System.Drawing.Size(130, 22)
        Me.mnuCopyMap.Text = "&Copy"
        Me.mnuPasteMap.Enabled = False
        Me.mnuPasteMap.Image = CType(resources.GetObject("mnuPasteMap.Image"), System.Drawing.Image)
        Me.mnuPasteMap.Name = "mnuPasteMap"
        Me.mnuPasteMap.Size = New System.Drawing.Size(130, 22)
        Me.mnuPasteMap.Text = "&Paste"
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(127, 6)
        Me.mnuMapSecurity.Name = "mnuMapSecurity"
        Me.mnuMapSecurity.Size = New System.Drawing.Size(130, 22)
        Me.mnuMapSecurity.Text = "Protected"
        Me.ToolStripSeparator49.Name = "ToolStripSeparator49"
        Me.ToolStripSeparator49.Size = New System.Drawing.Size(127, 6)
        Me.mnuCloseMap.Image = My.Resources.Resources.delete
        Me.mnuCloseMap.Name = "mnuCloseMap"
        Me.mnuCloseMap.Size = New System.Drawing.Size(130, 22)
        Me.mnuCloseMap.Text = "&Close"
        Me.EditConstants.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpenConstant, Me.ToolStripSeparator8, Me.mnuCopyConst, Me.mnuPasteConst, Me.ToolStripSeparator9, Me.mnuConstantSecurity, Me.ToolStripSeparator50, Me.mnuCloseConst})
        Me.EditConstants.Name = "EditConstants"
        Me.EditConstants.Size = New System.Drawing.Size(160, 132)
        Me.mnuOpenConstant.Name = "mnuOpenConstant"
        Me.mnuOpenConstant.Size = New System.Drawing.Size(159, 22)
        Me.mnuOpenConstant.Text = "&Open Constants"
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(156, 6)
        Me.mnuCopyConst.Image = CType(resources.GetObject("mnuCopyConst.Image"), System.Drawing.Image)
        Me.mnuCopyConst.Name = "mnuCopyConst"
        Me.mnuCopyConst.Size = New System.Drawing.Size(159, 22)
        Me.mnuCopyConst.Text = "&Copy"
        Me.mnuPasteConst.Enabled = False
        Me.mnuPasteConst.Image = CType(resources.GetObject("mnuPasteConst.Image"), System.Drawing.Image)
        Me.mnuPasteConst.Name = "mnuPasteConst"
        Me.mnuPasteConst.Size = New System.Drawing.Size(159, 22)
        Me.mnuPasteConst.Text = "&Paste"
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(156, 6)
        Me.mnuConstantSecurity.Name = "mnuConstantSecurity"
        Me.mnuConstantSecurity.Size = New System.Drawing.Size(159, 22)
        Me.mnuConstantSecurity.Text = "Protected"
        Me.ToolStripSeparator50.Name = "ToolStripSeparator50"
        Me.ToolStripSeparator50.Size = New System.Drawing.Size(156, 6)
        Me.mnuCloseConst.Image = My.Resources.Resources.delete
        Me.mnuCloseConst.Name = "mnuCloseConst"
        Me.mnuCloseConst.Size = New System.Drawing.Size(159, 22)
        Me.mnuCloseConst.Text = "&Close"
        Me.splitMain.BackColor = System.Drawing.SystemColors.Window
        Me.splitMain.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.splitMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitMain.Location = New System.Drawing.Point(0, 49)
        Me.splitMain.Name = "splitMain"
        '
        'splitMain.Panel1
        '
        Me.splitMain.Panel1.Controls.Add(Me.SplitFolder)
        '
        'splitMain.Panel2
        '
        Me.splitMain.Panel2.Controls.Add(Me.splitMaps)
        Me.splitMain.Size = New System.Drawing.Size(1315, 549)
        Me.splitMain.SplitterDistance = 207
        Me.splitMain.SplitterWidth = 2
        Me.splitMain.TabIndex = 8
        '
        'SplitFolder
        '
        Me.SplitFolder.BackColor = System.Drawing.SystemColors.Window
        Me.SplitFolder.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitFolder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitFolder.Location = New System.Drawing.Point(0, 0)
        Me.SplitFolder.Name = "SplitFolder"
        Me.SplitFolder.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitFolder.Panel1
        '
        Me.SplitFolder.Panel1.Controls.Add(Me.tvwMaps)
        Me.SplitFolder.Panel1.Controls.Add(Me.stbFiles)
        Me.SplitFolder.Panel1.Controls.Add(Me.cboFiles)
        '
        'SplitFolder.Panel2
        '
        Me.SplitFolder.Panel2.Controls.Add(Me.DGFolder)
        Me.SplitFolder.Size = New System.Drawing.Size(207, 549)
        Me.SplitFolder.SplitterDistance = 354
        Me.SplitFolder.SplitterWidth = 2
        Me.SplitFolder.TabIndex = 4
        '
        'tvwMaps
        '
        Me.tvwMaps.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvwMaps.HideSelection = False
        Me.tvwMaps.ImageIndex = 0
        Me.tvwMaps.ImageList = Me.ImageList2
        Me.tvwMaps.Location = New System.Drawing.Point(0, 21)
        Me.tvwMaps.Name = "tvwMaps"
        Me.tvwMaps.SelectedImageIndex = 0
        Me.tvwMaps.ShowRootLines = False
        Me.tvwMaps.Size = New System.Drawing.Size(203, 307)
        Me.tvwMaps.TabIndex = 2
        '
        'stbFiles
        '
        Me.stbFiles.BackColor = System.Drawing.SystemColors.Control
        Me.stbFiles.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.stbFiles.Location = New System.Drawing.Point(0, 328)
        Me.stbFiles.Name = "stbFiles"
        Me.stbFiles.Size = New System.Drawing.Size(203, 22)
        Me.stbFiles.TabIndex = 15
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.ToolStripStatusLabel1.Margin = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(188, 20)
        Me.ToolStripStatusLabel1.Spring = True
        Me.ToolStripStatusLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboFiles
        '
        Me.cboFiles.Dock = System.Windows.Forms.DockStyle.Top
        Me.cboFiles.FormattingEnabled = True
        Me.cboFiles.Location = New System.Drawing.Point(0, 0)
        Me.cboFiles.Name = "cboFiles"
        Me.cboFiles.Size = New System.Drawing.Size(203, 21)
        Me.cboFiles.TabIndex = 1
        '
        'DGFolder
        '
        Me.DGFolder.AllowUserToAddRows = False
        Me.DGFolder.AllowUserToDeleteRows = False
        Me.DGFolder.AllowUserToResizeColumns = False
        Me.DGFolder.AllowUserToResizeRows = False
        Me.DGFolder.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DGFolder.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DGFolder.ColumnHeadersHeight = 20
        Me.DGFolder.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGFolder.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.Column1})
        Me.DGFolder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGFolder.Location = New System.Drawing.Point(0, 0)
        Me.DGFolder.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.DGFolder.Name = "DGFolder"
        Me.DGFolder.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DGFolder.RowHeadersVisible = False
        Me.DGFolder.RowHeadersWidth = 20
        Me.DGFolder.RowTemplate.Height = 18
        Me.DGFolder.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGFolder.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGFolder.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGFolder.Size = New System.Drawing.Size(203, 189)
        Me.DGFolder.TabIndex = 13
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Type"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Width = 50
        '
        'Column1
        '
        Me.Column1.HeaderText = "Data"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 50
        '
        'splitMaps
        '
        Me.splitMaps.BackColor = System.Drawing.SystemColors.Window
        Me.splitMaps.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.splitMaps.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitMaps.Location = New System.Drawing.Point(0, 0)
        Me.splitMaps.Name = "splitMaps"
        Me.splitMaps.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'splitMaps.Panel1
        '
        Me.splitMaps.Panel1.BackColor = System.Drawing.SystemColors.Window
        Me.splitMaps.Panel1.Controls.Add(Me.SplitControls)
        '
        'splitMaps.Panel2
        '
        Me.splitMaps.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.splitMaps.Panel2.Controls.Add(Me.tabBottom)
        Me.splitMaps.Size = New System.Drawing.Size(1106, 549)
        Me.splitMaps.SplitterDistance = 329
        Me.splitMaps.SplitterWidth = 2
        Me.splitMaps.TabIndex = 0
        '
        'SplitControls
        '
        Me.SplitControls.BackColor = System.Drawing.SystemColors.Window
        Me.SplitControls.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitControls.Location = New System.Drawing.Point(0, 0)
        Me.SplitControls.Name = "SplitControls"
        '
        'SplitControls.Panel1
        '
        Me.SplitControls.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.SplitControls.Panel1.Controls.Add(Me.lblImport)
        Me.SplitControls.Panel1.Controls.Add(Me.lblToolTip)
        Me.SplitControls.Panel1.Controls.Add(Me.picMap)
        Me.SplitControls.Panel1.Controls.Add(Me.DGMaps)
        Me.SplitControls.Panel1.Controls.Add(Me.tabMaps)
        '
        'SplitControls.Panel2
        '
        Me.SplitControls.Panel2.Controls.Add(Me.tbsViews)
        Me.SplitControls.Panel2.Controls.Add(Me.ToolStrip2)
        Me.SplitControls.Size = New System.Drawing.Size(1106, 329)
        Me.SplitControls.SplitterDistance = 810
        Me.SplitControls.SplitterWidth = 2
        Me.SplitControls.TabIndex = 12
        '
        'lblImport
        '
        Me.lblImport.AutoSize = True
        Me.lblImport.Location = New System.Drawing.Point(220, 98)
        Me.lblImport.Name = "lblImport"
        Me.lblImport.Size = New System.Drawing.Size(36, 13)
        Me.lblImport.TabIndex = 18
        Me.lblImport.Text = "Import"
        Me.lblImport.Visible = False
        '
        'lblToolTip
        '
        Me.lblToolTip.AutoSize = True
        Me.lblToolTip.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblToolTip.Location = New System.Drawing.Point(217, 74)
        Me.lblToolTip.Name = "lblToolTip"
        Me.lblToolTip.Size = New System.Drawing.Size(41, 15)
        Me.lblToolTip.TabIndex = 17
        Me.lblToolTip.Text = "Label1"
        Me.lblToolTip.UseCompatibleTextRendering = True
        Me.lblToolTip.Visible = False
        '
        'picMap
        '
        Me.picMap.Location = New System.Drawing.Point(199, 61)
        Me.picMap.Name = "picMap"
        Me.picMap.Size = New System.Drawing.Size(134, 60)
        Me.picMap.TabIndex = 14
        Me.picMap.TabStop = False
        Me.picMap.Visible = False
        '
        'DGMaps
        '
        Me.DGMaps.AllowUserToAddRows = False
        Me.DGMaps.AllowUserToDeleteRows = False
        Me.DGMaps.AllowUserToResizeColumns = False
        Me.DGMaps.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DGMaps.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGMaps.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DGMaps.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.ActiveCaption
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGMaps.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGMaps.ColumnHeadersHeight = 20
        Me.DGMaps.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGMaps.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.XColumn})
        Me.DGMaps.EnableHeadersVisualStyles = False
        Me.DGMaps.Location = New System.Drawing.Point(35, 61)
        Me.DGMaps.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.DGMaps.Name = "DGMaps"
        Me.DGMaps.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.ActiveCaption
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.NullValue = Nothing
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGMaps.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGMaps.RowHeadersWidth = 70
        Me.DGMaps.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGMaps.RowTemplate.Height = 18
        Me.DGMaps.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGMaps.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGMaps.Size = New System.Drawing.Size(124, 60)
        Me.DGMaps.TabIndex = 12
        Me.DGMaps.Visible = False
        '
        'XColumn
        '
        Me.XColumn.HeaderText = "Data"
        Me.XColumn.Name = "XColumn"
        Me.XColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.XColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'tbsViews
        '
        Me.tbsViews.Controls.Add(Me.tabControl1)
        Me.tbsViews.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbsViews.ImageList = Me.ImageList2
        Me.tbsViews.Location = New System.Drawing.Point(0, 0)
        Me.tbsViews.Name = "tbsViews"
        Me.tbsViews.SelectedIndex = 0
        Me.tbsViews.Size = New System.Drawing.Size(290, 300)
        Me.tbsViews.TabIndex = 0
        '
        'tabControl1
        '
        Me.tabControl1.AllowDrop = True
        Me.tabControl1.BackColor = System.Drawing.SystemColors.Window
        Me.tabControl1.ImageIndex = 28
        Me.tabControl1.Location = New System.Drawing.Point(4, 23)
        Me.tabControl1.Name = "tabControl1"
        Me.tabControl1.Padding = New System.Windows.Forms.Padding(3)
        Me.tabControl1.Size = New System.Drawing.Size(282, 273)
        Me.tabControl1.TabIndex = 0
        Me.tabControl1.Text = "Main"
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton19, Me.ToolStripButton20, Me.ToolStripSeparator45, Me.ToolStripButton21, Me.ToolStripButton22, Me.ToolStripButton23, Me.ToolStripSeparator46, Me.ToolStripButton24})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 300)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(290, 25)
        Me.ToolStrip2.TabIndex = 1
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStripButton19
        '
        Me.ToolStripButton19.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton19.Image = My.Resources.Resources.new_edit
        Me.ToolStripButton19.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton19.Name = "ToolStripButton19"
        Me.ToolStripButton19.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton19.Text = "New Template"
        '
        'ToolStripButton20
        '
        Me.ToolStripButton20.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton20.Image = My.Resources.Resources.save
        Me.ToolStripButton20.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton20.Name = "ToolStripButton20"
        Me.ToolStripButton20.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton20.Text = "Save"
        '
        'ToolStripSeparator45
        '
        Me.ToolStripSeparator45.Name = "ToolStripSeparator45"
        Me.ToolStripSeparator45.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton21
        '
        Me.ToolStripButton21.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton21.Image = My.Resources.Resources.chladd
        Me.ToolStripButton21.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton21.Name = "ToolStripButton21"
        Me.ToolStripButton21.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton21.Text = "Add Channel"
        '
        'ToolStripButton22
        '
        Me.ToolStripButton22.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton22.Image = My.Resources.Resources.eventlog
        Me.ToolStripButton22.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton22.Name = "ToolStripButton22"
        Me.ToolStripButton22.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton22.Text = "Settings"
        '
        'ToolStripButton23
        '
        Me.ToolStripButton23.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton23.Image = My.Resources.Resources.print_setup
        Me.ToolStripButton23.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton23.Name = "ToolStripButton23"
        Me.ToolStripButton23.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton23.Text = "Show Grid"
        '
        'ToolStripSeparator46
        '
        Me.ToolStripSeparator46.Name = "ToolStripSeparator46"
        Me.ToolStripSeparator46.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton24
        '
        Me.ToolStripButton24.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton24.Image = My.Resources.Resources.delete
        Me.ToolStripButton24.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton24.Name = "ToolStripButton24"
        Me.ToolStripButton24.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton24.Text = "Delete"
        '
        'tabBottom
        '
        Me.tabBottom.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.tabBottom.Controls.Add(Me.tabMessage)
        Me.tabBottom.Controls.Add(Me.tabDiags)
        Me.tabBottom.Controls.Add(Me.tabLambda)
        Me.tabBottom.Controls.Add(Me.tabADC)
        Me.tabBottom.Controls.Add(Me.tabFlags)
        Me.tabBottom.Controls.Add(Me.tabMemory)
        Me.tabBottom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabBottom.ImageList = Me.ImageList1
        Me.tabBottom.Location = New System.Drawing.Point(0, 0)
        Me.tabBottom.Name = "tabBottom"
        Me.tabBottom.SelectedIndex = 0
        Me.tabBottom.Size = New System.Drawing.Size(1102, 214)
        Me.tabBottom.TabIndex = 0
        '
        'tabMessage
        '
        Me.tabMessage.BackColor = System.Drawing.SystemColors.Window
        Me.tabMessage.Controls.Add(Me.lstMessages)
        Me.tabMessage.Controls.Add(Me.ssMessage)
        Me.tabMessage.ImageIndex = 0
        Me.tabMessage.Location = New System.Drawing.Point(4, 4)
        Me.tabMessage.Name = "tabMessage"
        Me.tabMessage.Padding = New System.Windows.Forms.Padding(3)
        Me.tabMessage.Size = New System.Drawing.Size(1094, 187)
        Me.tabMessage.TabIndex = 0
        Me.tabMessage.Text = "Messages"
        '
        'lstMessages
        '
        Me.lstMessages.ContextMenuStrip = Me.Messages
        Me.lstMessages.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstMessages.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstMessages.FormattingEnabled = True
        Me.lstMessages.IntegralHeight = False
        Me.lstMessages.ItemHeight = 14
        Me.lstMessages.Location = New System.Drawing.Point(3, 25)
        Me.lstMessages.Name = "lstMessages"
        Me.lstMessages.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstMessages.Size = New System.Drawing.Size(1088, 159)
        Me.lstMessages.TabIndex = 5
        '
        'Messages
        '
        Me.Messages.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCopyMessage, Me.mnuSelectMessage, Me.ToolStripSeparator10, Me.mnuClearMessage, Me.ToolStripSeparator29, Me.mnuHelpMessage})
        Me.Messages.Name = "Messages"
        Me.Messages.Size = New System.Drawing.Size(123, 104)
        '
        'mnuCopyMessage
        '
        Me.mnuCopyMessage.Image = CType(resources.GetObject("mnuCopyMessage.Image"), System.Drawing.Image)
        Me.mnuCopyMessage.Name = "mnuCopyMessage"
        Me.mnuCopyMessage.Size = New System.Drawing.Size(122, 22)
        Me.mnuCopyMessage.Text = "Copy"
        '
        'mnuSelectMessage
        '
        Me.mnuSelectMessage.Name = "mnuSelectMessage"
        Me.mnuSelectMessage.Size = New System.Drawing.Size(122, 22)
        Me.mnuSelectMessage.Text = "Select All"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(119, 6)
        '
        'mnuClearMessage
        '
        Me.mnuClearMessage.Image = CType(resources.GetObject("mnuClearMessage.Image"), System.Drawing.Image)
        Me.mnuClearMessage.Name = "mnuClearMessage"
        Me.mnuClearMessage.Size = New System.Drawing.Size(122, 22)
        Me.mnuClearMessage.Text = "Clear"
        '
        'ToolStripSeparator29
        '
        Me.ToolStripSeparator29.Name = "ToolStripSeparator29"
        Me.ToolStripSeparator29.Size = New System.Drawing.Size(119, 6)
        '
        'mnuHelpMessage
        '
        Me.mnuHelpMessage.Image = My.Resources.Resources.index
        Me.mnuHelpMessage.Name = "mnuHelpMessage"
        Me.mnuHelpMessage.Size = New System.Drawing.Size(122, 22)
        Me.mnuHelpMessage.Text = "Help"
        '
        'ssMessage
        '
        Me.ssMessage.AutoSize = False
        Me.ssMessage.BackColor = System.Drawing.SystemColors.Control
        Me.ssMessage.Dock = System.Windows.Forms.DockStyle.Top
        Me.ssMessage.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ssMessage1})
        Me.ssMessage.Location = New System.Drawing.Point(3, 3)
        Me.ssMessage.Name = "ssMessage"
        Me.ssMessage.Size = New System.Drawing.Size(1088, 22)
        Me.ssMessage.TabIndex = 6
        Me.ssMessage.Text = "Output"
        '
        'ssMessage1
        '
        Me.ssMessage1.AutoSize = False
        Me.ssMessage1.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ssMessage1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.ssMessage1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ssMessage1.Margin = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.ssMessage1.Name = "ssMessage1"
        Me.ssMessage1.Size = New System.Drawing.Size(1073, 21)
        Me.ssMessage1.Spring = True
        Me.ssMessage1.Text = "Output"
        Me.ssMessage1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tabDiags
        '
        Me.tabDiags.BackColor = System.Drawing.SystemColors.Window
        Me.tabDiags.Controls.Add(Me.lvwDiagnostics)
        Me.tabDiags.Controls.Add(Me.ssDiagnostics)
        Me.tabDiags.ImageIndex = 1
        Me.tabDiags.Location = New System.Drawing.Point(4, 4)
        Me.tabDiags.Name = "tabDiags"
        Me.tabDiags.Size = New System.Drawing.Size(1090, 186)
        Me.tabDiags.TabIndex = 1
        Me.tabDiags.Text = "Diagnostics"
        '
        'lvwDiagnostics
        '
        Me.lvwDiagnostics.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lvwDiagnostics.ContextMenuStrip = Me.Diagnostics
        Me.lvwDiagnostics.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvwDiagnostics.GridLines = True
        Me.lvwDiagnostics.Location = New System.Drawing.Point(0, 22)
        Me.lvwDiagnostics.MultiSelect = False
        Me.lvwDiagnostics.Name = "lvwDiagnostics"
        Me.lvwDiagnostics.Size = New System.Drawing.Size(1090, 164)
        Me.lvwDiagnostics.TabIndex = 8
        Me.lvwDiagnostics.UseCompatibleStateImageBehavior = False
        Me.lvwDiagnostics.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Channel"
        Me.ColumnHeader1.Width = 200
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Value"
        Me.ColumnHeader2.Width = 80
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Count"
        Me.ColumnHeader3.Width = 80
        '
        'Diagnostics
        '
        Me.Diagnostics.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuResetDiagnostics, Me.mnuPrintDiags, Me.ToolStripSeparator17, Me.mnuClearResets})
        Me.Diagnostics.Name = "Diagnostics"
        Me.Diagnostics.Size = New System.Drawing.Size(167, 76)
        '
        'mnuResetDiagnostics
        '
        Me.mnuResetDiagnostics.Name = "mnuResetDiagnostics"
        Me.mnuResetDiagnostics.Size = New System.Drawing.Size(166, 22)
        Me.mnuResetDiagnostics.Text = "&Reset Diagnostics"
        '
        'mnuPrintDiags
        '
        Me.mnuPrintDiags.Image = CType(resources.GetObject("mnuPrintDiags.Image"), System.Drawing.Image)
        Me.mnuPrintDiags.Name = "mnuPrintDiags"
        Me.mnuPrintDiags.Size = New System.Drawing.Size(166, 22)
        Me.mnuPrintDiags.Text = "&Print"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(163, 6)
        '
        'mnuClearResets
        '
        Me.mnuClearResets.Name = "mnuClearResets"
        Me.mnuClearResets.Size = New System.Drawing.Size(166, 22)
        Me.mnuClearResets.Text = "&Clear Resets"
        '
        'ssDiagnostics
        '
        Me.ssDiagnostics.AutoSize = False
        Me.ssDiagnostics.BackColor = System.Drawing.SystemColors.Control
        Me.ssDiagnostics.Dock = System.Windows.Forms.DockStyle.Top
        Me.ssDiagnostics.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel3})
        Me.ssDiagnostics.Location = New System.Drawing.Point(0, 0)
        Me.ssDiagnostics.Name = "ssDiagnostics"
        Me.ssDiagnostics.Size = New System.Drawing.Size(1090, 22)
        Me.ssDiagnostics.TabIndex = 7
        Me.ssDiagnostics.Text = "Output"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.AutoSize = False
        Me.ToolStripStatusLabel3.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel3.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.ToolStripStatusLabel3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripStatusLabel3.Margin = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(1075, 21)
        Me.ToolStripStatusLabel3.Spring = True
        Me.ToolStripStatusLabel3.Text = "System Errors"
        Me.ToolStripStatusLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tabLambda
        '
        Me.tabLambda.BackColor = System.Drawing.SystemColors.Window
        Me.tabLambda.Controls.Add(Me.GroupBox18)
        Me.tabLambda.Controls.Add(Me.GroupBox1)
        Me.tabLambda.Controls.Add(Me.ssLambda)
        Me.tabLambda.Controls.Add(Me.GroupBox17)
        Me.tabLambda.ImageIndex = 2
        Me.tabLambda.Location = New System.Drawing.Point(4, 4)
        Me.tabLambda.Name = "tabLambda"
        Me.tabLambda.Size = New System.Drawing.Size(1090, 186)
        Me.tabLambda.TabIndex = 5
        Me.tabLambda.Text = "Lambda"
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.txtL2)
        Me.GroupBox18.Location = New System.Drawing.Point(544, 26)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(217, 147)
        Me.GroupBox18.TabIndex = 11
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "Lambda 2"
        '
        'txtL2
        '
        Me.txtL2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtL2.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtL2.Location = New System.Drawing.Point(28, 39)
        Me.txtL2.Name = "txtL2"
        Me.txtL2.Size = New System.Drawing.Size(135, 55)
        Me.txtL2.TabIndex = 1
        Me.txtL2.Text = "1.00"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtL1)
        Me.GroupBox1.Location = New System.Drawing.Point(321, 26)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(217, 147)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Lambda 1"
        '
        'txtL1
        '
        Me.txtL1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtL1.Location = New System.Drawing.Point(28, 39)
        Me.txtL1.Name = "txtL1"
        Me.txtL1.Size = New System.Drawing.Size(135, 55)
        Me.txtL1.TabIndex = 0
        Me.txtL1.Text = "1.00"
        '
        'ssLambda
        '
        Me.ssLambda.AutoSize = False
        Me.ssLambda.BackColor = System.Drawing.SystemColors.Control
        Me.ssLambda.Dock = System.Windows.Forms.DockStyle.Top
        Me.ssLambda.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel4})
        Me.ssLambda.Location = New System.Drawing.Point(0, 0)
        Me.ssLambda.Name = "ssLambda"
        Me.ssLambda.Size = New System.Drawing.Size(1090, 22)
        Me.ssLambda.TabIndex = 8
        Me.ssLambda.Text = "Output"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.AutoSize = False
        Me.ToolStripStatusLabel4.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel4.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.ToolStripStatusLabel4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripStatusLabel4.Margin = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(1075, 21)
        Me.ToolStripStatusLabel4.Spring = True
        Me.ToolStripStatusLabel4.Text = "Lambda Control"
        Me.ToolStripStatusLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.lblLambda6)
        Me.GroupBox17.Controls.Add(Me.lblLambda5)
        Me.GroupBox17.Controls.Add(Me.lblLambda4)
        Me.GroupBox17.Controls.Add(Me.lblLambda3)
        Me.GroupBox17.Controls.Add(Me.lblLambda2)
        Me.GroupBox17.Controls.Add(Me.lblLambda1)
        Me.GroupBox17.Controls.Add(Me.cmdLambda)
        Me.GroupBox17.Location = New System.Drawing.Point(13, 25)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(302, 148)
        Me.GroupBox17.TabIndex = 2
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Lambda"
        '
        'lblLambda6
        '
        Me.lblLambda6.Location = New System.Drawing.Point(12, 120)
        Me.lblLambda6.Name = "lblLambda6"
        Me.lblLambda6.Size = New System.Drawing.Size(186, 20)
        Me.lblLambda6.TabIndex = 6
        Me.lblLambda6.Text = "-"
        '
        'lblLambda5
        '
        Me.lblLambda5.Location = New System.Drawing.Point(12, 100)
        Me.lblLambda5.Name = "lblLambda5"
        Me.lblLambda5.Size = New System.Drawing.Size(186, 20)
        Me.lblLambda5.TabIndex = 5
        Me.lblLambda5.Text = "-"
        '
        'lblLambda4
        '
        Me.lblLambda4.Location = New System.Drawing.Point(12, 80)
        Me.lblLambda4.Name = "lblLambda4"
        Me.lblLambda4.Size = New System.Drawing.Size(186, 20)
        Me.lblLambda4.TabIndex = 4
        Me.lblLambda4.Text = "-"
        '
        'lblLambda3
        '
        Me.lblLambda3.Location = New System.Drawing.Point(13, 60)
        Me.lblLambda3.Name = "lblLambda3"
        Me.lblLambda3.Size = New System.Drawing.Size(185, 20)
        Me.lblLambda3.TabIndex = 3
        Me.lblLambda3.Text = "-"
        '
        'lblLambda2
        '
        Me.lblLambda2.Location = New System.Drawing.Point(12, 40)
        Me.lblLambda2.Name = "lblLambda2"
        Me.lblLambda2.Size = New System.Drawing.Size(186, 20)
        Me.lblLambda2.TabIndex = 2
        Me.lblLambda2.Text = "-"
        '
        'lblLambda1
        '
        Me.lblLambda1.Location = New System.Drawing.Point(12, 20)
        Me.lblLambda1.Name = "lblLambda1"
        Me.lblLambda1.Size = New System.Drawing.Size(186, 20)
        Me.lblLambda1.TabIndex = 1
        Me.lblLambda1.Text = "ENGINE OFF"
        '
        'cmdLambda
        '
        Me.cmdLambda.Location = New System.Drawing.Point(218, 19)
        Me.cmdLambda.Name = "cmdLambda"
        Me.cmdLambda.Size = New System.Drawing.Size(67, 20)
        Me.cmdLambda.TabIndex = 0
        Me.cmdLambda.Text = "Enable"
        Me.cmdLambda.UseVisualStyleBackColor = True
        '
        'tabADC
        '
        Me.tabADC.BackColor = System.Drawing.SystemColors.Window
        Me.tabADC.Controls.Add(Me.ssADCMonitor)
        Me.tabADC.Controls.Add(Me.GroupBox15)
        Me.tabADC.Controls.Add(Me.GroupBox14)
        Me.tabADC.ImageIndex = 3
        Me.tabADC.Location = New System.Drawing.Point(4, 4)
        Me.tabADC.Name = "tabADC"
        Me.tabADC.Size = New System.Drawing.Size(1090, 186)
        Me.tabADC.TabIndex = 2
        Me.tabADC.Text = "ADC Monitor"
        '
        'ssADCMonitor
        '
        Me.ssADCMonitor.AutoSize = False
        Me.ssADCMonitor.BackColor = System.Drawing.SystemColors.Control
        Me.ssADCMonitor.Dock = System.Windows.Forms.DockStyle.Top
        Me.ssADCMonitor.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel5})
        Me.ssADCMonitor.Location = New System.Drawing.Point(0, 0)
        Me.ssADCMonitor.Name = "ssADCMonitor"
        Me.ssADCMonitor.Size = New System.Drawing.Size(1090, 22)
        Me.ssADCMonitor.TabIndex = 10
        Me.ssADCMonitor.Text = "Output"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.AutoSize = False
        Me.ToolStripStatusLabel5.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel5.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.ToolStripStatusLabel5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripStatusLabel5.Margin = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(1075, 21)
        Me.ToolStripStatusLabel5.Spring = True
        Me.ToolStripStatusLabel5.Text = "ADC Monitor"
        Me.ToolStripStatusLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.opt10Bit)
        Me.GroupBox15.Controls.Add(Me.opt8Bit)
        Me.GroupBox15.Location = New System.Drawing.Point(341, 25)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(136, 138)
        Me.GroupBox15.TabIndex = 5
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Resolution"
        '
        'opt10Bit
        '
        Me.opt10Bit.AutoSize = True
        Me.opt10Bit.Location = New System.Drawing.Point(9, 42)
        Me.opt10Bit.Name = "opt10Bit"
        Me.opt10Bit.Size = New System.Drawing.Size(52, 17)
        Me.opt10Bit.TabIndex = 6
        Me.opt10Bit.Text = "10 Bit"
        Me.opt10Bit.UseVisualStyleBackColor = True
        '
        'opt8Bit
        '
        Me.opt8Bit.AutoSize = True
        Me.opt8Bit.Checked = True
        Me.opt8Bit.Location = New System.Drawing.Point(9, 19)
        Me.opt8Bit.Name = "opt8Bit"
        Me.opt8Bit.Size = New System.Drawing.Size(46, 17)
        Me.opt8Bit.TabIndex = 5
        Me.opt8Bit.TabStop = True
        Me.opt8Bit.Text = "8 Bit"
        Me.opt8Bit.UseVisualStyleBackColor = True
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.Label6)
        Me.GroupBox14.Controls.Add(Me.Label5)
        Me.GroupBox14.Controls.Add(Me.lblData)
        Me.GroupBox14.Controls.Add(Me.cboChannel)
        Me.GroupBox14.Location = New System.Drawing.Point(16, 25)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(309, 138)
        Me.GroupBox14.TabIndex = 2
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "A to D"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(6, 75)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(71, 14)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "A to D Value"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(82, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Analog Channel"
        '
        'lblData
        '
        Me.lblData.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblData.Location = New System.Drawing.Point(9, 92)
        Me.lblData.Name = "lblData"
        Me.lblData.Size = New System.Drawing.Size(187, 20)
        Me.lblData.TabIndex = 1
        Me.lblData.Text = "00"
        '
        'cboChannel
        '
        Me.cboChannel.FormattingEnabled = True
        Me.cboChannel.Location = New System.Drawing.Point(9, 42)
        Me.cboChannel.Name = "cboChannel"
        Me.cboChannel.Size = New System.Drawing.Size(187, 21)
        Me.cboChannel.TabIndex = 0
        '
        'tabFlags
        '
        Me.tabFlags.BackColor = System.Drawing.SystemColors.Window
        Me.tabFlags.Controls.Add(Me.GroupBox16)
        Me.tabFlags.Controls.Add(Me.GroupBox9)
        Me.tabFlags.Controls.Add(Me.GroupBox10)
        Me.tabFlags.Controls.Add(Me.GroupBox11)
        Me.tabFlags.Controls.Add(Me.GroupBox12)
        Me.tabFlags.Controls.Add(Me.GroupBox13)
        Me.tabFlags.Controls.Add(Me.GroupBox8)
        Me.tabFlags.Controls.Add(Me.GroupBox7)
        Me.tabFlags.Controls.Add(Me.GroupBox6)
        Me.tabFlags.Controls.Add(Me.GroupBox5)
        Me.tabFlags.Controls.Add(Me.GroupBox4)
        Me.tabFlags.ImageIndex = 4
        Me.tabFlags.Location = New System.Drawing.Point(4, 4)
        Me.tabFlags.Name = "tabFlags"
        Me.tabFlags.Size = New System.Drawing.Size(1090, 186)
        Me.tabFlags.TabIndex = 3
        Me.tabFlags.Text = "System Flags"
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.cmdFlag10_7)
        Me.GroupBox16.Controls.Add(Me.cmdFlag10_6)
        Me.GroupBox16.Controls.Add(Me.cmdFlag10_5)
        Me.GroupBox16.Controls.Add(Me.cmdFlag10_4)
        Me.GroupBox16.Controls.Add(Me.cmdFlag10_3)
        Me.GroupBox16.Controls.Add(Me.cmdFlag10_2)
        Me.GroupBox16.Controls.Add(Me.cmdFlag10_1)
        Me.GroupBox16.Controls.Add(Me.cmdFlag10_0)
        Me.GroupBox16.Location = New System.Drawing.Point(893, 5)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(82, 173)
        Me.GroupBox16.TabIndex = 14
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "FLG_SW"
        '
        'cmdFlag10_7
        '
        Me.cmdFlag10_7.Location = New System.Drawing.Point(10, 144)
        Me.cmdFlag10_7.Name = "cmdFlag10_7"
        Me.cmdFlag10_7.Size = New System.Drawing.Size(64, 18)
        Me.cmdFlag10_7.TabIndex = 11
        Me.cmdFlag10_7.Text = "Purge"
        Me.cmdFlag10_7.UseCompatibleTextRendering = True
        Me.cmdFlag10_7.UseVisualStyleBackColor = True
        '
        'cmdFlag10_6
        '
        Me.cmdFlag10_6.Location = New System.Drawing.Point(10, 126)
        Me.cmdFlag10_6.Name = "cmdFlag10_6"
        Me.cmdFlag10_6.Size = New System.Drawing.Size(64, 18)
        Me.cmdFlag10_6.TabIndex = 10
        Me.cmdFlag10_6.Text = "Latch"
        Me.cmdFlag10_6.UseCompatibleTextRendering = True
        Me.cmdFlag10_6.UseVisualStyleBackColor = True
        '
        'cmdFlag10_5
        '
        Me.cmdFlag10_5.Location = New System.Drawing.Point(10, 108)
        Me.cmdFlag10_5.Name = "cmdFlag10_5"
        Me.cmdFlag10_5.Size = New System.Drawing.Size(64, 18)
        Me.cmdFlag10_5.TabIndex = 9
        Me.cmdFlag10_5.Text = "NOS 2"
        Me.cmdFlag10_5.UseCompatibleTextRendering = True
        Me.cmdFlag10_5.UseVisualStyleBackColor = True
        '
        'cmdFlag10_4
        '
        Me.cmdFlag10_4.Location = New System.Drawing.Point(10, 90)
        Me.cmdFlag10_4.Name = "cmdFlag10_4"
        Me.cmdFlag10_4.Size = New System.Drawing.Size(64, 18)
        Me.cmdFlag10_4.TabIndex = 8
        Me.cmdFlag10_4.Text = "NOS 1"
        Me.cmdFlag10_4.UseCompatibleTextRendering = True
        Me.cmdFlag10_4.UseVisualStyleBackColor = True
        '
        'cmdFlag10_3
        '
        Me.cmdFlag10_3.Location = New System.Drawing.Point(10, 72)
        Me.cmdFlag10_3.Name = "cmdFlag10_3"
        Me.cmdFlag10_3.Size = New System.Drawing.Size(64, 18)
        Me.cmdFlag10_3.TabIndex = 7
        Me.cmdFlag10_3.Text = "SW 4"
        Me.cmdFlag10_3.UseCompatibleTextRendering = True
        Me.cmdFlag10_3.UseVisualStyleBackColor = True
        '
        'cmdFlag10_2
        '
        Me.cmdFlag10_2.Location = New System.Drawing.Point(10, 54)
        Me.cmdFlag10_2.Name = "cmdFlag10_2"
        Me.cmdFlag10_2.Size = New System.Drawing.Size(64, 18)
        Me.cmdFlag10_2.TabIndex = 6
        Me.cmdFlag10_2.Text = "Shift"
        Me.cmdFlag10_2.UseCompatibleTextRendering = True
        Me.cmdFlag10_2.UseVisualStyleBackColor = True
        '
        'cmdFlag10_1
        '
        Me.cmdFlag10_1.Location = New System.Drawing.Point(10, 36)
        Me.cmdFlag10_1.Name = "cmdFlag10_1"
        Me.cmdFlag10_1.Size = New System.Drawing.Size(64, 18)
        Me.cmdFlag10_1.TabIndex = 5
        Me.cmdFlag10_1.Text = "SW 2"
        Me.cmdFlag10_1.UseCompatibleTextRendering = True
        Me.cmdFlag10_1.UseVisualStyleBackColor = True
        '
        'cmdFlag10_0
        '
        Me.cmdFlag10_0.Location = New System.Drawing.Point(10, 18)
        Me.cmdFlag10_0.Name = "cmdFlag10_0"
        Me.cmdFlag10_0.Size = New System.Drawing.Size(64, 18)
        Me.cmdFlag10_0.TabIndex = 4
        Me.cmdFlag10_0.Text = "SW 1"
        Me.cmdFlag10_0.UseCompatibleTextRendering = True
        Me.cmdFlag10_0.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.cmdFlag9_7)
        Me.GroupBox9.Controls.Add(Me.cmdFlag9_6)
        Me.GroupBox9.Controls.Add(Me.cmdFlag9_5)
        Me.GroupBox9.Controls.Add(Me.cmdFlag9_4)
        Me.GroupBox9.Controls.Add(Me.cmdFlag9_3)
        Me.GroupBox9.Controls.Add(Me.cmdFlag9_2)
        Me.GroupBox9.Controls.Add(Me.cmdFlag9_1)
        Me.GroupBox9.Controls.Add(Me.cmdFlag9_0)
        Me.GroupBox9.Location = New System.Drawing.Point(805, 5)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(82, 173)
        Me.GroupBox9.TabIndex = 13
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "FLGCUT"
        '
        'cmdFlag9_7
        '
        Me.cmdFlag9_7.Location = New System.Drawing.Point(10, 144)
        Me.cmdFlag9_7.Name = "cmdFlag9_7"
        Me.cmdFlag9_7.Size = New System.Drawing.Size(64, 18)
        Me.cmdFlag9_7.TabIndex = 11
        Me.cmdFlag9_7.Text = "Kill SW"
        Me.cmdFlag9_7.UseCompatibleTextRendering = True
        Me.cmdFlag9_7.UseVisualStyleBackColor = True
        '
        'cmdFlag9_6
        '
        Me.cmdFlag9_6.Location = New System.Drawing.Point(10, 126)
        Me.cmdFlag9_6.Name = "cmdFlag9_6"
        Me.cmdFlag9_6.Size = New System.Drawing.Size(64, 18)
        Me.cmdFlag9_6.TabIndex = 10
        Me.cmdFlag9_6.Text = "Spark Lim"
        Me.cmdFlag9_6.UseCompatibleTextRendering = True
        Me.cmdFlag9_6.UseVisualStyleBackColor = True
        '
        'cmdFlag9_5
        '
        Me.cmdFlag9_5.Location = New System.Drawing.Point(10, 108)
        Me.cmdFlag9_5.Name = "cmdFlag9_5"
        Me.cmdFlag9_5.Size = New System.Drawing.Size(64, 18)
        Me.cmdFlag9_5.TabIndex = 9
        Me.cmdFlag9_5.Text = "Start"
        Me.cmdFlag9_5.UseCompatibleTextRendering = True
        Me.cmdFlag9_5.UseVisualStyleBackColor = True
        '
        'cmdFlag9_4
        '
        Me.cmdFlag9_4.Location = New System.Drawing.Point(10, 90)
        Me.cmdFlag9_4.Name = "cmdFlag9_4"
        Me.cmdFlag9_4.Size = New System.Drawing.Size(64, 18)
        Me.cmdFlag9_4.TabIndex = 8
        Me.cmdFlag9_4.Text = "Driveshaft"
        Me.cmdFlag9_4.UseCompatibleTextRendering = True
        Me.cmdFlag9_4.UseVisualStyleBackColor = True
        '
        'cmdFlag9_3
        '
        Me.cmdFlag9_3.Location = New System.Drawing.Point(10, 72)
        Me.cmdFlag9_3.Name = "cmdFlag9_3"
        Me.cmdFlag9_3.Size = New System.Drawing.Size(64, 18)
        Me.cmdFlag9_3.TabIndex = 7
        Me.cmdFlag9_3.Text = "Protect"
        Me.cmdFlag9_3.UseCompatibleTextRendering = True
        Me.cmdFlag9_3.UseVisualStyleBackColor = True
        '
        'cmdFlag9_2
        '
        Me.cmdFlag9_2.Location = New System.Drawing.Point(10, 54)
        Me.cmdFlag9_2.Name = "cmdFlag9_2"
        Me.cmdFlag9_2.Size = New System.Drawing.Size(64, 18)
        Me.cmdFlag9_2.TabIndex = 6
        Me.cmdFlag9_2.Text = "Boost Lim"
        Me.cmdFlag9_2.UseCompatibleTextRendering = True
        Me.cmdFlag9_2.UseVisualStyleBackColor = True
        '
        'cmdFlag9_1
        '
        Me.cmdFlag9_1.Location = New System.Drawing.Point(10, 36)
        Me.cmdFlag9_1.Name = "cmdFlag9_1"
        Me.cmdFlag9_1.Size = New System.Drawing.Size(64, 18)
        Me.cmdFlag9_1.TabIndex = 5
        Me.cmdFlag9_1.Text = "Fuel Lim"
        Me.cmdFlag9_1.UseCompatibleTextRendering = True
    End Sub

End Class
