''' <summary>
''' Edits a 12-bit flag value held in the shared NumericValue. On load, the form is placed at wXPos,
''' wYPos and each bit from 1 to 2048 checks its control opt1_1 through opt12_1. On closing through
''' cmdClose, the checked controls are summed back into NumericValue.
''' </summary>
Friend Class frmFirord
	Inherits System.Windows.Forms.Form

	Private Sub cmdCancel_Click()
        Close()
	End Sub

    Sub SaveConstant()
        ' Each checked control adds its own power of two, so the sum is a bitmask; for example,
        ' opt1_1 and opt4_1 checked give 1 + 8 = 9, and nothing checked gives 0.
        Dim Temp As Integer
        Temp = 0
        If opt1_1.Checked Then Temp = Temp + 1
        If opt2_1.Checked Then Temp = Temp + 2
        If opt3_1.Checked Then Temp = Temp + 4
        If opt4_1.Checked Then Temp = Temp + 8
        If opt5_1.Checked Then Temp = Temp + 16
        If opt6_1.Checked Then Temp = Temp + 32
        If opt7_1.Checked Then Temp = Temp + 64
        If opt8_1.Checked Then Temp = Temp + 128
        If opt9_1.Checked Then Temp = Temp + 256
        If opt10_1.Checked Then Temp = Temp + 512
        If opt11_1.Checked Then Temp = Temp + 1024
        If opt12_1.Checked Then Temp = Temp + 2048

        NumericValue = Temp
    End Sub

    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        ' Saving before closing is what commits the edits to NumericValue.
        SaveConstant()
        Close()
    End Sub

    Private Sub frmFirord_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Select Case KeyCode

            Case Keys.Left

            Case Keys.Return

            Case Keys.Tab

            Case Keys.Right

            Case Keys.Up

            Case Keys.Down

            Case Keys.Escape
                ' Escape presses cmdClose, so it saves the choices rather than discarding them.
                cmdClose.PerformClick()

        End Select
    End Sub

    Private Sub frmFirord_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim Holder As Integer
        Me.Top = wYPos
        Me.Left = wXPos

        ' Only bits 1 through 2048 are read, and higher bits are dropped when SaveConstant
        ' rewrites NumericValue. Controls are only ever set to checked here, never cleared.
        Holder = CInt(NumericValue)

        If CBool(Holder And 1) Then opt1_1.Checked = True
        If CBool(Holder And 2) Then opt2_1.Checked = True
        If CBool(Holder And 4) Then opt3_1.Checked = True
        If CBool(Holder And 8) Then opt4_1.Checked = True
        If CBool(Holder And 16) Then opt5_1.Checked = True
        If CBool(Holder And 32) Then opt6_1.Checked = True
        If CBool(Holder And 64) Then opt7_1.Checked = True
        If CBool(Holder And 128) Then opt8_1.Checked = True
        If CBool(Holder And 256) Then opt9_1.Checked = True
        If CBool(Holder And 512) Then opt10_1.Checked = True
        If CBool(Holder And 1024) Then opt11_1.Checked = True
        If CBool(Holder And 2048) Then opt12_1.Checked = True

    End Sub
End Class
