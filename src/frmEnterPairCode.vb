' Dialog that collects a five-character pair code. OK is enabled only while the text box holds
' exactly five characters, and OK copies the text into NumericText before closing. Cancel or
' Escape closes without touching NumericText.
Option Strict Off
Option Explicit On
Friend Class frmEnterPairCode
    Inherits System.Windows.Forms.Form

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()

    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        ' Callers read NumericText after the form closes, so a cancelled dialog leaves whatever
        ' value it held before.
        NumericText = txtPair.Text
        Me.Close()

    End Sub
    Private Sub frmBlockEdit_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        Select Case KeyCode
            Case System.Windows.Forms.Keys.Enter
            Case System.Windows.Forms.Keys.Down
            Case System.Windows.Forms.Keys.Escape
                cmdCancel.PerformClick()
            Case System.Windows.Forms.Keys.Up
            Case System.Windows.Forms.Keys.Tab
            Case System.Windows.Forms.Keys.Left
            Case System.Windows.Forms.Keys.Right
        End Select
    End Sub
    Private Sub txtPair_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPair.TextChanged

        ' Only the character count is checked, not the content. Four or six characters disable OK,
        ' and so would five letters.
        If Len(txtPair.Text) = 5 Then
            cmdOK.Enabled = True
        Else
            cmdOK.Enabled = False
        End If

    End Sub
End Class
