Option Strict Off
Option Explicit On
''' <summary>
''' User login (File > User Login): SecurityLevel becomes the chosen LoginName index only when the
''' password matches; "Anyone" needs none. When ReturnString starts with PASSWORDHEADER
''' (VerifyPassword), the typed password is checked against that map password instead.
''' Technician: EFIPASSWORD. Supervisor: GRAHAMSPASSWORD, MARCSPASSWORD, USACPASSWORD, NHRAPASSWORD.
''' </summary>
Friend Class frmLogin
	Inherits System.Windows.Forms.Form
	Private FileMode As Boolean

	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub

	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Dim Typed As String = UCase(Me.txtPassword.Text)
		Dim Match As Boolean

		If FileMode Then
			'map password, stored as header & upper case password
			Match = (PASSWORDHEADER & Typed = RTrim(ReturnString))
			If Match Then mFile(FileID).VerifiedPassword = True
		Else
			Select Case Me.cboLogin.SelectedIndex
				Case Security.anyone
					Match = True
				Case Security.efitechnician
					Match = (Typed = EFIPASSWORD)
				Case Security.supervisor
					Match = (Typed = GRAHAMSPASSWORD Or Typed = MARCSPASSWORD Or Typed = USACPASSWORD Or Typed = NHRAPASSWORD)
			End Select
			If Match Then SecurityLevel = Me.cboLogin.SelectedIndex
		End If

		If Match Then
			Me.Close()
		Else
			' A wrong password changes nothing; the user may try again or cancel.
			Me.lblMessage.Text = "Invalid password, please re-enter !"
			Me.txtPassword.Text = ""
			Me.txtPassword.Focus()
		End If
	End Sub

	Private Sub frmLogin_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
		' The map password must not carry over to the next User Login.
		If FileMode Then ReturnString = ""
	End Sub

	Private Sub frmLogin_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim I As Short

		' A closed dialog is only hidden, so the next ShowDialog starts from a clean form.
		Me.lblMessage.Text = ""
		Me.txtPassword.Text = ""
		Me.cboLogin.Items.Clear()
		FileMode = (Mid(ReturnString, 1, Len(PASSWORDHEADER)) = PASSWORDHEADER)
		Me.cboLogin.Visible = Not FileMode
		Me._lblLogin_0.Visible = Not FileMode
		If FileMode Then
			Me.Text = "Enter Password - File (" & FileID & ")"
			Me.ActiveControl = Me.txtPassword
		Else
			Me.Text = "User Login"
			Me.ActiveControl = Me.cboLogin
			For I = 0 To UBound(LoginName)
				Me.cboLogin.Items.Add(LoginName(I))
			Next I
			Me.cboLogin.SelectedIndex = SecurityLevel
		End If
	End Sub
End Class
