''' <summary>
''' Shows the 64 ECU channels (128 to 191) in a grid with their label, display scale, offset and
''' units, and on OK copies the edited scale and offset back into SetupData.ECUCal. Double-clicking
''' a name or units cell edits that channel's record in CHANNEL.DSC instead. ReadConfiguration loads
''' one fixed-length record into ChlData. The change is applied to ChlData, Display.Channel and the
''' grid, and SaveConfiguration writes ChlData back to the same slot. ReadConfiguration must succeed
''' before SaveConfiguration, because the save writes whatever ChlData currently holds.
''' </summary>
Friend Class frmECUCal
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Only its length is used, to skip the file header when locating a channel record.
    ''' </summary>
    Dim tHeader As DefHeaderRecord
    ''' <summary>
    ''' Shared buffer: ReadConfiguration fills it, the double-click handler edits it, and
    ''' SaveConfiguration writes it out.
    ''' </summary>
    Dim ChlData As ChannelDefRecord

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        Dim i As Short
        Dim prompt As String

        'Write display scale and offset info
        For i = 0 To 63
            ' Grid row i holds ECUCal(i), which is channel 128 + i; column 1 is the scale and
            ' column 2 the offset, matching the layout set in Load.
            SetupData.ECUCal(i).EScale = DGMaps.Item(1, i).Value
            SetupData.ECUCal(i).EOffset = DGMaps.Item(2, i).Value
        Next

        CloseSetupFile()

        prompt = ">Updating ECU Calibrations"
        With frmMDIForm.lstMessages
            .Items.Add((prompt))
            ' Setting TopIndex to the last item scrolls the message list so the new line is
            ' visible.
            .TopIndex = frmMDIForm.lstMessages.Items.Count - 1

        End With

        ' Closes the form through the Cancel handler.
        cmdCancel.PerformClick()

    End Sub

    Private Sub frmECUCal_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Escape
                cmdCancel.PerformClick()
        End Select
    End Sub

    Private Sub frmECUCal_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim i, j As Short

        'initialise data grids
        DGMaps.RowCount = 64

        For j = 0 To 63
            ' Row headers show the channel number, so row 5 reads "133".
            DGMaps.Rows(j).HeaderCell.Value = Format$(128 + j, "000")
        Next j

        For i = 0 To 63
            ' Columns: 0 label, 1 scale, 2 offset, 3 units.
            DGMaps.Item(0, i).Value = Display.Channel(128 + i).Label
            DGMaps.Item(1, i).Value = SetupData.ECUCal(i).EScale
            DGMaps.Item(2, i).Value = SetupData.ECUCal(i).EOffset
            DGMaps.Item(3, i).Value = Display.Channel(128 + i).Units
        Next
    End Sub

    Private Sub DGMaps_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGMaps.CellEndEdit
        Dim row As Short = e.RowIndex
        Dim col As Short = e.ColumnIndex
        ' Edited cells turn red as a visual mark only; nothing is saved until OK.
        DGMaps.Rows(row).Cells(col).Style.ForeColor = System.Drawing.Color.Red
    End Sub

    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp.Click
        Call HtmlHelp(Me.Handle.ToInt32, HelpFileName, 15, 5100)
    End Sub

    Private Sub DGMaps_CellMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGMaps.CellMouseDoubleClick
        ' A click on the column header gives RowIndex -1 (ch 127), but the next line exits before
        ' ch is used.
        Dim ch As Integer = e.RowIndex + 128
        Dim defName As String
        If e.RowIndex < 0 Then Exit Sub

        Select Case e.ColumnIndex
            Case 0  'channel name
                ' Only name edits require SecurityLevel 2; units can be edited at any level.
                If SecurityLevel = 2 Then
                    If ReadConfiguration(ch) Then
                        defName = InputBox("Enter new ECU channel name:", "Edit Name", RTrim$(ChlData.Label))
                        ' An empty entry, which is also what a cancelled InputBox returns, leaves
                        ' the value unchanged.
                        If defName <> "" Then
                            ChlData.Label = RTrim$(defName)
                            Display.Channel(ch).Label = ChlData.Label
                            DGMaps.Item(0, e.RowIndex).Value = Display.Channel(ch).Label
                            SaveConfiguration(ch)
                        End If
                    End If
                Else
                    MsgBox("Channel names can only be edited when logged in as Supervisor.", MsgBoxStyle.Exclamation, "Edit Channel")
                End If
            Case 3   'channel units
                If ReadConfiguration(ch) Then
                    defName = InputBox("Enter channel units:", "Edit Units", RTrim$(ChlData.Units))
                    If defName <> "" Then
                        ChlData.Units = RTrim$(defName)
                        Display.Channel(ch).Units = ChlData.Units
                        DGMaps.Item(3, e.RowIndex).Value = Display.Channel(ch).Units
                        SaveConfiguration(ch)
                    End If
                End If
        End Select
    End Sub

    Public Function ReadConfiguration(ByVal ch As Integer) As Boolean
        Dim Path As String, FNum As Integer

        Path = RTrim$(SetupDirectory) & "\" & "CHANNEL.DSC"
        FNum = FreeFile()

        If FileExists(Path) Then

            FileOpen(FNum, Path, OpenMode.Binary)

            Dim RecordStart As Long

            ' position to specified record
            RecordStart = Len(tHeader) + ch * Len(ChlData) + 1
            Seek(FNum, RecordStart)
            FileGet(FNum, ChlData)  ' Do the read

            FileClose(FNum)
            ' When the file is missing the function returns the default False, so the caller skips
            ' the edit.
            ReadConfiguration = True        ' indicate success
        Else
            MsgBox("Error: Channel descriptor file not found", MsgBoxStyle.Exclamation, "Read Channels")
        End If

    End Function

    Public Sub SaveConfiguration(ByVal ch As Integer)
        Dim Path As String
        Dim FNum As Integer
        Dim location As Long

        On Error GoTo WriteErr

        Path = RTrim$(SetupDirectory) & "\" & "CHANNEL.DSC"
        FNum = FreeFile()

        'open the file for random access
        FileOpen(FNum, Path, OpenMode.Binary)

        'position to specified record
        location = Len(tHeader) + ch * Len(ChlData) + 1
        Seek(FNum, location)
        ' Overwrites only this channel's record in place and leaves the other records untouched.
        FilePut(FNum, ChlData)

        FileClose(FNum) 'close the file

        Exit Sub

WriteErr:
        MsgBox("Error : " & Err.Description, MsgBoxStyle.Exclamation, "Save File")

    End Sub
End Class
