Partial Class frmMDIForm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer


    Public WithEvents AlmTimer As System.Windows.Forms.Timer

    Public WithEvents stbComms1 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents stbComms2 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents stbComms As System.Windows.Forms.StatusStrip

    Public WithEvents Timer1 As System.Windows.Forms.Timer

End Class
