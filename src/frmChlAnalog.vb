' A channel picker lists the enabled entries among the 64 Display.Channel slots whose labels start
' with the typed prefix in SortKey. Letters, space and Shift+minus typed in the list extend the
' prefix and Backspace shortens it, each change rebuilding the list through LoadChannels. Cancel
' or Esc sets SelectedChannel to -1, while OK, Enter and double-click just close the form.
Option Strict Off
Option Explicit On
Imports System.Windows.Forms
Friend Class frmChlAnalog
	Inherits System.Windows.Forms.Form
	Private SortKey As String

	Sub LoadChannels()
		On Error GoTo errLoadList

		Dim j As Short
		Dim lCounter As Short
		Dim lSelectedItem As Short
		Dim sChlLabel As String

		lstChannels.Items.Clear()

		lCounter = 0

		For j = 0 To 63
			' Labels are upper-cased before comparison, so prefix "TE" matches "Temp1"; an empty
			' SortKey matches every enabled channel through the Or.
			If (Display.Channel(j).Enabled And (UCase(Microsoft.VisualBasic.Left(Display.Channel(j).Label, Len(SortKey))) = SortKey Or SortKey = "")) Then
				sChlLabel = RTrim(Display.Channel(j).Label)
				lstChannels.Items.Insert(lCounter, sChlLabel)

				If j = SelectedChannel Then
					lSelectedItem = lCounter
				End If

				lCounter = lCounter + 1
			End If


		Next j

		If lstChannels.Items.Count > 0 Then
			' If SelectedChannel is filtered out, lSelectedItem stays 0, so the first item is
			' selected.
			If lSelectedItem > 0 Then
				lstChannels.SelectedIndex = lSelectedItem
			Else
				lstChannels.SelectedIndex = 0
			End If

		End If
		Exit Sub

errLoadList:

	End Sub
	'########################################################################
	'########################################################################

	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		SelectedChannel = -1


		Me.Close()

	End Sub

	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click

		Me.Close()


	End Sub

	Private Sub frmChlAnalog_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		' Dividing KeyData by &H10000 leaves the modifier bits: Shift 1, Ctrl 2, Alt 4.
		Dim Shift As Short = eventArgs.KeyData \ &H10000

		Select Case KeyCode
			Case 37, 39, 38, 40, 9, 13

			Case 27 'ESC
				cmdCancel.PerformClick()

		End Select

	End Sub

	Private Sub frmChlAnalog_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		SortKey = ""
		LoadChannels()

	End Sub

	Private Sub lstChannels_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstChannels.DoubleClick
		Me.Close()
	End Sub

	Private Sub lstChannels_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lstChannels.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000

		System.Windows.Forms.Application.DoEvents()

		Select Case KeyCode

			Case 37, 39, 38, 40, 9, 17, 16 'LEFT ARROW, RIGHT ARROW, UP ARROW, DOWN ARROW, Tab, CTRL, SHIFT
				Exit Sub


			Case System.Windows.Forms.Keys.Enter : Me.Close()

			Case 27 'ESC
				Exit Sub

			Case 8 'BACKSPACE

				If Len(SortKey) > 0 Then
					SortKey = Microsoft.VisualBasic.Left(SortKey, Len(SortKey) - 1)
					LoadChannels()
				End If

			Case 189

				' Only Shift alone gives 1, so Shift+minus (key 189) adds an underscore.
				Select Case (Shift And 7)
					Case 1

						SortKey = SortKey & "_"
						LoadChannels()
				End Select


			Case 65 To 90, 32 'A-Z, " "
				' Codes 65 to 90 give uppercase letters, matching the upper-cased labels.
				SortKey = SortKey & Chr(KeyCode)
				LoadChannels()

			Case Else

		End Select

	End Sub
End Class
