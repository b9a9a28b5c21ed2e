Friend Class frmSetPassword
	Inherits System.Windows.Forms.Form

	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		
		If UCase(Me.txtPassword1.Text) = UCase(Me.txtPassword2.Text) Then
			If Len(RTrim(Me.txtPassword1.Text)) < 4 Then
				MsgBox("Password must be at least 4 characters in length", MsgBoxStyle.Exclamation, "Set Password")
				Me.DialogResult = System.Windows.Forms.DialogResult.None
			Else
                modEditor.mFile(FileID).Password = "ENCRYPTD" & UCase(Me.txtPassword1.Text)
                modEditor.mFile(FileID).Password = modEditor.mFile(FileID).Password & Space(32 - Len(modEditor.mFile(FileID).Password))
                modEditor.mFile(FileID).FileChanged = True
				Me.DialogResult = System.Windows.Forms.DialogResult.OK
			End If
		Else
			MsgBox("Password verification failed, please re-enter !", MsgBoxStyle.Exclamation, "Password")
			Me.txtPassword1.Focus()
			SendKeys.Send("{Home}+{End}")
			Me.DialogResult = System.Windows.Forms.DialogResult.None
		End If
		
	End Sub
	
	Private Sub frmSetPassword_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Return
			Case System.Windows.Forms.Keys.Right
			Case System.Windows.Forms.Keys.Down
			Case System.Windows.Forms.Keys.Left
			Case System.Windows.Forms.Keys.Tab
			Case System.Windows.Forms.Keys.Up
			Case System.Windows.Forms.Keys.Escape
				cmdCancel.PerformClick()
			Case Else
		End Select
	End Sub
	
    Private Sub frmSetPassword_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.Text = "Set Password - File (" & FileID & ")"
    End Sub
End Class
