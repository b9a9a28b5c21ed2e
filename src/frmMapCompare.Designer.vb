<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMapCompare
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
	Public WithEvents cmdAnother As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdAnother = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.stbFile = New System.Windows.Forms.ToolStripStatusLabel
        Me.lvwMap = New System.Windows.Forms.ListView
        Me.Address = New System.Windows.Forms.ColumnHeader
        Me.ECU = New System.Windows.Forms.ColumnHeader
        Me.Map = New System.Windows.Forms.ColumnHeader
        Me.Where = New System.Windows.Forms.ColumnHeader
        Me.XAxis = New System.Windows.Forms.ColumnHeader
        Me.YAxis = New System.Windows.Forms.ColumnHeader
        Me.Label1 = New System.Windows.Forms.Label
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdAnother
        '
        Me.cmdAnother.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAnother.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAnother.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAnother.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAnother.Location = New System.Drawing.Point(499, 42)
        Me.cmdAnother.Name = "cmdAnother"
        Me.cmdAnother.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAnother.Size = New System.Drawing.Size(75, 23)
        Me.cmdAnother.TabIndex = 5
        Me.cmdAnother.Text = "Another"
        Me.cmdAnother.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(499, 71)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.stbFile})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 503)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(597, 22)
        Me.StatusStrip1.TabIndex = 6
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'stbFile
        '
        Me.stbFile.AutoSize = False
        Me.stbFile.Name = "stbFile"
        Me.stbFile.Size = New System.Drawing.Size(582, 17)
        Me.stbFile.Spring = True
        Me.stbFile.Text = "Bytes"
        Me.stbFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lvwMap
        '
        Me.lvwMap.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Address, Me.ECU, Me.Map, Me.Where, Me.XAxis, Me.YAxis})
        Me.lvwMap.GridLines = True
        Me.lvwMap.Location = New System.Drawing.Point(12, 42)
        Me.lvwMap.MultiSelect = False
        Me.lvwMap.Name = "lvwMap"
        Me.lvwMap.Size = New System.Drawing.Size(467, 445)
        Me.lvwMap.TabIndex = 7
        Me.lvwMap.UseCompatibleStateImageBehavior = False
        Me.lvwMap.View = System.Windows.Forms.View.Details
        '
        'Address
        '
        Me.Address.Text = "Address"
        Me.Address.Width = 80
        '
        'ECU
        '
        Me.ECU.Text = "ECU"
        Me.ECU.Width = 45
        '
        'Map
        '
        Me.Map.Text = "Map"
        Me.Map.Width = 45
        '
        'Where
        '
        Me.Where.Text = "Where"
        Me.Where.Width = 150
        '
        'XAxis
        '
        Me.XAxis.Text = "XAxis"
        '
        'YAxis
        '
        Me.YAxis.Text = "YAxis"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(108, 14)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Map compare results"
        '
        'frmMapCompare
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(597, 525)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lvwMap)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.cmdAnother)
        Me.Controls.Add(Me.cmdCancel)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Name = "frmMapCompare"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Map Compare"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents stbFile As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lvwMap As System.Windows.Forms.ListView
    Friend WithEvents Address As System.Windows.Forms.ColumnHeader
    Friend WithEvents ECU As System.Windows.Forms.ColumnHeader
    Friend WithEvents Map As System.Windows.Forms.ColumnHeader
    Friend WithEvents Where As System.Windows.Forms.ColumnHeader
    Friend WithEvents XAxis As System.Windows.Forms.ColumnHeader
    Friend WithEvents YAxis As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label1 As System.Windows.Forms.Label
#End Region
End Class
