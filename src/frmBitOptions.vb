' Edits one byte-sized constant as eight radio buttons, with each button standing for one bit from
' 1 to 128. On load, the form places itself at wXPos/wYPos and pauses frmMDIForm.Timer1. It then
' checks buttons from the bits of NumericValue and relabels them according to the selected
' constant's name. Closing with cmdClose or Escape goes through SaveConstant, which writes the
' checked button's bit back into NumericValue. FormClosed turns the timer back on.
Option Strict Off
Option Explicit On
Friend Class frmBitOptions
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns the checked button into a single bit value. Each later test overwrites the earlier
    ''' result, so if several buttons read as checked the highest bit wins, and if none is checked
    ''' NumericValue becomes 0. For example, RadioButton3 checked gives 8.
    ''' </summary>
    Sub SaveConstant()
        Dim privNum As Integer

        privNum = 0
        If RadioButton0.Checked Then privNum = 1
        If RadioButton1.Checked Then privNum = 2
        If RadioButton2.Checked Then privNum = 4
        If RadioButton3.Checked Then privNum = 8
        If RadioButton4.Checked Then privNum = 16
        If RadioButton5.Checked Then privNum = 32
        If RadioButton6.Checked Then privNum = 64
        If RadioButton7.Checked Then privNum = 128
        NumericValue = privNum
    End Sub

    ''' <summary>
    ''' Saving before Close means NumericValue already holds the selection by the time the form is
    ''' gone.
    ''' </summary>
    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        SaveConstant()
        Me.Close()
    End Sub

    Private Sub frmBitOptions_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode

        ' Arrow, Tab and Enter fall into empty cases and do nothing. Escape is the only key that
        ' acts, and it routes through cmdClose, so Escape saves the selection instead of
        ' discarding it.
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Left
            Case System.Windows.Forms.Keys.Right
            Case System.Windows.Forms.Keys.Up
            Case System.Windows.Forms.Keys.Down
            Case System.Windows.Forms.Keys.Tab


            Case System.Windows.Forms.Keys.Enter
            Case System.Windows.Forms.Keys.Escape
                cmdClose.PerformClick()

        End Select
    End Sub
    Private Sub frmBitOptions_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim temp As Integer
        Dim temp2 As String

        Me.Top = wYPos
        Me.Left = wXPos
        ' The timer stays off while this form is open, and FormClosed re-enables it.
        frmMDIForm.Timer1.Enabled = False

        ' Each bit is tested on its own against the stored value. For example, 12 (8 + 4) asks for
        ' RadioButton2 and RadioButton3 to be checked, and clears all the others.
        temp = NumericValue

        If (temp And 1) > 0 Then
            RadioButton0.Checked = True
        Else
            RadioButton0.Checked = False
        End If

        If (temp And 2) > 0 Then
            RadioButton1.Checked = True
        Else
            RadioButton1.Checked = False
        End If

        If (temp And 4) > 0 Then
            RadioButton2.Checked = True
        Else
            RadioButton2.Checked = False
        End If


        If (temp And 8) > 0 Then
            RadioButton3.Checked = True
        Else
            RadioButton3.Checked = False
        End If

        If (temp And 16) > 0 Then
            RadioButton4.Checked = True
        Else
            RadioButton4.Checked = False
        End If

        If (temp And 32) > 0 Then
            RadioButton5.Checked = True
        Else
            RadioButton5.Checked = False
        End If

        If (temp And 64) > 0 Then
            RadioButton6.Checked = True
        Else
            RadioButton6.Checked = False
        End If

        If (temp And 128) > 0 Then
            RadioButton7.Checked = True
        Else
            RadioButton7.Checked = False
        End If


        ' The constant is picked by FGIndex, MCIndex and SelectedConstant. Its name is
        ' right-trimmed and upper-cased so that trailing padding and letter case do not affect the
        ' match. A name that matches none of the cases keeps the button labels the form already
        ' had.
        temp2 = UCase(RTrim(FunctionGroup(FGIndex).ConBlock(MCIndex).Constant(SelectedConstant).Name))

        Select Case temp2
            ' This case relabels only the first four buttons, so RadioButton4 to RadioButton7 keep
            ' their existing text.
            Case "DASH INTENSITY"
                RadioButton0.Text = "Off"
                RadioButton1.Text = "Low"
                RadioButton2.Text = "Medium"
                RadioButton3.Text = "High"
            Case "TRANSMISSION OPTIONS"
                RadioButton0.Text = "Lenco Racing"
                RadioButton1.Text = "Turbo 400"
                RadioButton2.Text = "Liberty Gears"
                RadioButton3.Text = "Reserved"
                RadioButton4.Text = "Reserved"
                RadioButton5.Text = "Reserved"
                RadioButton6.Text = "Reserved"
                RadioButton7.Text = "Reserved"
            Case "FAN CONTROL OPTIONS"
                RadioButton0.Text = "Fan Disabled"
                RadioButton1.Text = "Air Temp Control"
                RadioButton2.Text = "Coolant Temp Control"
                RadioButton3.Text = "Oil Temp Control"
                RadioButton4.Text = "Fuel Temp Control"
                RadioButton5.Text = "ECU Temp Control"
                RadioButton6.Text = "CDI Temp Control"
                RadioButton7.Text = "Reserved"
            Case "SIGNAL FRAME OPTIONS"
                RadioButton0.Text = "4+1 (default)"
                RadioButton1.Text = "8+1"
                RadioButton2.Text = "12+1"
                RadioButton3.Text = "16+1"
                RadioButton4.Text = "24x"
                RadioButton5.Text = "36x"
                RadioButton6.Text = "60-2"
                RadioButton7.Text = "5 tooth"
            Case "INJECTION MODE OPTIONS"
                RadioButton0.Text = "Standard Mode"
                RadioButton1.Text = "Staged Injection"
                RadioButton2.Text = "Biased Injection"
                RadioButton3.Text = "Nitrous Mode"
                RadioButton4.Text = "Reserved"
                RadioButton5.Text = "Reserved"
                RadioButton6.Text = "Reserved"
                RadioButton7.Text = "Reserved"
            Case "EXPANSION OPTIONS"
                RadioButton0.Text = "Uncalibrated"
                RadioButton1.Text = "RPM type"
                RadioButton2.Text = "Speed type"
                RadioButton3.Text = "Frequency"
                RadioButton4.Text = "Pulse"
                RadioButton5.Text = "Fuel Flow"
                RadioButton6.Text = "Reserved"
                RadioButton7.Text = "Reserved"
            ' Leaves every label unchanged, the same as an unlisted name.
            Case "ENABLE LAUNCH NITROUS"
                Exit Sub
        End Select

    End Sub
    Private Sub frmBitOptions_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Restores the timer paused in Load, whichever way the form was closed.
        frmMDIForm.Timer1.Enabled = True
    End Sub
End Class
