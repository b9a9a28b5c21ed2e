' Shows and edits the alarm settings held in the shared SetupData.Alarms array. Thirteen entries
' (0 to 12) appear as rows, and sixteen entries (0 to 15) are handled on load. On load the form
' clears each entry's runtime counters, gives every entry a channel number through LoadAlarmIDs,
' and then fills the list view through LoadChannelData, which converts raw limits using
' per-channel ECU calibration. Double-clicking a row or pressing Enter on it opens frmAlarmEdit,
' and the list is rebuilt only when that dialog returns OK. OK calls CloseSetupFile before
' closing, while Cancel and Escape close without it.
Option Strict Off
Option Explicit On
Friend Class frmAlarms
	Inherits System.Windows.Forms.Form

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdDefaults_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDefaults.Click
        ' Only entries 0 to 12 are reset, and 13 to 15 keep their values. Entry 0 gets the range 0
        ' to 8500 and the others get 20 to 235. Config 0 clears both flag bits that the list shows
        ' as the RPM and On/Off columns.
        If MsgBox("WARNING : All Alarm settings will be reset", CType(MsgBoxStyle.YesNo + MsgBoxStyle.Question, MsgBoxStyle), "Defaults") = MsgBoxResult.Yes Then
            Dim i As Short
            For i = 0 To 12
                If i = 0 Then
                    SetupData.Alarms(i).UpperLimit = 8500
                    SetupData.Alarms(i).LowerLimit = 0
                Else
                    SetupData.Alarms(i).UpperLimit = 235
                    SetupData.Alarms(i).LowerLimit = 20
                End If
                SetupData.Alarms(i).EnableRPM = 3000
                SetupData.Alarms(i).MaskTime = 2500
                SetupData.Alarms(i).Config = 0
            Next i

            LoadChannelData()
        End If
    End Sub

    Private Sub cmdEnable_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEnable.Click
        frmAlarmOn.ShowDialog()
		
	End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        ' This is the only path out of the form that calls CloseSetupFile.
        CloseSetupFile()

        Me.Close()

    End Sub

    Private Sub frmAlarms_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' The modifier keys sit above the low 16 bits of KeyData, but Shift is never read here.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Select Case KeyCode
            ' Navigation keys match this empty case and do nothing, so Escape is the only key that
            ' acts.
            Case System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.Return
            Case System.Windows.Forms.Keys.Escape
                cmdCancel.PerformClick()
        End Select
    End Sub
    Sub LoadChannelData()
        ' If an index into Display.Channel or ECUCal is out of range, control jumps to the label,
        ' leaving the list partly filled and no row selected.
        On Error GoTo LoadChannelError

        lvwAlarms.Items.Clear()

        Dim i As Short
        For i = 0 To 12
            Dim chan As Short = SetupData.Alarms(i).Channel

            Dim li As System.Windows.Forms.ListViewItem = lvwAlarms.Items.Add("")
            li.Text = RTrim(Display.Channel(chan).Label)
            ' Tag holds the alarm index i rather than the channel number, and SelectedIndexChanged
            ' reads it back.
            li.Tag = i

            ' Every branch assigns image 0, so the channel range has no visible effect.
            Select Case chan
                Case 0 To 63
                    li.ImageIndex = 0
                Case 64 To 64
                    li.ImageIndex = 0
                Case 128 To 159
                    li.ImageIndex = 0
                Case Else
                    li.ImageIndex = 0
            End Select
            ' Channel numbers from LoadAlarmIDs start at 128, so chan - STARTECUCHANNELS indexes ECUCal
            ' from 0. Example: raw 235 with EScale 0.5 and EOffset -40 displays as 77.5.
            Dim tmpStr As String = FormatDecimal(SetupData.Alarms(i).UpperLimit * SetupData.ECUCal(chan - STARTECUCHANNELS).EScale + SetupData.ECUCal(chan - STARTECUCHANNELS).EOffset)
            li.SubItems.Add(tmpStr)

            tmpStr = FormatDecimal(SetupData.Alarms(i).LowerLimit * SetupData.ECUCal(chan - STARTECUCHANNELS).EScale + SetupData.ECUCal(chan - STARTECUCHANNELS).EOffset)
            li.SubItems.Add(tmpStr)

            ' Bit &H40 of Config drives the RPM column.
            If SetupData.Alarms(i).Config And &H40 Then
                li.SubItems.Add("Yes") 'rpm
            Else
                li.SubItems.Add(" - ") 'rpm
            End If

            ' MaskTime is stored in milliseconds and shown in seconds, so the default 2500
            ' displays as 2.5.
            li.SubItems.Add(FormatDecimal(SetupData.Alarms(i).MaskTime / 1000#))

            ' Bit &H80 of Config drives the On/Off column.
            If SetupData.Alarms(i).Config And &H80 Then
                li.SubItems.Add("On")
            Else
                li.SubItems.Add("Off")
            End If

        Next i
        ' Rows are added in alarm-index order, so SelectedChannel addresses the matching row here,
        ' and a value above 12 would raise an error that jumps to the handler.
        lvwAlarms.Items.Item(CInt(SelectedChannel)).Selected = True
        Exit Sub

LoadChannelError:
    End Sub

    Private Sub frmAlarms_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim i As Short

        For i = 0 To 12
            ' Entries 0 to 12 start LowValue at &HFF, while 13 to 15 start it at 0.
            SetupData.Alarms(i).LowCounts = 0
            SetupData.Alarms(i).HighCounts = 0
            SetupData.Alarms(i).LowValue = &HFF
            SetupData.Alarms(i).HighValue = 0
            SetupData.Alarms(i).Timer_Renamed = 0
            SetupData.Alarms(i).Timer2 = 0
        Next


        For i = 13 To 15
            SetupData.Alarms(i).LowCounts = 0
            SetupData.Alarms(i).HighCounts = 0
            SetupData.Alarms(i).LowValue = 0
            SetupData.Alarms(i).HighValue = 0
            SetupData.Alarms(i).Timer_Renamed = 0
            SetupData.Alarms(i).Timer2 = 0
        Next


        ' Setting this before LoadChannelData makes the first row the selected one when the form
        ' opens.
        SelectedChannel = 0

        LoadAlarmIDs()

        LoadChannelData()
    End Sub

    ''' <summary>
    ''' Channels 135, 141 and 142 are skipped, and entries 13 to 15 get channels but never appear in
    ''' the list.
    ''' </summary>
    Sub LoadAlarmIDs()

        SetupData.Alarms(0).Channel = 128
        SetupData.Alarms(1).Channel = 129
        SetupData.Alarms(2).Channel = 130
        SetupData.Alarms(3).Channel = 131
        SetupData.Alarms(4).Channel = 132
        SetupData.Alarms(5).Channel = 133
        SetupData.Alarms(6).Channel = 134
        SetupData.Alarms(7).Channel = 136
        SetupData.Alarms(8).Channel = 137
        SetupData.Alarms(9).Channel = 138
        SetupData.Alarms(10).Channel = 139
        SetupData.Alarms(11).Channel = 140
        SetupData.Alarms(12).Channel = 143 'afr
        SetupData.Alarms(13).Channel = 150
        SetupData.Alarms(14).Channel = 151
        SetupData.Alarms(15).Channel = 152
    End Sub

    Private Sub lvwAlarms_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lvwAlarms.DoubleClick
        Dim result As DialogResult

        ' The list is rebuilt only when the edit dialog returns OK, so a cancelled edit leaves the
        ' shown values as they were.
        result = frmAlarmEdit.ShowDialog()

        If result = System.Windows.Forms.DialogResult.OK Then
            LoadChannelData()
        End If

    End Sub

    Private Sub lvwAlarms_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lvwAlarms.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        Dim result As DialogResult

        Select Case KeyCode
            Case System.Windows.Forms.Keys.Enter
                result = frmAlarmEdit.ShowDialog()

                If result = System.Windows.Forms.DialogResult.OK Then
                    LoadChannelData()
                End If

            Case Else

        End Select
    End Sub

    Private Sub lvwAlarms_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvwAlarms.SelectedIndexChanged
        If lvwAlarms.SelectedItems.Count > 0 Then
            ' When the selection is cleared, SelectedChannel falls back to 0, the first row.
            SelectedChannel = CShort(lvwAlarms.SelectedItems(0).Tag)
        Else
            SelectedChannel = 0
        End If

    End Sub
End Class
