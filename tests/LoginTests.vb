Public Class LoginTests
    ' Fills the login form as a user would and presses OK; the form stays open on a wrong password.
    Private Shared Function Login(ByVal Index As Short, ByVal Password As String) As Boolean
        Using f As New frmLogin
            f.Show()
            If Index >= 0 Then f.cboLogin.SelectedIndex = Index
            f.txtPassword.Text = Password
            f.cmdOK.PerformClick()
            Return f.IsDisposed OrElse Not f.Visible
        End Using
    End Function

    <Fact>
    Public Sub EachLevelNeedsItsOwnPasswordAndWrongOnesChangeNothing()
        ' LoadLoginNames also writes to the main window, which another test class builds at the same time.
        LoginName = {"Anyone", "Technician", "Supervisor"}
        ReturnString = ""
        SecurityLevel = Security.anyone
        Assert.False(Login(Security.supervisor, EFIPASSWORD))
        Assert.Equal(Security.anyone, CType(SecurityLevel, Security))
        Assert.True(Login(Security.efitechnician, LCase(EFIPASSWORD)))
        Assert.Equal(Security.efitechnician, CType(SecurityLevel, Security))
        Assert.False(Login(Security.supervisor, "wrong"))
        Assert.Equal(Security.efitechnician, CType(SecurityLevel, Security))
        For Each Password As String In {GRAHAMSPASSWORD, MARCSPASSWORD, USACPASSWORD, NHRAPASSWORD}
            SecurityLevel = Security.anyone
            Assert.True(Login(Security.supervisor, Password))
            Assert.Equal(Security.supervisor, CType(SecurityLevel, Security))
        Next
        Assert.True(Login(Security.anyone, ""))
        Assert.Equal(Security.anyone, CType(SecurityLevel, Security))
    End Sub

    <Fact>
    Public Sub MapPasswordSetByFrmSetPasswordVerifiesTheFileOnly()
        FileID = 0
        mFile(FileID).VerifiedPassword = False
        Using f As New frmSetPassword
            f.Show()
            f.txtPassword1.Text = "Secret"
            f.txtPassword2.Text = "SECRET"
            f.cmdOK.PerformClick()
        End Using
        SecurityLevel = Security.anyone
        ReturnString = RTrim(mFile(FileID).Password)
        Assert.False(Login(-1, "other"))
        Assert.False(mFile(FileID).VerifiedPassword)
        ReturnString = RTrim(mFile(FileID).Password)
        Assert.True(Login(-1, "secret"))
        Assert.True(mFile(FileID).VerifiedPassword)
        Assert.Equal(Security.anyone, CType(SecurityLevel, Security))
        Assert.Equal("", ReturnString)
    End Sub
End Class
