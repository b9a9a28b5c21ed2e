<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmCompare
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
	Public WithEvents lvwMap As System.Windows.Forms.ListView
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.lvwMap = New System.Windows.Forms.ListView()
        Me.Address = New System.Windows.Forms.ColumnHeader()
        Me.Group = New System.Windows.Forms.ColumnHeader()
        Me.Map = New System.Windows.Forms.ColumnHeader()
        Me.XDim = New System.Windows.Forms.ColumnHeader()
        Me.YDim = New System.Windows.Forms.ColumnHeader()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.SuspendLayout()
        '
        'lvwMap
        '
        Me.lvwMap.BackColor = System.Drawing.SystemColors.Window
        Me.lvwMap.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Address, Me.Group, Me.Map, Me.XDim, Me.YDim})
        Me.lvwMap.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvwMap.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvwMap.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lvwMap.FullRowSelect = True
        Me.lvwMap.GridLines = True
        Me.lvwMap.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvwMap.Location = New System.Drawing.Point(0, 0)
        Me.lvwMap.MultiSelect = False
        Me.lvwMap.Name = "lvwMap"
        Me.lvwMap.Size = New System.Drawing.Size(637, 368)
        Me.lvwMap.TabIndex = 0
        Me.lvwMap.UseCompatibleStateImageBehavior = False
        Me.lvwMap.View = System.Windows.Forms.View.Details
        '
        'Address
        '
        Me.Address.Text = "Address"
        '
        'Group
        '
        Me.Group.Text = "Group"
        Me.Group.Width = 125
        '
        'Map
        '
        Me.Map.Text = "Map"
        Me.Map.Width = 150
        '
        'XDim
        '
        Me.XDim.Text = "XDim"
        '
        'YDim
        '
        Me.YDim.Text = "YDim"
        '
        'frmCompare
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(637, 368)
        Me.Controls.Add(Me.lvwMap)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Name = "frmCompare"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "File Compare"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Group As System.Windows.Forms.ColumnHeader
    Friend WithEvents Map As System.Windows.Forms.ColumnHeader
    Friend WithEvents XDim As System.Windows.Forms.ColumnHeader
    Friend WithEvents YDim As System.Windows.Forms.ColumnHeader
    Friend WithEvents Address As System.Windows.Forms.ColumnHeader
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
#End Region
End Class
