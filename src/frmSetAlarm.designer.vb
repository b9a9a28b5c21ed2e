<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSetAlarm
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
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.chkEnable = New System.Windows.Forms.CheckBox()
        Me.fraLimits = New System.Windows.Forms.GroupBox()
        Me.chkRPM = New System.Windows.Forms.CheckBox()
        Me.txtRPM = New System.Windows.Forms.TextBox()
        Me.txtLower = New System.Windows.Forms.TextBox()
        Me.txtUpper = New System.Windows.Forms.TextBox()
        Me.lblRPM = New System.Windows.Forms.Label()
        Me.lblThreshold = New System.Windows.Forms.Label()
        Me.lblAdjust = New System.Windows.Forms.Label()
        Me.fraChannel = New System.Windows.Forms.GroupBox()
        Me.txtChannel = New System.Windows.Forms.TextBox()
        Me.fraLimits.SuspendLayout()
        Me.fraChannel.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(258, 55)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 3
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
        Me.cmdOK.Location = New System.Drawing.Point(258, 21)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 2
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'chkEnable
        '
        Me.chkEnable.BackColor = System.Drawing.SystemColors.Control
        Me.chkEnable.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkEnable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEnable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEnable.Location = New System.Drawing.Point(23, 248)
        Me.chkEnable.Name = "chkEnable"
        Me.chkEnable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkEnable.Size = New System.Drawing.Size(113, 17)
        Me.chkEnable.TabIndex = 9
        Me.chkEnable.Text = "&Enable Alarm"
        Me.chkEnable.UseVisualStyleBackColor = False
        '
        'fraLimits
        '
        Me.fraLimits.BackColor = System.Drawing.SystemColors.Control
        Me.fraLimits.Controls.Add(Me.chkRPM)
        Me.fraLimits.Controls.Add(Me.txtRPM)
        Me.fraLimits.Controls.Add(Me.txtLower)
        Me.fraLimits.Controls.Add(Me.txtUpper)
        Me.fraLimits.Controls.Add(Me.lblRPM)
        Me.fraLimits.Controls.Add(Me.lblThreshold)
        Me.fraLimits.Controls.Add(Me.lblAdjust)
        Me.fraLimits.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraLimits.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.fraLimits.Location = New System.Drawing.Point(12, 84)
        Me.fraLimits.Name = "fraLimits"
        Me.fraLimits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraLimits.Size = New System.Drawing.Size(220, 149)
        Me.fraLimits.TabIndex = 10
        Me.fraLimits.TabStop = False
        Me.fraLimits.Text = "Limits"
        '
        'chkRPM
        '
        Me.chkRPM.BackColor = System.Drawing.SystemColors.Control
        Me.chkRPM.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkRPM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRPM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRPM.Location = New System.Drawing.Point(26, 75)
        Me.chkRPM.Name = "chkRPM"
        Me.chkRPM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkRPM.Size = New System.Drawing.Size(145, 17)
        Me.chkRPM.TabIndex = 6
        Me.chkRPM.Text = "RPM &Qualified"
        Me.chkRPM.UseVisualStyleBackColor = False
        '
        'txtRPM
        '
        Me.txtRPM.AcceptsReturn = True
        Me.txtRPM.BackColor = System.Drawing.SystemColors.Window
        Me.txtRPM.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRPM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRPM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRPM.Location = New System.Drawing.Point(120, 104)
        Me.txtRPM.MaxLength = 0
        Me.txtRPM.Name = "txtRPM"
        Me.txtRPM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRPM.Size = New System.Drawing.Size(77, 20)
        Me.txtRPM.TabIndex = 5
        Me.txtRPM.Text = "Text3"
        '
        'txtLower
        '
        Me.txtLower.AcceptsReturn = True
        Me.txtLower.BackColor = System.Drawing.SystemColors.Window
        Me.txtLower.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLower.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLower.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLower.Location = New System.Drawing.Point(120, 40)
        Me.txtLower.MaxLength = 0
        Me.txtLower.Name = "txtLower"
        Me.txtLower.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLower.Size = New System.Drawing.Size(77, 20)
        Me.txtLower.TabIndex = 4
        Me.txtLower.Text = "Text3"
        '
        'txtUpper
        '
        Me.txtUpper.AcceptsReturn = True
        Me.txtUpper.BackColor = System.Drawing.SystemColors.Window
        Me.txtUpper.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUpper.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUpper.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUpper.Location = New System.Drawing.Point(120, 16)
        Me.txtUpper.MaxLength = 0
        Me.txtUpper.Name = "txtUpper"
        Me.txtUpper.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUpper.Size = New System.Drawing.Size(77, 20)
        Me.txtUpper.TabIndex = 3
        Me.txtUpper.Text = "Text5"
        '
        'lblRPM
        '
        Me.lblRPM.BackColor = System.Drawing.SystemColors.Control
        Me.lblRPM.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRPM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRPM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRPM.Location = New System.Drawing.Point(8, 105)
        Me.lblRPM.Name = "lblRPM"
        Me.lblRPM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRPM.Size = New System.Drawing.Size(65, 17)
        Me.lblRPM.TabIndex = 13
        Me.lblRPM.Text = "&RPM Limit :"
        '
        'lblThreshold
        '
        Me.lblThreshold.BackColor = System.Drawing.SystemColors.Control
        Me.lblThreshold.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblThreshold.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblThreshold.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblThreshold.Location = New System.Drawing.Point(8, 20)
        Me.lblThreshold.Name = "lblThreshold"
        Me.lblThreshold.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblThreshold.Size = New System.Drawing.Size(65, 17)
        Me.lblThreshold.TabIndex = 11
        Me.lblThreshold.Text = "&Upper Limit :"
        '
        'lblAdjust
        '
        Me.lblAdjust.BackColor = System.Drawing.SystemColors.Control
        Me.lblAdjust.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAdjust.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdjust.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAdjust.Location = New System.Drawing.Point(8, 43)
        Me.lblAdjust.Name = "lblAdjust"
        Me.lblAdjust.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAdjust.Size = New System.Drawing.Size(65, 17)
        Me.lblAdjust.TabIndex = 10
        Me.lblAdjust.Text = "&Lower Limit :"
        '
        'fraChannel
        '
        Me.fraChannel.BackColor = System.Drawing.SystemColors.Control
        Me.fraChannel.Controls.Add(Me.txtChannel)
        Me.fraChannel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraChannel.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.fraChannel.Location = New System.Drawing.Point(12, 12)
        Me.fraChannel.Name = "fraChannel"
        Me.fraChannel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraChannel.Size = New System.Drawing.Size(220, 66)
        Me.fraChannel.TabIndex = 13
        Me.fraChannel.TabStop = False
        Me.fraChannel.Text = "Channel"
        '
        'txtChannel
        '
        Me.txtChannel.AcceptsReturn = True
        Me.txtChannel.BackColor = System.Drawing.SystemColors.Window
        Me.txtChannel.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtChannel.Enabled = False
        Me.txtChannel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtChannel.Location = New System.Drawing.Point(8, 24)
        Me.txtChannel.MaxLength = 0
        Me.txtChannel.Name = "txtChannel"
        Me.txtChannel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtChannel.Size = New System.Drawing.Size(198, 20)
        Me.txtChannel.TabIndex = 2
        Me.txtChannel.Text = "Text1"
        '
        'frmSetAlarm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(354, 279)
        Me.Controls.Add(Me.fraChannel)
        Me.Controls.Add(Me.fraLimits)
        Me.Controls.Add(Me.chkEnable)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSetAlarm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Set Alarm"
        Me.fraLimits.ResumeLayout(False)
        Me.fraLimits.PerformLayout()
        Me.fraChannel.ResumeLayout(False)
        Me.fraChannel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents cmdOK As System.Windows.Forms.Button
    Public WithEvents chkEnable As System.Windows.Forms.CheckBox
    Public WithEvents fraLimits As System.Windows.Forms.GroupBox
    Public WithEvents chkRPM As System.Windows.Forms.CheckBox
    Public WithEvents txtRPM As System.Windows.Forms.TextBox
    Public WithEvents txtLower As System.Windows.Forms.TextBox
    Public WithEvents txtUpper As System.Windows.Forms.TextBox
    Public WithEvents lblRPM As System.Windows.Forms.Label
    Public WithEvents lblThreshold As System.Windows.Forms.Label
    Public WithEvents lblAdjust As System.Windows.Forms.Label
    Public WithEvents fraChannel As System.Windows.Forms.GroupBox
    Public WithEvents txtChannel As System.Windows.Forms.TextBox
End Class
