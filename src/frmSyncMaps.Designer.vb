<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSyncMaps
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents cmdReplace As System.Windows.Forms.Button
    Public WithEvents cmdSaveAs As System.Windows.Forms.Button
    Public WithEvents cmdOpen As System.Windows.Forms.Button
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdReplace = New System.Windows.Forms.Button()
        Me.cmdSaveAs = New System.Windows.Forms.Button()
        Me.cmdOpen = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(336, 40)
        Me.Label1.Text = "The map in the ECU differs from the map of the same name on disk."
        '
        'cmdReplace
        '
        Me.cmdReplace.Location = New System.Drawing.Point(12, 60)
        Me.cmdReplace.Name = "cmdReplace"
        Me.cmdReplace.Size = New System.Drawing.Size(336, 25)
        Me.cmdReplace.Tag = "0"
        Me.cmdReplace.Text = "Replace the disk map with the ECU map"
        '
        'cmdSaveAs
        '
        Me.cmdSaveAs.Location = New System.Drawing.Point(12, 90)
        Me.cmdSaveAs.Name = "cmdSaveAs"
        Me.cmdSaveAs.Size = New System.Drawing.Size(336, 25)
        Me.cmdSaveAs.Tag = "1"
        Me.cmdSaveAs.Text = "Save the ECU map under another name ..."
        '
        'cmdOpen
        '
        Me.cmdOpen.Location = New System.Drawing.Point(12, 120)
        Me.cmdOpen.Name = "cmdOpen"
        Me.cmdOpen.Size = New System.Drawing.Size(336, 25)
        Me.cmdOpen.Tag = "2"
        Me.cmdOpen.Text = "Open another disk map ..."
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(12, 150)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(336, 25)
        Me.cmdCancel.Text = "Keep the disk map"
        '
        'frmSyncMaps
        '
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(360, 187)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdReplace)
        Me.Controls.Add(Me.cmdSaveAs)
        Me.Controls.Add(Me.cmdOpen)
        Me.Controls.Add(Me.cmdCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSyncMaps"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Synchronize Maps"
        Me.ResumeLayout(False)
    End Sub
End Class
