<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUSAC
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
    Private components As System.ComponentModel.IContainer
    Public WithEvents lblIdentity As System.Windows.Forms.Label
    Public WithEvents lvwChannels As System.Windows.Forms.ListView
    Public WithEvents cmdClose As System.Windows.Forms.Button
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblIdentity = New System.Windows.Forms.Label()
        Me.lvwChannels = New System.Windows.Forms.ListView()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'lblIdentity
        '
        Me.lblIdentity.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIdentity.Location = New System.Drawing.Point(8, 8)
        Me.lblIdentity.Name = "lblIdentity"
        Me.lblIdentity.Size = New System.Drawing.Size(304, 72)
        '
        'lvwChannels
        '
        Me.lvwChannels.Columns.Add("Channel", 170)
        Me.lvwChannels.Columns.Add("Value", 70)
        Me.lvwChannels.Columns.Add("Units", 60)
        Me.lvwChannels.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvwChannels.FullRowSelect = True
        Me.lvwChannels.Location = New System.Drawing.Point(8, 84)
        Me.lvwChannels.Name = "lvwChannels"
        Me.lvwChannels.Size = New System.Drawing.Size(304, 240)
        Me.lvwChannels.View = System.Windows.Forms.View.Details
        '
        'cmdClose
        '
        Me.cmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdClose.Location = New System.Drawing.Point(232, 332)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(80, 24)
        Me.cmdClose.Text = "Close"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 200
        '
        'frmUSAC
        '
        Me.CancelButton = Me.cmdClose
        Me.ClientSize = New System.Drawing.Size(320, 364)
        Me.Controls.Add(Me.lblIdentity)
        Me.Controls.Add(Me.lvwChannels)
        Me.Controls.Add(Me.cmdClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUSAC"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "USAC Monitor"
        Me.ResumeLayout(False)
    End Sub
End Class
