''' <summary>
''' Form for editing ten numbered entries, each pairing a three-digit serial with a download
''' directory, kept in the registry sections Serial1 to Serial10 through GetSetting and SaveSetting.
''' Load fills text boxes txtLCU0-9 and txtPath0-9 from those sections, and OK writes them back.
''' Clicking a path box moves the single browse button beside it and records that box's Tag in
''' PathIndex, which cmdBrowse_Click then uses to choose which box gets the picked folder. Leaving a
''' path box offers to create a missing directory, or clears the box.
''' </summary>
Friend Class frmECUPaths
	Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' Index 0-9 of the path box the browse button currently serves; set on load and by clicking a
	''' path box.
	''' </summary>
	Dim PathIndex As Short
	
	Private Sub cmdBrowse_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBrowse.Click
		Dim OK As Boolean
		' ReturnPath and DataDirectory are shared beyond this form; ReturnPath is left holding the
		' dialog's start folder or the chosen folder.
		If vbNullString = DataDirectory Then
			' Set Dialog default directory to this application directory.
            ReturnPath = My.Application.Info.DirectoryPath
        Else
			' Set Dialog default directory to last used directory.
			ReturnPath = DataDirectory
		End If
		
		CMDialog1.Description = "Select the directory that you want to use."
		CMDialog1.SelectedPath = ReturnPath
		' New folders can't be made in the dialog, but a typed missing path can still be created
		' when its box loses focus.
		CMDialog1.ShowNewFolderButton = False
		
		' Show the folder browser dialog.
		OK = (CMDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK)
		
		If OK Then
			' Save the selected path as return value.
			ReturnPath = CMDialog1.SelectedPath
			' A PathIndex outside 0-9 matches no Case, so the chosen folder is discarded.
			Select Case PathIndex
				
				Case 0
					txtPath0.Text = ReturnPath
					
				Case 1
					txtPath1.Text = ReturnPath
					
				Case 2
					txtPath2.Text = ReturnPath
					
				Case 3
					txtPath3.Text = ReturnPath
					
				Case 4
					txtPath4.Text = ReturnPath
					
				Case 5
					txtPath5.Text = ReturnPath
					
				Case 6
					txtPath6.Text = ReturnPath
					
				Case 7
					txtPath7.Text = ReturnPath
					
				Case 8
					txtPath8.Text = ReturnPath
					
				Case 9
					txtPath9.Text = ReturnPath
					
			End Select
		End If
	End Sub
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		' Save ECU settings.
		SaveSetting("Power to Win 9.0\Editor\ECUs", "Serial1", "Serial", CStr(Val(txtLCU0.Text)))
		SaveSetting("Power to Win 9.0\Editor\ECUs", "Serial1", "Download", txtPath0.Text)
		
		SaveSetting("Power to Win 9.0\Editor\ECUs", "Serial2", "Serial", CStr(Val(txtLCU1.Text)))
		SaveSetting("Power to Win 9.0\Editor\ECUs", "Serial2", "Download", txtPath1.Text)
		
		SaveSetting("Power to Win 9.0\Editor\ECUs", "Serial3", "Serial", CStr(Val(txtLCU2.Text)))
		SaveSetting("Power to Win 9.0\Editor\ECUs", "Serial3", "Download", txtPath2.Text)
		
		SaveSetting("Power to Win 9.0\Editor\ECUs", "Serial4", "Serial", CStr(Val(txtLCU3.Text)))
		SaveSetting("Power to Win 9.0\Editor\ECUs", "Serial4", "Download", txtPath3.Text)
		
		SaveSetting("Power to Win 9.0\Editor\ECUs", "Serial5", "Serial", CStr(Val(txtLCU4.Text)))
		SaveSetting("Power to Win 9.0\Editor\ECUs", "Serial5", "Download", txtPath4.Text)
		
		SaveSetting("Power to Win 9.0\Editor\ECUs", "Serial6", "Serial", CStr(Val(txtLCU5.Text)))
		SaveSetting("Power to Win 9.0\Editor\ECUs", "Serial6", "Download", txtPath5.Text)
		
		SaveSetting("Power to Win 9.0\Editor\ECUs", "Serial7", "Serial", CStr(Val(txtLCU6.Text)))
		SaveSetting("Power to Win 9.0\Editor\ECUs", "Serial7", "Download", txtPath6.Text)
		
		SaveSetting("Power to Win 9.0\Editor\ECUs", "Serial8", "Serial", CStr(Val(txtLCU7.Text)))
		SaveSetting("Power to Win 9.0\Editor\ECUs", "Serial8", "Download", txtPath7.Text)
		
		SaveSetting("Power to Win 9.0\Editor\ECUs", "Serial9", "Serial", CStr(Val(txtLCU8.Text)))
		SaveSetting("Power to Win 9.0\Editor\ECUs", "Serial9", "Download", txtPath8.Text)
		
		SaveSetting("Power to Win 9.0\Editor\ECUs", "Serial10", "Serial", CStr(Val(txtLCU9.Text)))
		SaveSetting("Power to Win 9.0\Editor\ECUs", "Serial10", "Download", txtPath9.Text)
		
		' Push Cancel button to close screen
		cmdCancel.PerformClick()
	End Sub
	
	Private Sub frmECUPaths_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		' Integer division by &H10000 moves the modifier bits down, so Shift gives 1, Control 2
		' and Alt 4, added together when combined.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Left
			Case System.Windows.Forms.Keys.Right
			Case System.Windows.Forms.Keys.Up
			Case System.Windows.Forms.Keys.Down
			Case System.Windows.Forms.Keys.Tab
			Case System.Windows.Forms.Keys.Return
			' Only Escape has an action here; it closes the form without saving, like Cancel.
			Case System.Windows.Forms.Keys.Escape
				cmdCancel.PerformClick()
		End Select
	End Sub
	
	Private Sub frmECUPaths_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' Get ECU settings.
		txtLCU0.Text = Format(Val(GetSetting("Power to Win 9.0\Editor\ECUs", "Serial1", "Serial", CStr(0))), "000")
		' A path that was never saved starts as the shared DataDirectory.
		txtPath0.Text = GetSetting("Power to Win 9.0\Editor\ECUs", "Serial1", "Download", DataDirectory)
		
		txtLCU1.Text = Format(Val(GetSetting("Power to Win 9.0\Editor\ECUs", "Serial2", "Serial", CStr(0))), "000")
		txtPath1.Text = GetSetting("Power to Win 9.0\Editor\ECUs", "Serial2", "Download", DataDirectory)
		
		txtLCU2.Text = Format(Val(GetSetting("Power to Win 9.0\Editor\ECUs", "Serial3", "Serial", CStr(0))), "000")
		txtPath2.Text = GetSetting("Power to Win 9.0\Editor\ECUs", "Serial3", "Download", DataDirectory)
		
		txtLCU3.Text = Format(Val(GetSetting("Power to Win 9.0\Editor\ECUs", "Serial4", "Serial", CStr(0))), "000")
		txtPath3.Text = GetSetting("Power to Win 9.0\Editor\ECUs", "Serial4", "Download", DataDirectory)
		
		txtLCU4.Text = Format(Val(GetSetting("Power to Win 9.0\Editor\ECUs", "Serial5", "Serial", CStr(0))), "000")
		txtPath4.Text = GetSetting("Power to Win 9.0\Editor\ECUs", "Serial5", "Download", DataDirectory)
		
		txtLCU5.Text = Format(Val(GetSetting("Power to Win 9.0\Editor\ECUs", "Serial6", "Serial", CStr(0))), "000")
		txtPath5.Text = GetSetting("Power to Win 9.0\Editor\ECUs", "Serial6", "Download", DataDirectory)
		
		txtLCU6.Text = Format(Val(GetSetting("Power to Win 9.0\Editor\ECUs", "Serial7", "Serial", CStr(0))), "000")
		txtPath6.Text = GetSetting("Power to Win 9.0\Editor\ECUs", "Serial7", "Download", DataDirectory)
		
		txtLCU7.Text = Format(Val(GetSetting("Power to Win 9.0\Editor\ECUs", "Serial8", "Serial", CStr(0))), "000")
		txtPath7.Text = GetSetting("Power to Win 9.0\Editor\ECUs", "Serial8", "Download", DataDirectory)
		
		txtLCU8.Text = Format(Val(GetSetting("Power to Win 9.0\Editor\ECUs", "Serial9", "Serial", CStr(0))), "000")
		txtPath8.Text = GetSetting("Power to Win 9.0\Editor\ECUs", "Serial9", "Download", DataDirectory)
		
		txtLCU9.Text = Format(Val(GetSetting("Power to Win 9.0\Editor\ECUs", "Serial10", "Serial", CStr(0))), "000")
		txtPath9.Text = GetSetting("Power to Win 9.0\Editor\ECUs", "Serial10", "Download", DataDirectory)
		' Browse before any path box is clicked fills txtPath0.
		PathIndex = 0
	End Sub
	
	Private Sub txtPath0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPath9.Click, txtPath8.Click, txtPath7.Click, txtPath6.Click, txtPath5.Click, txtPath4.Click, txtPath3.Click, txtPath2.Click, txtPath1.Click, txtPath0.Click
		' Any failure, such as a non-numeric Tag, goes to ErrHand, which does nothing, so
		' PathIndex keeps its previous value.
		On Error GoTo ErrHand
		Dim nLeft, nTop As Integer
		nLeft = sender.left
		'UPGRADE_WARNING: Couldn't resolve default property of object sender.Top. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		nTop = sender.top
		' Only the vertical position is copied, aligning the button with the clicked row.
		cmdBrowse.Top = nTop
		cmdBrowse.Visible = True
		PathIndex = sender.tag
		Exit Sub
		
ErrHand: 
	End Sub
	' Enhancement:- Create directory if not found.
	Private Sub txtPath_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPath9.Leave, txtPath8.Leave, txtPath7.Leave, txtPath6.Leave, txtPath5.Leave, txtPath4.Leave, txtPath3.Leave, txtPath2.Leave, txtPath1.Leave, txtPath0.Leave
		On Error GoTo ErrHand
		Dim sPath As String = eventSender.text
		Dim sPart As String
		Dim nLoop As Short
				
		If Not DirExists(sPath) Then
			If MsgBox(sPath & " - Not found : OK to create", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Create") = MsgBoxResult.Yes Then
				nLoop = 0
				Do 
					' InStr steps through each backslash, and Left keeps the text up to and
					' including it, so every parent directory is checked in turn.
					nLoop = InStr(nLoop + 1, sPath, "\")
					' Example "C:\A\B": the backslash at 3 gives "C:\", which exists; at 5 it
					' gives "C:\A\", created if missing; then InStr returns 0 and the loop ends.
					If nLoop > 0 Then
						sPart = Strings.Left(sPath, nLoop)
						If Not DirExists(sPart) Then
							MkDir(sPart)
						End If
					End If
				Loop While nLoop
				' The last segment has no trailing backslash, so the loop never reaches it;
				' "C:\A\B" needs this MkDir, while "C:\A\B\" was already finished by the loop.
				If Strings.Right(sPath, 1) <> "\" Then MkDir(sPath)
			Else
				' Declining to create the directory clears the box, so a missing path is never
				' kept.
				eventSender.text = ""
			End If
		End If
		Exit Sub
		
ErrHand: 
		' A failed MkDir or a bad path also clears the box rather than keeping text that may not
		' be usable.
		eventSender.text = ""
		Exit Sub
	End Sub
End Class
