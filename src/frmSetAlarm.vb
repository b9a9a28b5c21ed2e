' Edits the alarm settings of the channel selected by the shared CurrentChannel index. Load copies
' that channel's label, limits and two flags from the Channel and Monitor arrays into the
' controls, and OK writes the edited values back to the same Monitor entry. CurrentChannel must
' not change while the form is open.
Option Strict Off
Option Explicit On
Public Class frmSetAlarm
	Inherits System.Windows.Forms.Form
	
	Private Sub SetAlarm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtChannel.Text = Channel(CurrentChannel).Label
        txtUpper.Text = FormatDecimal(Monitor(CurrentChannel).UpperLimit)
        txtLower.Text = FormatDecimal(Monitor(CurrentChannel).LowerLimit)
        txtRPM.Text = FormatDecimal(Monitor(CurrentChannel).RPMLimit)
        If Monitor(CurrentChannel).RPMQualified Then
            chkRPM.Checked = True
        Else
            chkRPM.Checked = False
        End If
        If Monitor(CurrentChannel).Alarm Then
            chkEnable.Checked = True
        Else
            chkEnable.Checked = False
        End If

    End Sub

	Private Sub SetAlarm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = e.KeyCode
		Dim Shift As Short = e.KeyData \ &H10000
		
		' Only Escape acts; the other listed keys match empty cases and do nothing.
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Left
			Case System.Windows.Forms.Keys.Right
			Case System.Windows.Forms.Keys.Up
			Case System.Windows.Forms.Keys.Down
			Case System.Windows.Forms.Keys.Tab
			Case System.Windows.Forms.Keys.Return
			Case System.Windows.Forms.Keys.Escape
                cmdCancel.PerformClick()
		End Select
	End Sub
	
	Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        ' Val reads only the leading numeric part of the text, so "12.5abc" stores 12.5 and blank
        ' or non-numeric text stores 0.
        Monitor(CurrentChannel).UpperLimit = Val(txtUpper.Text)
        Monitor(CurrentChannel).LowerLimit = Val(txtLower.Text)
        Monitor(CurrentChannel).RPMLimit = Val(txtRPM.Text)
        If chkRPM.Checked Then
            Monitor(CurrentChannel).RPMQualified = True
        Else
            Monitor(CurrentChannel).RPMQualified = False
        End If
        If chkEnable.Checked Then
            Monitor(CurrentChannel).Alarm = True
        Else
            Monitor(CurrentChannel).Alarm = False
        End If
    End Sub

    ''' <summary>
    ''' Closing writes nothing back, so any edits made since load are dropped.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
End Class
