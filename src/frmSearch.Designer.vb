<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSearch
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
        Me.lvwSearch = New System.Windows.Forms.ListView
        Me.Value = New System.Windows.Forms.ColumnHeader
        Me.Description = New System.Windows.Forms.ColumnHeader
        Me.cmdSearch = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.grpSearch = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.rbRange = New System.Windows.Forms.RadioButton
        Me.rbLess = New System.Windows.Forms.RadioButton
        Me.rbGreater = New System.Windows.Forms.RadioButton
        Me.rbExact = New System.Windows.Forms.RadioButton
        Me.txtLess = New System.Windows.Forms.TextBox
        Me.txtGreater = New System.Windows.Forms.TextBox
        Me.txtExact = New System.Windows.Forms.TextBox
        Me.stbSearch = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.chkInclude = New System.Windows.Forms.CheckBox
        Me.FGroup = New System.Windows.Forms.ColumnHeader
        Me.grpSearch.SuspendLayout()
        Me.stbSearch.SuspendLayout()
        Me.SuspendLayout()
        '
        'lvwSearch
        '
        Me.lvwSearch.BackColor = System.Drawing.SystemColors.Window
        Me.lvwSearch.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Value, Me.FGroup, Me.Description})
        Me.lvwSearch.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvwSearch.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lvwSearch.FullRowSelect = True
        Me.lvwSearch.GridLines = True
        Me.lvwSearch.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvwSearch.Location = New System.Drawing.Point(15, 198)
        Me.lvwSearch.MultiSelect = False
        Me.lvwSearch.Name = "lvwSearch"
        Me.lvwSearch.Size = New System.Drawing.Size(516, 263)
        Me.lvwSearch.TabIndex = 1
        Me.lvwSearch.UseCompatibleStateImageBehavior = False
        Me.lvwSearch.View = System.Windows.Forms.View.Details
        '
        'Value
        '
        Me.Value.Text = "Value"
        Me.Value.Width = 80
        '
        'Description
        '
        Me.Description.Text = "Description"
        Me.Description.Width = 290
        '
        'cmdSearch
        '
        Me.cmdSearch.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSearch.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSearch.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSearch.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSearch.Location = New System.Drawing.Point(456, 24)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSearch.Size = New System.Drawing.Size(75, 23)
        Me.cmdSearch.TabIndex = 7
        Me.cmdSearch.Text = "Search"
        Me.cmdSearch.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(456, 58)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 6
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 175)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Search results"
        '
        'grpSearch
        '
        Me.grpSearch.Controls.Add(Me.Label2)
        Me.grpSearch.Controls.Add(Me.TextBox2)
        Me.grpSearch.Controls.Add(Me.TextBox1)
        Me.grpSearch.Controls.Add(Me.rbRange)
        Me.grpSearch.Controls.Add(Me.rbLess)
        Me.grpSearch.Controls.Add(Me.rbGreater)
        Me.grpSearch.Controls.Add(Me.rbExact)
        Me.grpSearch.Controls.Add(Me.txtLess)
        Me.grpSearch.Controls.Add(Me.txtGreater)
        Me.grpSearch.Controls.Add(Me.txtExact)
        Me.grpSearch.ForeColor = System.Drawing.SystemColors.Highlight
        Me.grpSearch.Location = New System.Drawing.Point(12, 12)
        Me.grpSearch.Name = "grpSearch"
        Me.grpSearch.Size = New System.Drawing.Size(428, 147)
        Me.grpSearch.TabIndex = 10
        Me.grpSearch.TabStop = False
        Me.grpSearch.Text = "Search Options"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(245, 108)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(16, 13)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "to"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(281, 105)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(92, 20)
        Me.TextBox2.TabIndex = 11
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(133, 105)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(92, 20)
        Me.TextBox1.TabIndex = 10
        '
        'rbRange
        '
        Me.rbRange.AutoSize = True
        Me.rbRange.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbRange.Location = New System.Drawing.Point(23, 105)
        Me.rbRange.Name = "rbRange"
        Me.rbRange.Size = New System.Drawing.Size(57, 17)
        Me.rbRange.TabIndex = 9
        Me.rbRange.Text = "Range"
        Me.rbRange.UseVisualStyleBackColor = True
        '
        'rbLess
        '
        Me.rbLess.AutoSize = True
        Me.rbLess.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbLess.Location = New System.Drawing.Point(23, 80)
        Me.rbLess.Name = "rbLess"
        Me.rbLess.Size = New System.Drawing.Size(71, 17)
        Me.rbLess.TabIndex = 8
        Me.rbLess.Text = "Less than"
        Me.rbLess.UseVisualStyleBackColor = True
        '
        'rbGreater
        '
        Me.rbGreater.AutoSize = True
        Me.rbGreater.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbGreater.Location = New System.Drawing.Point(23, 55)
        Me.rbGreater.Name = "rbGreater"
        Me.rbGreater.Size = New System.Drawing.Size(84, 17)
        Me.rbGreater.TabIndex = 7
        Me.rbGreater.Text = "Greater than"
        Me.rbGreater.UseVisualStyleBackColor = True
        '
        'rbExact
        '
        Me.rbExact.AutoSize = True
        Me.rbExact.Checked = True
        Me.rbExact.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rbExact.Location = New System.Drawing.Point(23, 30)
        Me.rbExact.Name = "rbExact"
        Me.rbExact.Size = New System.Drawing.Size(84, 17)
        Me.rbExact.TabIndex = 6
        Me.rbExact.TabStop = True
        Me.rbExact.Text = "Exact match"
        Me.rbExact.UseVisualStyleBackColor = True
        '
        'txtLess
        '
        Me.txtLess.Location = New System.Drawing.Point(133, 80)
        Me.txtLess.Name = "txtLess"
        Me.txtLess.Size = New System.Drawing.Size(92, 20)
        Me.txtLess.TabIndex = 5
        '
        'txtGreater
        '
        Me.txtGreater.Location = New System.Drawing.Point(133, 55)
        Me.txtGreater.Name = "txtGreater"
        Me.txtGreater.Size = New System.Drawing.Size(92, 20)
        Me.txtGreater.TabIndex = 4
        '
        'txtExact
        '
        Me.txtExact.Location = New System.Drawing.Point(133, 29)
        Me.txtExact.Name = "txtExact"
        Me.txtExact.Size = New System.Drawing.Size(92, 20)
        Me.txtExact.TabIndex = 3
        '
        'stbSearch
        '
        Me.stbSearch.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.stbSearch.Location = New System.Drawing.Point(0, 515)
        Me.stbSearch.Name = "stbSearch"
        Me.stbSearch.Size = New System.Drawing.Size(547, 22)
        Me.stbSearch.TabIndex = 11
        Me.stbSearch.Text = "Search"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(532, 17)
        Me.ToolStripStatusLabel1.Spring = True
        Me.ToolStripStatusLabel1.Text = "Search"
        Me.ToolStripStatusLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkInclude
        '
        Me.chkInclude.AutoSize = True
        Me.chkInclude.Location = New System.Drawing.Point(38, 485)
        Me.chkInclude.Name = "chkInclude"
        Me.chkInclude.Size = New System.Drawing.Size(118, 17)
        Me.chkInclude.TabIndex = 12
        Me.chkInclude.Text = "Include map values"
        Me.chkInclude.UseVisualStyleBackColor = True
        '
        'FGroup
        '
        Me.FGroup.Text = "Group"
        Me.FGroup.Width = 130
        '
        'frmSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(547, 537)
        Me.Controls.Add(Me.chkInclude)
        Me.Controls.Add(Me.stbSearch)
        Me.Controls.Add(Me.grpSearch)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdSearch)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.lvwSearch)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "frmSearch"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Search"
        Me.grpSearch.ResumeLayout(False)
        Me.grpSearch.PerformLayout()
        Me.stbSearch.ResumeLayout(False)
        Me.stbSearch.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents lvwSearch As System.Windows.Forms.ListView
    Friend WithEvents Value As System.Windows.Forms.ColumnHeader
    Friend WithEvents Description As System.Windows.Forms.ColumnHeader
    Public WithEvents cmdSearch As System.Windows.Forms.Button
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grpSearch As System.Windows.Forms.GroupBox
    Friend WithEvents txtLess As System.Windows.Forms.TextBox
    Friend WithEvents txtGreater As System.Windows.Forms.TextBox
    Friend WithEvents txtExact As System.Windows.Forms.TextBox
    Friend WithEvents stbSearch As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents rbRange As System.Windows.Forms.RadioButton
    Friend WithEvents rbLess As System.Windows.Forms.RadioButton
    Friend WithEvents rbGreater As System.Windows.Forms.RadioButton
    Friend WithEvents rbExact As System.Windows.Forms.RadioButton
    Friend WithEvents chkInclude As System.Windows.Forms.CheckBox
    Friend WithEvents FGroup As System.Windows.Forms.ColumnHeader
End Class
