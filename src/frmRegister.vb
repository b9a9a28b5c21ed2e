Friend Class frmRegister
    Inherits System.Windows.Forms.Form

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        ' The name also names the registration file, so it must be given.
        If Trim(txtUserName.Text) = "" Then
            MsgBox("Please enter your name", MsgBoxStyle.Exclamation, "Register")
            txtUserName.Focus()
            Exit Sub
        End If
        UserName = Trim(txtUserName.Text) : Company = txtCompany.Text
        Address1 = txtAddress1.Text : Address2 = txtAddress2.Text
        City = txtCity.Text : State = txtState.Text : Zip = txtZip.Text
        Phone = txtPhone.Text : eMail = txteMail.Text : Password = txtPassword.Text
        HostName = System.Net.Dns.GetHostName()
        IPAddress = ""
        Try
            For Each a As System.Net.IPAddress In System.Net.Dns.GetHostAddresses(HostName)
                If a.AddressFamily = System.Net.Sockets.AddressFamily.InterNetwork Then IPAddress = a.ToString()
            Next
        Catch ex As System.Net.Sockets.SocketException
        End Try
        OSPlatform = My.Computer.Info.OSPlatform
        OSFullName = My.Computer.Info.OSFullName
        OSVersion = My.Computer.Info.OSVersion
        SaveRegisterData()
        SaveSetting(AppPath, "Install", "UserName", UserName)
        SaveSetting(AppPath, "Install", "Register", True)
        SendRegistration()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
End Class
