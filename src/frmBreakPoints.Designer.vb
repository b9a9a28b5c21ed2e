<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBreakPoints
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not Components Is Nothing Then
				Components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmdOK As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.cmdOK = New System.Windows.Forms.Button
		Me.DGBreak = New System.Windows.Forms.DataGridView
		Me.XColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.mnuEdit = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.mnuFillRange = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuCopy = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuPaste = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuInterpolate = New System.Windows.Forms.ToolStripMenuItem
		Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
		Me.StatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
		Me.cmdHelp = New System.Windows.Forms.Button
		Me.cmdCancel = New System.Windows.Forms.Button
		CType(Me.DGBreak, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.mnuEdit.SuspendLayout()
		Me.StatusStrip1.SuspendLayout()
		Me.SuspendLayout()
		'
		'cmdOK
		'
		Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
		Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOK.Location = New System.Drawing.Point(228, 21)
		Me.cmdOK.Name = "cmdOK"
		Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOK.Size = New System.Drawing.Size(75, 23)
		Me.cmdOK.TabIndex = 1
		Me.cmdOK.Text = "OK"
		Me.cmdOK.UseVisualStyleBackColor = True
		'
		'DGBreak
		'
		Me.DGBreak.AllowUserToAddRows = False
		Me.DGBreak.AllowUserToDeleteRows = False
		Me.DGBreak.AllowUserToResizeColumns = False
		Me.DGBreak.AllowUserToResizeRows = False
		DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.DGBreak.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
		Me.DGBreak.BackgroundColor = System.Drawing.SystemColors.Window
		Me.DGBreak.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
		DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.ActiveCaption
		DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
		DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
		DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
		DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
		Me.DGBreak.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
		Me.DGBreak.ColumnHeadersHeight = 20
		Me.DGBreak.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
		Me.DGBreak.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.XColumn})
		Me.DGBreak.Dock = System.Windows.Forms.DockStyle.Left
		Me.DGBreak.EnableHeadersVisualStyles = False
		Me.DGBreak.Location = New System.Drawing.Point(0, 0)
		Me.DGBreak.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
		Me.DGBreak.Name = "DGBreak"
		Me.DGBreak.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
		Me.DGBreak.RowHeadersWidth = 70
		Me.DGBreak.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
		Me.DGBreak.RowTemplate.Height = 18
		Me.DGBreak.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.DGBreak.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.DGBreak.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
		Me.DGBreak.Size = New System.Drawing.Size(215, 411)
		Me.DGBreak.TabIndex = 12
		Me.DGBreak.Visible = False
		'
		'XColumn
		'
		Me.XColumn.HeaderText = "Data"
		Me.XColumn.Name = "XColumn"
		Me.XColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.XColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		'
		'mnuEdit
		'
		Me.mnuEdit.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFillRange, Me.ToolStripSeparator1, Me.mnuCopy, Me.mnuPaste, Me.ToolStripSeparator2, Me.mnuInterpolate})
		Me.mnuEdit.Name = "mnuEdit"
		Me.mnuEdit.Size = New System.Drawing.Size(132, 104)
		'
		'mnuFillRange
		'
		Me.mnuFillRange.Name = "mnuFillRange"
		Me.mnuFillRange.Size = New System.Drawing.Size(131, 22)
		Me.mnuFillRange.Text = "&Fill Range"
		'
		'ToolStripSeparator1
		'
		Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
		Me.ToolStripSeparator1.Size = New System.Drawing.Size(128, 6)
		'
		'mnuCopy
		'
		Me.mnuCopy.Image = My.Resources.Resources.copy
		Me.mnuCopy.Name = "mnuCopy"
		Me.mnuCopy.Size = New System.Drawing.Size(131, 22)
		Me.mnuCopy.Text = "&Copy"
		'
		'mnuPaste
		'
		Me.mnuPaste.Image = My.Resources.Resources.paste
		Me.mnuPaste.Name = "mnuPaste"
		Me.mnuPaste.Size = New System.Drawing.Size(131, 22)
		Me.mnuPaste.Text = "&Paste"
		'
		'ToolStripSeparator2
		'
		Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
		Me.ToolStripSeparator2.Size = New System.Drawing.Size(128, 6)
		'
		'mnuInterpolate
		'
		Me.mnuInterpolate.Name = "mnuInterpolate"
		Me.mnuInterpolate.Size = New System.Drawing.Size(131, 22)
		Me.mnuInterpolate.Text = "&Interpolate"
		'
		'StatusStrip1
		'
		Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusLabel1})
		Me.StatusStrip1.Location = New System.Drawing.Point(0, 411)
		Me.StatusStrip1.Name = "StatusStrip1"
		Me.StatusStrip1.Size = New System.Drawing.Size(325, 22)
		Me.StatusStrip1.TabIndex = 13
		Me.StatusStrip1.Text = "StatusStrip1"
		'
		'StatusLabel1
		'
		Me.StatusLabel1.Name = "StatusLabel1"
		Me.StatusLabel1.Size = New System.Drawing.Size(310, 17)
		Me.StatusLabel1.Spring = True
		Me.StatusLabel1.Text = "ToolStripStatusLabel1"
		Me.StatusLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'cmdHelp
		'
		Me.cmdHelp.BackColor = System.Drawing.SystemColors.Control
		Me.cmdHelp.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdHelp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdHelp.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdHelp.Location = New System.Drawing.Point(228, 92)
		Me.cmdHelp.Name = "cmdHelp"
		Me.cmdHelp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdHelp.Size = New System.Drawing.Size(75, 23)
		Me.cmdHelp.TabIndex = 14
		Me.cmdHelp.Text = "Help"
		Me.cmdHelp.UseVisualStyleBackColor = True
		'
		'cmdCancel
		'
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.Location = New System.Drawing.Point(228, 50)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
		Me.cmdCancel.TabIndex = 15
		Me.cmdCancel.Text = "Cancel"
		Me.cmdCancel.UseVisualStyleBackColor = True
		'
		'frmBreakPoints
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(325, 433)
		Me.Controls.Add(Me.DGBreak)
		Me.Controls.Add(Me.cmdCancel)
		Me.Controls.Add(Me.StatusStrip1)
		Me.Controls.Add(Me.cmdOK)
		Me.Controls.Add(Me.cmdHelp)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(224, 126)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmBreakPoints"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		CType(Me.DGBreak, System.ComponentModel.ISupportInitialize).EndInit()
		Me.mnuEdit.ResumeLayout(False)
		Me.StatusStrip1.ResumeLayout(False)
		Me.StatusStrip1.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents DGBreak As System.Windows.Forms.DataGridView
	Friend WithEvents mnuEdit As System.Windows.Forms.ContextMenuStrip
	Friend WithEvents mnuFillRange As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents mnuCopy As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuPaste As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents mnuInterpolate As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
	Friend WithEvents XColumn As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents StatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
	Public WithEvents cmdHelp As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
#End Region 
End Class
