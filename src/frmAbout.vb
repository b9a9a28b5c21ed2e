Option Strict Off
Option Explicit On
Friend Class frmAbout
    Inherits System.Windows.Forms.Form

    Private Sub frmAbout_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        With My.Application.Info
            Me.Text = "About " & .Title
            lblTitle.Text = .Title
            ' The same Major.Minor.Revision form as the main window's title.
            lblVersion.Text = "Version " & .Version.Major & "." & .Version.Minor & "." & .Version.Revision
            lblCopyright.Text = .Copyright
            lblDescription.Text = .Description
        End With
    End Sub
End Class
