' Handles this form's menu, toolbar, tree, grid, splitter and tab events, mostly by passing each
' one to a form or module routine. A click in the map tree sets tmpFGIndex, tmpMBIndex and
' tmpMCIndex. The copy items record those indices, with FileID, as the source. The paste items
' later copy raw bytes from that source file's FileData into the current file's FileData, at the
' block offsets of the current selection, and then mark the file changed. Block copy and block
' paste move cell text through the clipboard; paste parses tab- and CR-separated values into
' DGMaps and passes each one to DataGrid.UpdateMap.
Partial Friend Class frmMDIForm
    Inherits System.Windows.Forms.Form

    Private Sub mnuAddFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddFiles.Click
        AddAnotherFile()
    End Sub

    ''' <summary>
    ''' Close runs this form's closing events; when none cancels, the program ends with this form.
    ''' </summary>
    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

    Private Sub mnuLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLogin.Click
        ' ShowDialog blocks until the login form closes, so SetSecurityLevel and LoadTreeData run
        ' after any login made there, and the tree is reloaded only after the level is set.
        frmLogin.ShowDialog()
        SetSecurityLevel()
        LoadTreeData()

    End Sub

    Private Sub mnuPort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPort.Click

        frmComPort.ShowDialog()

        ' ChannelChanged is read only after the modal dialog returns. When it is true the port is
        ' closed before it is reopened; when it is false the open port is left as it is.
        If ChannelChanged = True Then
            CloseCommPort()
            OpenCommPort()
        End If

    End Sub

    Private Sub mnuSaveFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveFiles.Click, mnuSaveFile.Click, ToolStripButton2.Click
        SaveDataFile("")
    End Sub

    Private Sub mnuSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveAs.Click, mnuSaveFileAs_2.Click
        SaveDataFile(mFile(FileID).DataFileName)
    End Sub

    Private Sub mnuSynchronizeMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSynchronizeMap.Click
        ' Without a connection no sync is tried and Synchronized is cleared.
        If Connected Then

            SynchronizeMaps()

        Else
            MsgBox("ECU not Connected", MsgBoxStyle.Exclamation, "Connect")
            Synchronized = False
        End If

    End Sub

    Private Sub mnuRegisterECU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRegisterECU.Click

        frmECUPaths.ShowDialog()

    End Sub

    Private Sub mnuOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptions.Click

        frmOptions.ShowDialog()

    End Sub

    Private Sub mnuPassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPassword.Click

        Dim answer As Integer

        ' The save is offered only when the password dialog returns OK, and it passes the file's
        ' current DataFileName when the user answers Yes.
        If frmSetPassword.ShowDialog() = Windows.Forms.DialogResult.OK Then
            answer = MsgBox("Do you want to save your map with new password now ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Save Map")

            'Save map with new password
            If answer = vbYes Then SaveDataFile(mFile(FileID).DataFileName)

        End If


    End Sub

    Private Sub mnuBlockCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBlockCopy.Click


        ' Puts the selected cells' content, as the grid formats it, on the clipboard, then drops
        ' the selection.
        Clipboard.SetDataObject(DGMaps.GetClipboardContent)
        DGMaps.ClearSelection()

    End Sub

    Private Sub mnuBlockPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBlockPaste.Click


        Dim i As Integer
        Dim dStartRowIndex, dEndRowIndex, dStartColumnIndex, dEndColumnIndex As Integer
        Dim NewRow, NewColumn As Integer
        Dim StartRow, StartColumn As Integer
        Dim pos As Integer
        Dim txt As String
        Dim v As Single

        ' Rows end in CR LF as the grid copies them; a copy that ends rows in LF alone is read alike.
        txt = Replace(Replace(Clipboard.GetText, vbCrLf, vbLf), vbLf, vbCrLf)
        ' The paste starts at the top-left corner of the selection and wraps after its right
        ' column. The first and last selected cells are its opposite corners, in either order.
        ' At least one cell must be selected, or this index throws.
        dEndRowIndex = Math.Min(DGMaps.SelectedCells(DGMaps.SelectedCells.Count - 1).RowIndex, DGMaps.SelectedCells(0).RowIndex)
        dStartRowIndex = Math.Max(DGMaps.SelectedCells(DGMaps.SelectedCells.Count - 1).RowIndex, DGMaps.SelectedCells(0).RowIndex)
        dEndColumnIndex = Math.Min(DGMaps.SelectedCells(DGMaps.SelectedCells.Count - 1).ColumnIndex, DGMaps.SelectedCells(0).ColumnIndex)
        dStartColumnIndex = Math.Max(DGMaps.SelectedCells(DGMaps.SelectedCells.Count - 1).ColumnIndex, DGMaps.SelectedCells(0).ColumnIndex)
        ' As named, dEnd* hold the smaller indices and dStart* the larger, so writing begins at
        ' the smaller column and row. Example: first selected cell at column 4, row 7 and last at
        ' column 2, row 5 give columns 2 to 4, starting at row 5.
        NewColumn = dEndColumnIndex
        NewRow = dEndRowIndex

        ' remove leading and trailing spaces
        txt = RTrim(LTrim(txt))

        ' ADD A CARRIAGE RETURN TO THE LAST CELL
        pos = Len(txt) - 1
        'look for carrage return char 13
        If txt <> "" AndAlso (pos < 1 OrElse InStr(pos, txt, Chr(13)) <> pos) Then
            txt = txt & Chr(13)
        End If

        i = 1
        ' Text with no CR, which after the step above can only be empty text, skips the loop and
        ' pastes nothing.
        If InStr(1, txt, Chr(13)) > 0 Then

            Do
                ' i marks the start of the next value, and pos is the next CR or tab at or after
                ' it.
                pos = GetDelimiterPosition(i, txt)
                If pos > 0 Then

                    ' Val reads the leading number and skips leading whitespace, including the LF
                    ' left after each CR, so a row break adds no value. Text that is not a number
                    ' gives 0.
                    v = CSng(Val(Mid(txt, i, (pos - i))))
                    ' The grid shows the pasted value as typed, formatted by FormatDecimal. The
                    ' map is given the value after UnitDeConversion, which receives the one-based
                    ' column number.
                    DGMaps.Item(NewColumn, NewRow).Value = FormatDecimal(v)

                    'Apply changeed to map
                    v = UnitDeConversion(v, FGIndex, MBIndex, NewColumn + 1)

                    ' The converted value goes to DataGrid.UpdateMap with the zero-based column
                    ' and row.
                    v = DataGrid.UpdateMap(NewColumn, NewRow, v)

                    NewColumn = NewColumn + 1

                    ' Wrapping follows the selection width, not the clipboard's row breaks. With
                    ' columns 2 to 4 selected, the values 1 and 2, a row break, then 3 and 4 fill
                    ' columns 2, 3 and 4 of row r with 1, 2 and 3, and column 2 of row r+1 with 4.
                    ' Rows run on past the selection and stop only at the grid's last row.
                    If NewColumn > dStartColumnIndex Then
                        NewRow = NewRow + 1
                        NewColumn = dEndColumnIndex
                        If NewRow >= DGMaps.RowCount Then Exit Do
                    End If

                    ' Steps past the delimiter; after a CR this lands on the LF, which Val
                    ' ignores.
                    i = pos + 1

                Else
                    Exit Do
                End If

            Loop
        End If

        DGMaps.ClearSelection()

    End Sub

    ''' <summary>
    ''' Returns the 1-based position of the nearer CR or tab at or after p, or 0 when neither
    ''' follows. If a tab follows but no CR does, cr is 0 and wins the comparison, so 0 is returned;
    ''' the block paste avoids this by ending its text with a CR. Example: for "7", tab, "8", CR and
    ''' p = 1, tab is 2 and cr is 4, so 2 is returned.
    ''' </summary>
    Function GetDelimiterPosition(ByVal p As Integer, ByVal txt As String) As Integer

        Dim cr, tab As Integer

        cr = InStr(p, txt, Chr(13))
        tab = InStr(p, txt, Chr(9))

        If tab = 0 Then
            Return cr
        Else
            If cr < tab Then
                Return cr
            Else
                Return tab
            End If
        End If

    End Function

    Private Sub mnuMultiply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMultiply.Click

        DataGrid.MultiplyGridRange()

    End Sub

    Private Sub mnuFillRange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFillRange.Click

        DataGrid.FillGridRange()

    End Sub

    Private Sub mnuOffset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOffset.Click

        DataGrid.OffsetGridRange()

    End Sub

    Private Sub mnuVertical_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVertical.Click
        DataGrid.InterpolateVerticalGrid()

    End Sub

    Private Sub mnuHorizontal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHorizontal.Click
        DataGrid.InterpolateHorizontalGrid()
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick

        ' Runs on each Timer2 tick only while a map tab is selected; the ActiveCursor flag is not
        ' checked here.
        If tabMaps.SelectedIndex <> -1 Then DoActiveCursor()

    End Sub

    Private Sub mnuActiveCursor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuActiveCursor.Click

        ' Flips the shared flag and mirrors it in the check mark.
        ActiveCursor = Not ActiveCursor
        mnuActiveCursor.Checked = ActiveCursor
    End Sub

    Private Sub mnuEmailSupport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEmailSupport.Click

        SendMail()

    End Sub

    Private Sub mnuCloseConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub mnuProtectData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProtectData.Click

        ' Keeps ProtectData and its check mark in step.
        If ProtectData Then
            ProtectData = False
            mnuProtectData.Checked = False
        Else
            ProtectData = True
            mnuProtectData.Checked = True
        End If

    End Sub

    Private Sub mnuDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDownload.Click, ToolStripButton6.Click


        LoggerDownLoad()


    End Sub

    Private Sub mnuExtractMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExtractMap.Click

        ExtractMap()

    End Sub

    Private Sub mnuAutoDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAutoDownload.Click

        ' Keeps AutoDownload and its check mark in step.
        If AutoDownload Then
            AutoDownload = False
            mnuAutoDownload.Checked = False
        Else
            AutoDownload = True
            mnuAutoDownload.Checked = True
        End If


    End Sub

    Private Sub mnuStopDownload_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStopDownload.Click

        ' Only sets the flag; nothing in this file clears it.
        StopDownload = True


    End Sub

    Private Sub mnuSessionData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSessionData.Click, ToolStripButton5.Click

        SessionData()


    End Sub

    Private Sub mnuSendConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSendConfig.Click, ToolStripButton15.Click
        SendLoggerConfig()

    End Sub

    Private Sub DGMaps_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGMaps.KeyDown

        ' The current cell's indices are narrowed to Short for ProcessDataGridKeys, which also
        ' gets the key code and whether Ctrl is held.
        Dim column As Short = CShort(DGMaps.CurrentCell.ColumnIndex)
        Dim row As Short = CShort(DGMaps.CurrentCell.RowIndex)
        DataGrid.ProcessDataGridKeys(column, row, e.KeyCode, e.Control)

    End Sub

    Private Sub cmdWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWrite.Click
        Address.ChangeRXDAddress()
    End Sub

    Private Sub tabAddress_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabMemory.Enter

        ' Restores the last read and write block choices and shows the read address as
        ' hexadecimal, the form cmdRead_Click parses back.
        cboBlockRD.SelectedIndex = MonitorReadBlock
        cboBlockWR.SelectedIndex = MonitorWriteBlock
        txtRead.Text = Hex(MonitorReadAddress)

        ' Write controls are enabled only at SecurityLevel 2; any other level leaves reading only.
        If SecurityLevel = 2 Then
            cboBlockWR.Enabled = True
            txtWrite.Enabled = True
            txtData.Enabled = True
            cmdWrite.Enabled = True
        Else
            cboBlockWR.Enabled = False
            txtWrite.Enabled = False
            txtData.Enabled = False
            cmdWrite.Enabled = False
        End If


    End Sub

    Private Sub tabADC_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabADC.Enter

        LoadAtoDChannels()


    End Sub

    Private Sub tabSelfLearn_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Evaluation keys leave the self-learn data unloaded.
        If Softwarekey.m_IsEvaluation Then
            Exit Sub
        End If
        LoadSelfLearn()
        UpdateSelfLearn()

    End Sub

    Private Sub cmdRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRead.Click

        ' The address text is read as hex, and the trailing & makes Val return a Long, so "FFFF"
        ' gives 65535 rather than -1. The block is the numeric value of the selected item and must
        ' fit in a Byte.
        MonitorReadAddress = CInt(Val("&H" & txtRead.Text & "&"))
        MonitorReadBlock = CByte(Val(cboBlockRD.SelectedItem))

    End Sub

    Private Sub splitMain_SplitterMoved(ByVal sender As System.Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles splitMain.SplitterMoved


        ' Each splitter handler stores its new distance in a shared size field. While Timer1 is
        ' enabled and a map tab is selected, it also redraws the selected map.
        MainSplitterSize = splitMain.SplitterDistance

        If Timer1.Enabled Then
            If tabMaps.SelectedIndex <> -1 Then
                DoSelectedMap()
            End If
        End If
    End Sub

    Private Sub splitMaps_SplitterMoved(ByVal sender As System.Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles splitMaps.SplitterMoved

        MapSplitterSize = splitMaps.SplitterDistance

        If Timer1.Enabled Then
            If tabMaps.SelectedIndex <> -1 Then
                DoSelectedMap()
            End If
        End If
    End Sub

    Private Sub SplitControls_SplitterMoved(ByVal sender As System.Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles SplitControls.SplitterMoved
        ControlSplitterSize = SplitControls.SplitterDistance

        If Timer1.Enabled Then
            If tabMaps.SelectedIndex <> -1 Then
                DoSelectedMap()
            End If
        End If

    End Sub

    Private Sub SplitFolder_SplitterMoved(ByVal sender As System.Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles SplitFolder.SplitterMoved
        ' The folder splitter only stores its distance; no redraw follows.
        FolderSplitterSize = SplitFolder.SplitterDistance

    End Sub

    Private Sub cboChannel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboChannel.SelectedIndexChanged
        ChangeAtoDChannel()
    End Sub

    Private Sub mnuClearResets_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuClearResets.Click
        ClearSTBCResets()
    End Sub

    Private Sub cmdLambda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLambda.Click

        If Connected Then
            If SendControlChr("@") Then
            End If
        End If

    End Sub

    Private Sub mnuReadFlashFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReadFlashFile.Click
        ReadFlashFile()
    End Sub

    Public Sub mnuQuickTPS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuQuickTPS.Click

        DoQuickTPS()

    End Sub


    Private Sub mnuCopyGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCopyGroup.Click

        ' The copy stores indices, not data. The paste reads the source bytes from
        ' mFile(CopyFileIndex) at paste time, so edits made in between are included. The value -1
        ' marks the map and constant slots as unused for a group copy.
        CopyFileIndex = FileID
        CopyFGIndex = tmpFGIndex
        CopyMBIndex = -1
        CopyMCIndex = -1
        mnuPasteGroup.Enabled = True
    End Sub

    Private Sub mnuCopyMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCopyMap.Click

        CopyFileIndex = FileID
        CopyFGIndex = tmpFGIndex
        ' Only the map index is kept; CopyMCIndex -1 marks no constant.
        CopyMBIndex = tmpMBIndex
        CopyMCIndex = -1
        mnuPasteMap.Enabled = True

    End Sub

    Private Sub mnuCopyConst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCopyConst.Click

        CopyFileIndex = FileID
        CopyFGIndex = tmpFGIndex
        CopyMBIndex = -1
        ' Only the constant index is kept; CopyMBIndex -1 marks no map.
        CopyMCIndex = tmpMCIndex
        mnuPasteConst.Enabled = True

    End Sub

    Private Sub mnuPasteGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPasteGroup.Click

        Dim i, sourcedata, destdata As Short
        Dim mb, dc As Short
        Dim answer As Integer

        ' Any run-time error jumps to PasteError, for example an offset plus index beyond the Short
        ' range of 32767, or a map or constant index missing from the source group. Bytes already
        ' copied stay, and the user is told the paste did not complete.
        On Error GoTo PasteError

        ' A different source group is allowed after a warning. The loops below then take block
        ' counts and sizes from the destination group and index the source group's blocks by the
        ' same numbers.
        If tmpFGIndex <> CopyFGIndex Then
            answer = MsgBox("WARNING !" & Chr(13) & "Source and Destination Function Group do not match, OK to Continue ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "Paste Group")
            If answer = vbNo Then Exit Sub
        End If

        answer = MsgBox("OK to Overwrite (" & RTrim(FunctionGroup(tmpFGIndex).Name) & ") Group Data ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "Paste Group")
        If answer = vbNo Then Exit Sub

        ' Copy all map data in group
        For mb = 0 To FunctionGroup(tmpFGIndex).NumberMaps - 1

            ' Each map block copies BlockSize bytes, as the destination block gives it, from the
            ' source offset to the destination offset within FileData.
            sourcedata = FunctionGroup(CopyFGIndex).MapBlock(mb).FileOffset
            destdata = FunctionGroup(tmpFGIndex).MapBlock(mb).FileOffset

            For i = 0 To FunctionGroup(tmpFGIndex).MapBlock(mb).BlockSize - 1
                mFile(FileID).FileData(CShort(destdata + i)) = mFile(CopyFileIndex).FileData(CShort(sourcedata + i))
            Next
        Next

        ' Copy all constant data in group
        For dc = 0 To FunctionGroup(tmpFGIndex).NumberCons - 1
            sourcedata = FunctionGroup(CopyFGIndex).ConBlock(dc).Constant(0).FileOffset
            destdata = FunctionGroup(tmpFGIndex).ConBlock(dc).Constant(0).FileOffset
            ' A constant block copies Dimensions * 2 bytes from its first constant's offset; for
            ' example, Dimensions 3 copies 6 bytes.
            For i = 0 To (FunctionGroup(tmpFGIndex).ConBlock(dc).Dimensions * 2) - 1
                mFile(FileID).FileData(CShort(destdata + i)) = mFile(CopyFileIndex).FileData(CShort(sourcedata + i))
            Next
        Next

        ' The redraw and the FileChanged flag are reached here only when every block has been
        ' copied.
        DoSelectedMap()
        mFile(FileID).FileChanged = True
        Exit Sub
PasteError:
        MsgBox("Paste Group did not complete: " & Err.Description, MsgBoxStyle.Exclamation, "Paste Group")
        ' The loop counters show whether any copying had started; when all are 0, nothing is
        ' marked or redrawn.
        If mb > 0 Or dc > 0 Or i > 0 Then
            mFile(FileID).FileChanged = True
            DoSelectedMap()
        End If


    End Sub

    Private Sub mnuPasteMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPasteMap.Click

        Dim i As Short
        Dim answer As Integer
        Dim sourcedata, destdata As Short

        ' Errors, including a Short overflow of offset plus index, end the paste at PasteError with a
        ' message. Bytes already copied stay.
        On Error GoTo PasteError

        ' Copy all map data
        answer = MsgBox("OK to Overwrite (" & RTrim(FunctionGroup(tmpFGIndex).MapBlock(tmpMBIndex).Name) & ") Map Data ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "Paste Map")
        If answer = vbNo Then Exit Sub

        ' Source and destination may lie in different groups and files; the byte count comes from
        ' the destination block's BlockSize.
        sourcedata = FunctionGroup(CopyFGIndex).MapBlock(CopyMBIndex).FileOffset

        destdata = FunctionGroup(tmpFGIndex).MapBlock(tmpMBIndex).FileOffset


        For i = 0 To FunctionGroup(tmpFGIndex).MapBlock(tmpMBIndex).BlockSize - 1
            mFile(FileID).FileData(CShort(destdata + i)) = mFile(CopyFileIndex).FileData(CShort(sourcedata + i))
        Next

        DoSelectedMap()
        mFile(FileID).FileChanged = True

        Exit Sub
PasteError:
        MsgBox("Paste Map did not complete: " & Err.Description, MsgBoxStyle.Exclamation, "Paste Map")
        ' A failure on the first byte leaves i at 0, so the file is not marked.
        If i > 0 Then
            mFile(FileID).FileChanged = True
            DoSelectedMap()
        End If


    End Sub

    Private Sub mnuPasteConst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPasteConst.Click

        Dim i As Short
        Dim answer As Integer
        Dim sourcedata, destdata As Short

        ' Every exit, including a No answer, falls through to PasteExit, where a message appears
        ' only when an error was raised.
        On Error GoTo PasteExit

        ' Copy all constant data
        answer = MsgBox("OK to Overwrite (" & RTrim(FunctionGroup(tmpFGIndex).ConBlock(tmpMCIndex).Name) & ") Constant Data ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "Paste Map")
        If answer = vbNo Then GoTo PasteExit

        sourcedata = FunctionGroup(CopyFGIndex).ConBlock(CopyMCIndex).Constant(0).FileOffset
        destdata = FunctionGroup(tmpFGIndex).ConBlock(tmpMCIndex).Constant(0).FileOffset

        ' Copies two bytes per dimension, starting at the first constant's offset in each file.
        For i = 0 To (FunctionGroup(tmpFGIndex).ConBlock(tmpMCIndex).Dimensions * 2) - 1
            mFile(FileID).FileData(CShort(destdata + i)) = mFile(CopyFileIndex).FileData(CShort(sourcedata + i))
        Next

        ' FileChanged is set only after a full copy. Unlike the other pastes, no redraw follows,
        ' and a partial copy is not marked.
        mFile(FileID).FileChanged = True
PasteExit:
        If Err.Number <> 0 Then MsgBox("Paste Constant did not complete: " & Err.Description, MsgBoxStyle.Exclamation, "Paste Map")

    End Sub

    Private Sub picMap_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picMap.MouseDown

        Dim row As Long = e.Location.Y

        If e.Button = Windows.Forms.MouseButtons.Left Then
            Me.Cursor = Cursors.Hand 'fleur
        End If

    End Sub

    Private Sub picMap_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picMap.MouseMove

        ' Hands the pointer position and the buttons held to GraphMouseMove on every move over the
        ' graph.
        GraphMouseMove(e.Location.X, e.Location.Y, e.Button)

    End Sub

    Private Sub picMap_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picMap.MouseUp


        ' Resets the hand cursor set on MouseDown before GraphMouseUp runs.
        Me.Cursor = System.Windows.Forms.Cursors.Default

        GraphMouseUp(e)

    End Sub


    Private Sub mnuShowGraphic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShowGraphic.Click
        ' The Graphic flag is stored on the map block at FGIndex and MBIndex, not the tree
        ' selection; DoSelectedMap then redraws that map.
        FunctionGroup(FGIndex).MapBlock(MBIndex).Graphic = True
        DoSelectedMap()
    End Sub

    Private Sub mnuNumericMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNumericMode.Click
        FunctionGroup(FGIndex).MapBlock(MBIndex).Graphic = False
        DoSelectedMap()
    End Sub

    Private Sub mnuBreakpts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBreakpts.Click

        ' OpenSelectedTab runs after the modal dialog closes, so the tab reflects any breakpoint
        ' changes made there.
        frmBreakPoints.ShowDialog()
        OpenSelectedTab()


    End Sub


    Private Sub mnuCompare_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCompare.Click
        OpenCompareWindow()
    End Sub

    Private Sub mnuOpenMaps_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpenMaps.Click
        OpenSelectedMap()
    End Sub

    Private Sub mnuOpenGroup_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpenGroup.Click
        OpenMapGroup()
    End Sub

    Private Sub tvwMaps_NodeMouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvwMaps.NodeMouseDoubleClick

        OpenSelectedMap()

    End Sub

    Private Sub tvwMaps_NodeMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvwMaps.NodeMouseClick

        ' Tags are parsed by length: 5 characters hold a group, 8 a group and a map, and 9 a group
        ' and a constant. The group comes from characters 4 to 5 and the map or constant from
        ' characters 7 to 8; slots that do not apply are set to -1. Tags of 2 or 3 characters
        ' leave the indices unchanged. Example: an 8-character tag with "03" at 4 and "07" at 7
        ' gives group 3, map 7.
        NodeTag = CStr(e.Node.Tag)
        ' SaveNode is the node under the click point.
        SaveNode = tvwMaps.GetNodeAt(e.X, e.Y)

        If NodeTag <> "" Then
            Select Case Len(NodeTag)
                Case 2
                Case 3
                Case 5
                    tmpFGIndex = CShort(Val(Mid(NodeTag, 4, 2)))
                    tmpMBIndex = -1
                    tmpMCIndex = -1
                Case 8
                    tmpFGIndex = CShort(Val(Mid(NodeTag, 4, 2)))
                    tmpMBIndex = CShort(Val(Mid(NodeTag, 7, 2)))
                    tmpMCIndex = -1
                Case 9
                    tmpFGIndex = CShort(Val(Mid(NodeTag, 4, 2)))
                    tmpMCIndex = CShort(Val(Mid(NodeTag, 7, 2)))
                    tmpMBIndex = -1
            End Select
        End If

        stbFiles.Items(0).Text = e.Node.Text

    End Sub

    Private Sub DGFolder_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGFolder.CellMouseClick

        Dim column As Short = CShort(e.ColumnIndex)
        Dim row As Short = CShort(e.RowIndex)

        ' Rows 0, 6, 13, 22 and 28 act as section headers; a click on one toggles the visibility
        ' of the rows up to the next header. Clicks on other rows do nothing.
        Select Case row

            Case 0
                For r As Short = 1 To 5
                    Me.DGFolder.Rows(r).Visible = Not Me.DGFolder.Rows(r).Visible
                Next
            Case 6
                For r As Short = 7 To 12
                    Me.DGFolder.Rows(r).Visible = Not Me.DGFolder.Rows(r).Visible
                Next
            Case 13
                For r As Short = 14 To 21
                    Me.DGFolder.Rows(r).Visible = Not Me.DGFolder.Rows(r).Visible
                Next
            Case 22
                For r As Short = 23 To 27
                    Me.DGFolder.Rows(r).Visible = Not Me.DGFolder.Rows(r).Visible
                Next
            Case 28
                For r As Short = 29 To 33
                    Me.DGFolder.Rows(r).Visible = Not Me.DGFolder.Rows(r).Visible
                Next

        End Select

    End Sub

    Private Sub mnuCloseMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCloseMap.Click

        CloseSelectedMap()

    End Sub

    Private Sub mnuCloseGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCloseGroup.Click, mnuCloseAll.Click

        CloseAllMaps()

    End Sub

    Private Sub mnuCloseMaps_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCloseMaps.Click, mnuCloseWindow.Click, mnuGraphClose.Click

        ' The last tab is never removed; its view is hidden and its title cleared instead.
        If tabMaps.TabCount = 1 Then
            picMap.Visible = False
            tabMaps.TabPages(0).Text = ""
        Else
            tabMaps.TabPages.Remove(tabMaps.SelectedTab)
        End If

    End Sub

    Private Sub mnuCloseGrid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCloseGrid.Click


        ' As with the graph, a single remaining tab keeps its page and only hides the grid.
        If tabMaps.TabCount = 1 Then
            DGMaps.Visible = False
            tabMaps.TabPages(0).Text = ""
        Else
            tabMaps.TabPages.Remove(tabMaps.SelectedTab)
        End If

    End Sub

    Private Sub mnuCompareMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCompareMap.Click

        ExtractandCompareMap()

    End Sub

    Private Sub mnuOpenConstant_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpenConstant.Click

        OpenSelectedMap()

    End Sub

    Private Sub mnuComments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuComments.Click, ToolStripButton4.Click
        OpenCommentWindow()

    End Sub

    Private Sub mnuSystemUnits_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMetric.Click, mnuImperial.Click, mnuCustom.Click

        ' The sender's Tag picks the system: 0 for Imperial, 1 for Metric, and 2 for Custom, which
        ' also opens the custom units dialog. Scale units are reloaded and the tab reopened
        ' whatever the tag.
        SystemUnits = CInt(sender.tag)

        Select Case sender.tag

            Case 0
                mnuImperial.Checked = True
                mnuMetric.Checked = False
                mnuCustom.Checked = False
            Case 1
                mnuImperial.Checked = False
                mnuMetric.Checked = True
                mnuCustom.Checked = False
            Case 2
                mnuImperial.Checked = False
                mnuMetric.Checked = False
                mnuCustom.Checked = True
                frmCustomUnits.ShowDialog()
        End Select

        LoadScaleUnits()
        OpenSelectedTab()

    End Sub


    Private Sub tbsViews_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbsViews.SelectedIndexChanged

        ' The current template is saved before switching, but only once a setup has been loaded.
        ' The new template number is the tab index plus one.
        If ComSetupLoaded Then SaveCommsSetup(CurrentTemplate)

        OpenCommsSetup(CShort(tbsViews.SelectedIndex + 1))

    End Sub

    Private Sub mnuECUChannels_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuECUChannels.Click, ToolStripButton9.Click
        frmECUCal.ShowDialog()
    End Sub

    Private Sub mnuCANChannels_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCANChannels.Click
        frmCANCal.ShowDialog()
    End Sub

    Private Sub mnuLoggingTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLoggingTable.Click, ToolStripButton7.Click
        frmLogTable.ShowDialog()


    End Sub

    Private Sub mnuOutingData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOutingData.Click, ToolStripButton8.Click
        frmTrackData.ShowDialog()
    End Sub

    Private Sub mnuExtractConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExtractConfig.Click
        ExtractSetup()
    End Sub

    Private Sub mnuInitializeECU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInitializeECU.Click
        InitializeECU()
    End Sub

    Private Sub mnuClearFuel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuClearFuel.Click

        ClearFuelCounter()

    End Sub

    Private Sub mnuResetClock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuResetClock.Click

        ResetClock()

    End Sub

    Private Sub mnuWindow_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuWindow.DropDownOpening

        Dim item As ToolStripMenuItem
        Dim i As Integer

        ' Adds one item per open tab after the menu's fixed items, copying each tab's text and Tag
        ' and checking the item for the selected tab.
        For i = 0 To tabMaps.TabCount - 1
            item = New ToolStripMenuItem
            item.Name = tabMaps.TabPages(i).Text
            item.Text = tabMaps.TabPages(i).Text
            item.Tag = tabMaps.TabPages(i).Tag
            If i = tabMaps.SelectedIndex Then
                item.Checked = True
            End If
            Me.mnuWindow.DropDownItems.Add(item)
        Next

    End Sub

    Private Sub mnuWindow_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuWindow.DropDownClosed

        Dim i As Integer

        ' Removes the item at index 6 once per tab, so six fixed items must come first and the tab
        ' count must match the one used when the menu opened.
        For i = 0 To tabMaps.TabCount - 1
            mnuWindow.DropDownItems.RemoveAt(6)
        Next

    End Sub

    Private Sub mnuClearMessage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuClearMessage.Click

        lstMessages.Items.Clear()

    End Sub

    Private Sub mnuSelectMessage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSelectMessage.Click

        Dim y As Integer
        ' Selects every message, one index at a time.
        For y = 0 To lstMessages.Items.Count - 1
            lstMessages.SetSelected(y, True)
        Next

    End Sub
End Class
