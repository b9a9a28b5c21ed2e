' This form edits per-channel telemetry sample rates for up to 1024 channels and packs the active
' channels into a schedule of 32 slots with 16 entries each. On load it switches every rate off,
' copies saved rates for enabled channels, builds the schedule with LoadPackets and fills the
' grid. EditSampleRates applies a chosen rate to the selected rows, rebuilds the schedule, and
' redraws the grid if some channel would not fit. OK encodes the schedule into SetupData, rewrites
' the channel config list, stores a checksum and saves the network settings. TelemRate and
' MRTelemetry are the shared state: a rate code below 10 means active, 255 means off, and -1 marks
' a free schedule entry.
Imports System.Math

Friend Class frmMRTelem
	Inherits System.Windows.Forms.Form
	Private mDefault As String
	Private mAddress As String
	Private mPort As String
	Private Const MAXSAMPLERATES As Short = 7
	''' <summary>
	''' Working schedule of 32 slots; each slot's ChannelID array is sized to 16 entries in the Load
	''' handler before any other method touches it.
	''' </summary>
	Private MRTelemetry(31) As telMRPacketRecord

    Public Sub EditSampleRates()

        ' The rate code chosen in the dialog is read back from ReturnIndex; any result other than
        ' OK leaves rates and grid unchanged.
        If frmChlRates.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        For i As Short = 0 To (DGMaps.RowCount - 1)
            ' A row counts as selected if either its label cell or its rate cell is selected; the
            ' channel number comes from the Tag that LoadChannelData put on the rate cell.
            If DGMaps.Item(1, i).Selected Or DGMaps.Item(0, i).Selected Then
                Dim ChannelID As Integer = DGMaps(1, i).Tag
                TelemRate(ChannelID).SampleRate = ReturnIndex
                If (TelemRate(ChannelID).SampleRate < 10) Then
                    DGMaps.Item(1, i).Value = ConvertRate(TelemRate(ChannelID).SampleRate)
                    DGMaps.Rows(i).Cells(1).Style.ForeColor = Color.Blue
                Else
                    DGMaps.Item(1, i).Value = "Off"
                    DGMaps.Rows(i).Cells(1).Style.ForeColor = Color.Black
                End If
            End If
        Next i
        DGMaps.ClearSelection()

        ' LoadPackets has already set any channel it could not place to 255, so reloading the grid
        ' shows those channels as Off.
        If Not LoadPackets() Then
            MsgBox("Maximum telemetry bandwidth exceeded", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Telemetry")
            LoadChannelData()
        End If
        ShowBandwidth()

    End Sub


    ''' <summary>
    ''' Adds all 512 encoded entries in SetupData, empties included, and keeps the low 16 bits. For
    ''' example, one entry of 2053 plus 511 empties of -1 gives 1542, while an all-empty schedule
    ''' gives -512, which masks to 65024.
    ''' </summary>
    Public Function GetTelemCRC() As Integer
        ' Any error skips the Return, so the function yields 0.
        On Error GoTo Exit_Function
        Dim CRC As Integer
        Dim X As Short
        Dim PointIndex As Short
        Dim ChannelID As Integer

        CRC = 0
        For PointIndex = 0 To 31
            For X = 0 To 15
                ChannelID = SetupData.MRTelemetry(PointIndex).ChannelID(X)
                CRC = CRC + ChannelID
            Next X
        Next PointIndex

        Return CRC And &HFFFF
Exit_Function:

    End Function


    ''' <summary>
    ''' Rebuilds the schedule from TelemRate and returns False if any active channel could not be
    ''' placed. Codes 3 to 9 are handled in turn, and code 3 places a channel in every slot. Each
    ''' channel takes the first slot X that has a free entry Y. It is then repeated at entry Y every
    ''' step slots until the index passes 31. For example, code 5 starting at slot 1 fills slots 1,
    ''' 5, 9 and so on up to 29.
    ''' </summary>
    Public Function LoadPackets() As Boolean

        On Error GoTo Exit_Function
        Dim X, Y As Short
        Dim HasChannels As Boolean
        Dim PacketLength(31) As Short
        Dim mbps As Short
        Dim ListIndex As Short
        Dim SpaceAvailable As Short
        Dim ChannelIndex As Short

        For Y = 0 To 31
            For X = 0 To 15
                MRTelemetry(Y).ChannelID(X) = -1
            Next X
        Next Y

        LoadPackets = True
        ' Resets the per-slot payload totals, counted in DataLength units with a cap of 16.
        ReDim PacketLength(31)
        For mbps = 3 To 9
            For ChannelIndex = 0 To 1023
                If TelemRate(ChannelIndex).SampleRate = mbps Then
                    HasChannels = False
                    For X = 0 To 31
                        For Y = 0 To 15
                            ' The first free entry picks both the start slot and the entry index
                            ' reused in every later slot.
                            If MRTelemetry(X).ChannelID(Y) = -1 Then
                                ListIndex = X
                                Do
                                    SpaceAvailable = PacketLength(ListIndex) + Channel(ChannelIndex).DataLength
                                    ' If adding this channel would push the slot past 16 units,
                                    ' the search moves on to the next start slot.
                                    If SpaceAvailable > 16 Then GoTo Skip_Loop
                                    PacketLength(ListIndex) = CShort(PacketLength(ListIndex) + Channel(ChannelIndex).DataLength)
                                    MRTelemetry(ListIndex).ChannelID(Y) = ChannelIndex
                                    HasChannels = True
                                    ' Step between repeats: 1, 2, 4, 8, 16 slots, or 32 for codes
                                    ' 8 and 9, which places a single copy.
                                    Select Case TelemRate(ChannelIndex).SampleRate
                                        Case 3
                                            ListIndex = CShort(ListIndex + 1)
                                        Case 4
                                            ListIndex = CShort(ListIndex + 2)
                                        Case 5
                                            ListIndex = CShort(ListIndex + 4)
                                        Case 6
                                            ListIndex = CShort(ListIndex + 8)
                                        Case 7
                                            ListIndex = CShort(ListIndex + 16)
                                        Case 8, 9
                                            ListIndex = CShort(ListIndex + 32)
                                    End Select
                                    ' Passing slot 31 means the channel is fully placed, so both
                                    ' search loops end.
                                    If ListIndex > 31 Then GoTo Clear_List
                                Loop
                            End If
                        Next Y
Skip_Loop:
                    Next X
Clear_List:
                    ' A channel that found no room at all is switched off and failure is reported,
                    ' but later channels are still processed.
                    If HasChannels = False Then
                        TelemRate(ChannelIndex).SampleRate = 255
                        LoadPackets = False
                    End If
                End If
            Next ChannelIndex
        Next mbps
Exit_Function:

    End Function

    Public Sub ShowBandwidth()

        Dim X, Y As Short
        Dim TotalSamples As Short
        Dim TelemChannels As Short
        For X = 0 To 1023
            If TelemRate(X).SampleRate < 10 Then TelemChannels = CShort(TelemChannels + 1)
        Next X

        ' Usage is total DataLength across all entries over 512 units (32 slots times 16). For
        ' example, 64 units gives 0.125, which the percent format shows as 12.5%.
        For Y = 0 To 31
            For X = 0 To 15
                If MRTelemetry(Y).ChannelID(X) <> -1 Then
                    TotalSamples = CShort(TotalSamples + Channel(MRTelemetry(Y).ChannelID(X)).DataLength)
                End If
            Next X
        Next Y

        Dim usage As Single = CSng(TotalSamples / 512)
        lblUsage.Text = "Usage: " & Format(usage, "00.0%")
        StatusLabel1.Text = "Channels: " & Format(TelemChannels, "00")

    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes the working schedule into SetupData, adding the data length to each channel number as
    ''' a flag. Lengths 1, 2 and 4 add 1024, 2048 and 4096, and any other length is treated as 1.
    ''' For example, channel 10 with length 2 is stored as 2058, and empties stay -1.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        Dim X, Y As Short
        Dim TelemChannels, ChannelID As Short
        Dim ChannelIndex As Short

        For Y = 0 To 31
            For X = 0 To 15
                ChannelID = CShort(MRTelemetry(Y).ChannelID(X))
                If ChannelID <> -1 Then
                    Select Case CInt(Channel(MRTelemetry(Y).ChannelID(X)).DataLength)
                        Case 1
                            ChannelID = CShort(ChannelID + 1024)
                        Case 2
                            ChannelID = CShort(ChannelID + 2048)
                        Case 4
                            ChannelID = CShort(ChannelID + 4096)
                        Case Else
                            ChannelID = CShort(ChannelID + 1024)
                    End Select
                End If
                SetupData.MRTelemetry(Y).ChannelID(X) = ChannelID
            Next X
        Next Y


        ' Rebuilds the config list with the active channels in ascending channel order. It stops
        ' after 256 entries.
        TelemChannels = 0
        For ChannelIndex = 0 To 1023

            If TelemRate(ChannelIndex).SampleRate < 10 Then
                mTelemConfig(TelemChannels).ChannelID = ChannelIndex
                mTelemConfig(TelemChannels).DataLength = CByte(Channel(ChannelIndex).DataLength)
                mTelemConfig(TelemChannels).SampleRate = TelemRate(ChannelIndex).SampleRate
                TelemChannels = CShort(TelemChannels + 1)
                If TelemChannels > 255 Then Exit For
            End If

        Next ChannelIndex
        SetupData.TelemetryChannels = TelemChannels

        ' Computed after SetupData has been written, so the checksum covers the encoded values.
        SetupData.MRTelemetryCRC = CVLong(GetTelemCRC())

        ' Index 0 is Multicast, matching the item order added in the Load handler.
        If cboDefault.SelectedIndex = 0 Then
            SaveSetting("Power to Win 9.0\Telemetry", "Multicast", "Default", "Yes")
        Else
            SaveSetting("Power to Win 9.0\Telemetry", "Multicast", "Default", "No")
        End If

        SaveSetting("Power to Win 9.0\Telemetry", "Multicast", "Address", txtAddress.Text)
        SaveSetting("Power to Win 9.0\Telemetry", "Multicast", "Port", txtPort.Text)

        CloseSetupFile()
        ' The changes are saved before the form closes through the Cancel button's handler.
        cmdCancel.PerformClick()

    End Sub

    Private Sub cmdPort_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        ' ReturnIndex is preloaded with the current baud; a -1 after the dialog leaves the setting
        ' unchanged.
        ReturnIndex = SetupData.TelemetryBaud
        NumericText = "Telemetry"
        frmSerialPort.ShowDialog()
        If ReturnIndex <> -1 Then SetupData.TelemetryBaud = ReturnIndex

    End Sub

    Private Sub frmMRTelem_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Only Escape does anything; the other listed keys match empty cases and are ignored.
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Tab
            Case System.Windows.Forms.Keys.Left
            Case System.Windows.Forms.Keys.Up
            Case System.Windows.Forms.Keys.Right
            Case System.Windows.Forms.Keys.Down
            Case System.Windows.Forms.Keys.Return
            Case System.Windows.Forms.Keys.Escape
                cmdCancel.PerformClick()
        End Select

    End Sub

    Private Sub frmMRTelem_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim TelemIndex As Integer
        Dim mIndex As Short
        Dim PointIndex As Integer


        For PointIndex = 0 To 31
            ReDim MRTelemetry(PointIndex).ChannelID(15)
        Next PointIndex

        ' Every channel starts off, and only saved entries for enabled channels are turned back
        ' on.
        ReDim TelemRate(1023)
        For mIndex = 0 To 1023
            TelemRate(mIndex).SampleRate = 255
        Next mIndex

        For TelemIndex = 0 To SetupData.TelemetryChannels - 1
            mIndex = mTelemConfig(TelemIndex).ChannelID
            If Channel(mIndex).Enabled Then
                TelemRate(mIndex).SampleRate = mTelemConfig(TelemIndex).SampleRate
            End If
        Next TelemIndex
        ' The schedule must exist before LoadChannelData, because it ends with ShowBandwidth
        ' reading MRTelemetry.
        LoadPackets()
        LoadChannelData()

        SelectedChannel = 0

        ' Registry defaults apply when nothing has been saved yet.
        mDefault = GetSetting("Power to Win 9.0\Telemetry", "Multicast", "Default", "Yes")
        mAddress = GetSetting("Power to Win 9.0\Telemetry", "Multicast", "Address", "235.0.0.1")
        mPort = GetSetting("Power to Win 9.0\Telemetry", "Multicast", "Port", "9090")

        cboDefault.Items.Add("Multicast")
        cboDefault.Items.Add("Broadcast")
        If mDefault = "Yes" Then
            cboDefault.SelectedIndex = 0
        Else
            cboDefault.SelectedIndex = 1
        End If
        txtPort.Text = mPort
        txtPort.SelectionLength = Len(txtPort.Text)
        txtAddress.Text = mAddress
        txtAddress.SelectionLength = Len(txtAddress.Text)

    End Sub

    Public Sub LoadChannelData()

        Dim RowIndex As Short
        Dim ChannelIndex As Short

        ' The first pass counts enabled channels to size the grid. The second pass fills rows in
        ' the same order, so row indexes line up.
        DGMaps.RowCount = 0
        For ChannelIndex = 0 To 1023
            If Channel(ChannelIndex).Enabled Then
                DGMaps.RowCount = DGMaps.RowCount + 1
            End If
        Next ChannelIndex

        RowIndex = 0
        For ChannelIndex = 0 To 1023
            If Channel(ChannelIndex).Enabled Then
                DGMaps.Rows(RowIndex).HeaderCell.Value = Format(ChannelIndex, "000")
                DGMaps.Item(0, RowIndex).Value = Channel(ChannelIndex).Label
                If (TelemRate(ChannelIndex).SampleRate < 10) Then
                    DGMaps.Item(1, RowIndex).Value = ConvertRate(TelemRate(ChannelIndex).SampleRate)
                    DGMaps.Rows(RowIndex).Cells(1).Style.ForeColor = Color.Blue
                Else
                    DGMaps.Item(1, RowIndex).Value = "Off"
                    DGMaps.Rows(RowIndex).Cells(1).Style.ForeColor = Color.Black
                End If
                ' The Tag holds the channel number that EditSampleRates and the double-click
                ' handler use to map a row back to a channel.
                DGMaps.Item(1, RowIndex).Tag = ChannelIndex
                RowIndex = RowIndex + 1
            End If
        Next ChannelIndex
        ShowBandwidth()

    End Sub

    Private Sub cboDefault_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDefault.SelectedIndexChanged

        ' The address box is editable only for Multicast.
        If cboDefault.SelectedIndex = 0 Then
            txtAddress.Enabled = True
        Else
            txtAddress.Enabled = False
        End If

    End Sub

    Private Sub cmdHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdHelp.Click

        Call HtmlHelp(Me.Handle.ToInt32, HelpFileName, HH_HELP_CONTEXT, 5300)

    End Sub

    Private Sub DGMaps_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGMaps.CellDoubleClick

        ' Clicks on the column header arrive with row -1 and are ignored.
        If e.RowIndex < 0 Then Exit Sub
        SelectedChannel = DGMaps(1, e.RowIndex).Tag

    End Sub
End Class
