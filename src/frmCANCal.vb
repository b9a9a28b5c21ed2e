''' <summary>
''' Lets the user review and edit calibrations for CAN channels 224 to 255, shown as 32 grid rows.
''' On load, the grid is filled from the Channel labels and from the SetupData.ECUExp scale, offset
''' and type. Scale and offset edits turn red and are copied back to SetupData only when OK is
''' pressed, after which CloseSetupFile is called. The type column is edited through a combo box
''' that a click places over the cell, and leaving that cell stores the chosen index at once.
''' Double-clicking a name reads that channel's record from CHANNEL.DSC into ChlData, changes its
''' label and writes it back at the same offset.
''' </summary>
Friend Class frmCANCal
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Used only for its length, which sets where channel records start in CHANNEL.DSC.
    ''' </summary>
    Private tHeader As DefHeaderRecord
    ''' <summary>
    ''' Record buffer shared by ReadConfiguration and SaveConfiguration; the label edit relies on
    ''' the read filling it before it is changed and saved.
    ''' </summary>
    Private ChlData As ChannelDefRecord
    ''' <summary>
    ''' Row the combo box was last placed over; while it is -1, CellLeave stores no type.
    ''' </summary>
    Private cboRow As Integer = -1


	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub

	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Dim Ch As Short
		Dim Message As String

		'Save changed calibrations
		For Ch = 0 To 31
			' Row Ch maps to ECUExp(Ch), which is channel Ch + 224. The type column is not read
			' here because CellLeave has already stored it.
			SetupData.ECUExp(Ch).EScale = DGMaps.Item(1, Ch).Value
            SetupData.ECUExp(Ch).EOffset = DGMaps.Item(2, Ch).Value
		Next Ch
        CloseSetupFile()

        Message = ">Updating CAN Calibrations"
        frmMDIForm.lstMessages.Items.Add(Message)
        ' Scrolls the message list so the newly added line becomes the top visible item.
        frmMDIForm.lstMessages.TopIndex = CInt(frmMDIForm.lstMessages.Items.Count) - 1

        cmdCancel.PerformClick()
    End Sub


    Private Sub frmCANCal_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode

        Select Case KeyCode
            Case System.Windows.Forms.Keys.Escape
                ' Escape acts as Cancel, so grid edits to scale and offset are not stored.
                cmdCancel.PerformClick()
        End Select
    End Sub

    Private Sub frmCANCal_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim i As Short

        DGMaps.RowCount = 32
        For i = 0 To 31
            ' The row header shows the channel number padded to three digits, e.g. row 0 shows
            ' "224" and row 31 shows "255".
            DGMaps.Rows(i).HeaderCell.Value = Format(i + 224, "000")
        Next i

        For i = 0 To 31
            ' The label comes from Channel(i + 224) while the calibration comes from ECUExp(i), so
            ' ECUExp index 0 belongs to channel 224.
            DGMaps.Item(0, i).Value = Channel(i + 224).Label
            DGMaps.Item(1, i).Value = SetupData.ECUExp(i).EScale
            DGMaps.Item(2, i).Value = SetupData.ECUExp(i).EOffset
            DGMaps.Item(3, i).Value = GetCalType(SetupData.ECUExpType(i))
        Next i

        ' The item order must match the GetCalType codes 0 to 3, because SelectedIndex is stored
        ' directly as the type.
        cbotype.Items.Clear()
        cbotype.Items.Add("Linear")
        cbotype.Items.Add("Logarithmic")
        cbotype.Items.Add("Exponential")
        cbotype.Items.Add("Power")
    End Sub

  
    Private Sub DGMaps_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGMaps.CellEndEdit
        Dim r As Short = e.RowIndex
        Dim c As Short = e.ColumnIndex

        ' Marks the edited cell; nothing in this form resets the colour.
        DGMaps.Rows(r).Cells(c).Style.ForeColor = Drawing.Color.Red
    End Sub

    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp.Click

        HtmlHelp(Me.Handle.ToInt32, HelpFileName, HH_HELP_CONTEXT, 5100)

    End Sub

    Private Sub DGMaps_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGMaps.CellMouseClick
        Dim r As Short = e.RowIndex
        Dim c As Short = e.ColumnIndex

        If c = 3 Then
            ' Passing True gives only the visible part of the cell, so the combo covers what the
            ' user sees.
            Dim R2 As Rectangle = DGMaps.GetCellDisplayRectangle(c, r, True)

            cbotype.Left = R2.Left
            cbotype.Top = R2.Top
            cbotype.Width = R2.Width
            cbotype.Visible = True
            cboRow = r
            Try
                ' A stored type outside the item range makes SelectedIndex throw, and the combo
                ' then falls back to Linear.
                cbotype.SelectedIndex = SetupData.ECUExpType(r)
            Catch ex As Exception
                cbotype.SelectedIndex = 0
            End Try
        Else
            cbotype.Visible = False
        End If
    End Sub

    Private Sub DGMaps_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGMaps.CellLeave
        Dim r As Short = e.RowIndex
        Dim c As Short = e.ColumnIndex

        ' Commits only when leaving the type cell of the row the combo was opened for. The change
        ' reaches SetupData even if Cancel is pressed later.
        If c = 3 And r = cboRow Then
            SetupData.ECUExpType(r) = cbotype.SelectedIndex
            DGMaps.Item(3, r).Value = GetCalType(SetupData.ECUExpType(r))
        End If
    End Sub

    '********************************************************
    'Name: DGMaps_CellMouseDoubleClick
    'Returns: None
    'Description: Allow channel name to be edited
    '********************************************************
    Private Sub DGMaps_CellMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGMaps.CellMouseDoubleClick
        Dim Ch As Integer
        Dim NewLabel As String

        If e.ColumnIndex = 0 And e.RowIndex >= 0 Then
            Ch = e.RowIndex + 224
            ' Rows 0 to 15 (channels 224 to 239) need SecurityLevel 2; channels 240 to 255 can be
            ' renamed by anyone.
            If (Ch > 239) Or (SecurityLevel = 2) Then
                If ReadConfiguration(Ch) Then
                    NewLabel = InputBox("Enter new CAN channel name:", "Edit Name", RTrim(ChlData.Label))
                    ' InputBox returns an empty string when cancelled, so empty input leaves the
                    ' label unchanged.
                    If NewLabel <> "" Then
                        ChlData.Label = RTrim(NewLabel)
                        Channel(Ch).Label = ChlData.Label
                        DGMaps.Item(0, e.RowIndex).Value = Channel(Ch).Label
                        SaveConfiguration(Ch)
                    End If
                End If
            Else
                MsgBox("This channel can only be edited when logged in as Supervisor.", MsgBoxStyle.Exclamation, "Edit Channel")
            End If
        End If
    End Sub

    Public Function ReadConfiguration(ByVal ch As Integer) As Boolean
        'Read configuration header block (padded to DefSize bytes) Then read
        'requested channel definition; return value is FALSE if error encountered
        Dim FN As String
        Dim FilePos As Long
        Dim FileNo = FreeFile()

        FN = RTrim(SetupDirectory) & "\CHANNEL.DSC"
        If FileExists(FN) Then
            FileOpen(FileNo, FN, OpenMode.Binary, OpenAccess.Default, OpenShare.Default, -1)
            ' File positions are 1-based, hence the +1. With a 100-byte header and 50-byte
            ' records, channel 224 starts at 100 + 11200 + 1 = 11301.
            FilePos = Len(tHeader) + (ch * Len(ChlData)) + 1 'Allow for header
            Seek(FileNo, FilePos)
            'UPGRADE_WARNING: Get was upgraded to FileGet and has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="A5EB81D8-40E9-473C-83C2-20DAF86439DA"'
            FileGet(FileNo, ChlData)
            FileClose(FileNo)
            ' Returns False only when the file is missing; otherwise True once the record is read.
            ReadConfiguration = True
        Else
            MsgBox("Error: Channel descriptor file not found", MsgBoxStyle.Exclamation, "Read Channels")
        End If
    End Function

    Public Sub SaveConfiguration(ByVal ch As Integer)
        'Save requested definition block
        Dim FN As String
        Dim FilePos As Long
        Dim FileNo = FreeFile()
        ' Errors from opening, seeking or writing are shown to the user in a message box instead
        ' of being raised.
        On Error GoTo ErrorHandler

        FN = RTrim(SetupDirectory) & "\CHANNEL.DSC"
        FileOpen(FileNo, FN, OpenMode.Binary, OpenAccess.Default, OpenShare.Default, -1)
        ' Uses the same offset formula as ReadConfiguration, so the record goes back where it was
        ' read.
        FilePos = Len(tHeader) + (ch * Len(ChlData)) + 1
        Seek(FileNo, FilePos)
        'UPGRADE_WARNING: Put was upgraded to FilePut and has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="97B4E9C9-A3C4-4DFF-8A97-A2BC43428336"'
        FilePut(FileNo, ChlData)
        FileClose(FileNo)
        Exit Sub

ErrorHandler:
        MsgBox("Error : " & Err.Description, MsgBoxStyle.Exclamation, "Save File")
    End Sub

    ''' <summary>
    ''' Turns a stored type code into the text shown in column 3; codes outside 0 to 3 show
    ''' "Unknown".
    ''' </summary>
    Function GetCalType(ByVal i As Integer) As String
        Select Case i
            Case 0
                Return "Linear"
            Case 1
                Return "Logarithmic"
            Case 2
                Return "Exponential"
            Case 3
                Return "Power"
            Case Else
                Return "Unknown"
        End Select
    End Function

End Class
