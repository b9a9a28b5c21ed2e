Option Strict Off
Option Explicit On
Friend Class LicenseStatus
    Inherits System.Windows.Forms.Form

    Private Sub LicenseStatus_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' The state is read from the licensing module each time the dialog opens.
        If m_IsLicenseValid Then
            lblStatus.Text = "Licensed"
        Else
            lblStatus.Text = "Not licensed"
        End If
        If m_IsEvaluation Then lblStatus.Text = lblStatus.Text & " (evaluation)"
        lblError.Text = "Last error: (" & m_CurrentLicense.LastError.ErrorNumber & ") " & m_CurrentLicense.LastError.ErrorString
    End Sub
End Class
