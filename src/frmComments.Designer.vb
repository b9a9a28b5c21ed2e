<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmComments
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblVersion = New System.Windows.Forms.Label
        Me.lblControl = New System.Windows.Forms.Label
        Me.lblDate = New System.Windows.Forms.Label
        Me.lblFile = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtComments7 = New System.Windows.Forms.TextBox
        Me.txtComments6 = New System.Windows.Forms.TextBox
        Me.txtComments5 = New System.Windows.Forms.TextBox
        Me.txtComments4 = New System.Windows.Forms.TextBox
        Me.txtComments3 = New System.Windows.Forms.TextBox
        Me.txtComments2 = New System.Windows.Forms.TextBox
        Me.txtComments1 = New System.Windows.Forms.TextBox
        Me.txtComments0 = New System.Windows.Forms.TextBox
        Me.Comments = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Comments.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(320, 441)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 9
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
        Me.cmdOK.Location = New System.Drawing.Point(239, 441)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 8
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblVersion)
        Me.GroupBox1.Controls.Add(Me.lblControl)
        Me.GroupBox1.Controls.Add(Me.lblDate)
        Me.GroupBox1.Controls.Add(Me.lblFile)
        Me.GroupBox1.Location = New System.Drawing.Point(18, 17)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(343, 99)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "File"
        '
        'lblVersion
        '
        Me.lblVersion.BackColor = System.Drawing.Color.Transparent
        Me.lblVersion.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVersion.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVersion.Location = New System.Drawing.Point(8, 73)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVersion.Size = New System.Drawing.Size(153, 17)
        Me.lblVersion.TabIndex = 17
        Me.lblVersion.Text = "Version :"
        '
        'lblControl
        '
        Me.lblControl.BackColor = System.Drawing.Color.Transparent
        Me.lblControl.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblControl.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblControl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblControl.Location = New System.Drawing.Point(8, 57)
        Me.lblControl.Name = "lblControl"
        Me.lblControl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblControl.Size = New System.Drawing.Size(153, 17)
        Me.lblControl.TabIndex = 16
        Me.lblControl.Text = "Control :"
        '
        'lblDate
        '
        Me.lblDate.BackColor = System.Drawing.Color.Transparent
        Me.lblDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDate.Location = New System.Drawing.Point(8, 41)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDate.Size = New System.Drawing.Size(153, 17)
        Me.lblDate.TabIndex = 15
        Me.lblDate.Text = "Date :"
        '
        'lblFile
        '
        Me.lblFile.BackColor = System.Drawing.Color.Transparent
        Me.lblFile.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFile.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFile.Location = New System.Drawing.Point(8, 25)
        Me.lblFile.Name = "lblFile"
        Me.lblFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFile.Size = New System.Drawing.Size(249, 17)
        Me.lblFile.TabIndex = 14
        Me.lblFile.Text = "File :"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtComments7)
        Me.GroupBox2.Controls.Add(Me.txtComments6)
        Me.GroupBox2.Controls.Add(Me.txtComments5)
        Me.GroupBox2.Controls.Add(Me.txtComments4)
        Me.GroupBox2.Controls.Add(Me.txtComments3)
        Me.GroupBox2.Controls.Add(Me.txtComments2)
        Me.GroupBox2.Controls.Add(Me.txtComments1)
        Me.GroupBox2.Controls.Add(Me.txtComments0)
        Me.GroupBox2.Location = New System.Drawing.Point(18, 129)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(343, 240)
        Me.GroupBox2.TabIndex = 15
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Comments"
        '
        'txtComments7
        '
        Me.txtComments7.AcceptsReturn = True
        Me.txtComments7.BackColor = System.Drawing.SystemColors.Window
        Me.txtComments7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtComments7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComments7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtComments7.Location = New System.Drawing.Point(11, 196)
        Me.txtComments7.MaxLength = 32
        Me.txtComments7.Name = "txtComments7"
        Me.txtComments7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtComments7.Size = New System.Drawing.Size(312, 20)
        Me.txtComments7.TabIndex = 15
        '
        'txtComments6
        '
        Me.txtComments6.AcceptsReturn = True
        Me.txtComments6.BackColor = System.Drawing.SystemColors.Window
        Me.txtComments6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtComments6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComments6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtComments6.Location = New System.Drawing.Point(11, 172)
        Me.txtComments6.MaxLength = 32
        Me.txtComments6.Name = "txtComments6"
        Me.txtComments6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtComments6.Size = New System.Drawing.Size(312, 20)
        Me.txtComments6.TabIndex = 14
        '
        'txtComments5
        '
        Me.txtComments5.AcceptsReturn = True
        Me.txtComments5.BackColor = System.Drawing.SystemColors.Window
        Me.txtComments5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtComments5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComments5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtComments5.Location = New System.Drawing.Point(11, 148)
        Me.txtComments5.MaxLength = 32
        Me.txtComments5.Name = "txtComments5"
        Me.txtComments5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtComments5.Size = New System.Drawing.Size(312, 20)
        Me.txtComments5.TabIndex = 13
        '
        'txtComments4
        '
        Me.txtComments4.AcceptsReturn = True
        Me.txtComments4.BackColor = System.Drawing.SystemColors.Window
        Me.txtComments4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtComments4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComments4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtComments4.Location = New System.Drawing.Point(11, 124)
        Me.txtComments4.MaxLength = 32
        Me.txtComments4.Name = "txtComments4"
        Me.txtComments4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtComments4.Size = New System.Drawing.Size(312, 20)
        Me.txtComments4.TabIndex = 12
        '
        'txtComments3
        '
        Me.txtComments3.AcceptsReturn = True
        Me.txtComments3.BackColor = System.Drawing.SystemColors.Window
        Me.txtComments3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtComments3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComments3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtComments3.Location = New System.Drawing.Point(11, 100)
        Me.txtComments3.MaxLength = 32
        Me.txtComments3.Name = "txtComments3"
        Me.txtComments3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtComments3.Size = New System.Drawing.Size(312, 20)
        Me.txtComments3.TabIndex = 11
        '
        'txtComments2
        '
        Me.txtComments2.AcceptsReturn = True
        Me.txtComments2.BackColor = System.Drawing.SystemColors.Window
        Me.txtComments2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtComments2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComments2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtComments2.Location = New System.Drawing.Point(11, 76)
        Me.txtComments2.MaxLength = 32
        Me.txtComments2.Name = "txtComments2"
        Me.txtComments2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtComments2.Size = New System.Drawing.Size(312, 20)
        Me.txtComments2.TabIndex = 10
        '
        'txtComments1
        '
        Me.txtComments1.AcceptsReturn = True
        Me.txtComments1.BackColor = System.Drawing.SystemColors.Window
        Me.txtComments1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtComments1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComments1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtComments1.Location = New System.Drawing.Point(11, 52)
        Me.txtComments1.MaxLength = 32
        Me.txtComments1.Name = "txtComments1"
        Me.txtComments1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtComments1.Size = New System.Drawing.Size(312, 20)
        Me.txtComments1.TabIndex = 9
        '
        'txtComments0
        '
        Me.txtComments0.AcceptsReturn = True
        Me.txtComments0.BackColor = System.Drawing.SystemColors.Window
        Me.txtComments0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtComments0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComments0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtComments0.Location = New System.Drawing.Point(11, 28)
        Me.txtComments0.MaxLength = 32
        Me.txtComments0.Name = "txtComments0"
        Me.txtComments0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtComments0.Size = New System.Drawing.Size(312, 20)
        Me.txtComments0.TabIndex = 8
        '
        'Comments
        '
        Me.Comments.Controls.Add(Me.TabPage1)
        Me.Comments.Location = New System.Drawing.Point(12, 12)
        Me.Comments.Name = "Comments"
        Me.Comments.SelectedIndex = 0
        Me.Comments.Size = New System.Drawing.Size(387, 413)
        Me.Comments.TabIndex = 16
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(379, 386)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Comments"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'frmComments
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(415, 476)
        Me.Controls.Add(Me.Comments)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmComments"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Edit Comments"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Comments.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents lblVersion As System.Windows.Forms.Label
    Public WithEvents lblControl As System.Windows.Forms.Label
    Public WithEvents lblDate As System.Windows.Forms.Label
    Public WithEvents lblFile As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Public WithEvents txtComments7 As System.Windows.Forms.TextBox
    Public WithEvents txtComments6 As System.Windows.Forms.TextBox
    Public WithEvents txtComments5 As System.Windows.Forms.TextBox
    Public WithEvents txtComments4 As System.Windows.Forms.TextBox
    Public WithEvents txtComments3 As System.Windows.Forms.TextBox
    Public WithEvents txtComments2 As System.Windows.Forms.TextBox
    Public WithEvents txtComments1 As System.Windows.Forms.TextBox
    Public WithEvents txtComments0 As System.Windows.Forms.TextBox
    Friend WithEvents Comments As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
#End Region 
End Class
