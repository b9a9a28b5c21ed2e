' Lets the user view and edit the axis breakpoints of the map block selected by FGIndex and
' MBIndex, with X values in grid column 0 and, for two-dimensional maps, Y values in column 1. On
' load the raw axis data is converted to display values through CalibrateXAxis and CalibrateYAxis.
' Every edit path (typing, F4/F5 stepping, paste, interpolation and range fill) passes values
' through ValidateBreakpoint, which clamps them to the raw byte range and marks the cell red.
' Nothing is written back to the map until OK runs DecalibrateXAxis and DecalibrateYAxis, which
' also flags the file as changed. Cancel discards all grid edits.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class frmBreakPoints
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the grid from the current map block, with one row per X breakpoint (XDim rows). The
    ''' calibration helpers take 1-based indexes, so grid row r reads breakpoint r + 1.
    ''' </summary>
    Sub LoadBreakPoints()

        Dim col, row As Short

        DGBreak.ColumnHeadersVisible = True
        DGBreak.ReadOnly = False
        DGBreak.Visible = True

        If FunctionGroup(FGIndex).MapBlock(MBIndex).Dimensions = 2 Then
            DGBreak.ColumnCount = 2
        Else
            DGBreak.ColumnCount = 1
        End If

        For col = 0 To DGBreak.ColumnCount - 1
            DGBreak.Columns(col).Width = 60
            DGBreak.Columns(col).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        DGBreak.RowCount = FunctionGroup(FGIndex).MapBlock(MBIndex).XDim

        For row = 0 To DGBreak.RowCount - 1
            DGBreak.Rows(row).HeaderCell.Value = Str(row)
        Next

        ' Column 0 is headed with the X scale's Units, while column 1 is headed with the Y scale's
        ' Name.
        DGBreak.Columns(0).HeaderText = RTrim(ScaleIDBlocks(FunctionGroup(FGIndex).MapBlock(MBIndex).XScaleID).Units)
        For row = 0 To DGBreak.RowCount - 1
            DGBreak(0, row).Value = FormatDecimal(CalibrateXAxis(FGIndex, MBIndex, row + 1))
        Next row

        If FunctionGroup(FGIndex).MapBlock(MBIndex).Dimensions = 2 Then
            DGBreak.Columns(1).HeaderText = RTrim(ScaleIDBlocks(FunctionGroup(FGIndex).MapBlock(MBIndex).YScaleID).Name)
            For row = 0 To DGBreak.RowCount - 1
                ' The Y axis can have fewer breakpoints than X. Rows from YDim onward show "---"
                ' as placeholders and are never written back.
                If row <= FunctionGroup(FGIndex).MapBlock(MBIndex).YDim - 1 Then
                    DGBreak(1, row).Value = FormatDecimal(CalibrateYAxis(FGIndex, MBIndex, row + 1))
                Else
                    DGBreak(1, row).Value = "---"
                End If
            Next row
        End If

    End Sub

    ''' <summary>
    ''' Converts each grid value back to raw axis data, using the same 1-based indexing as
    ''' LoadBreakPoints. The Y loop stops at the first "---" row, so the placeholders never reach
    ''' DecalibrateYAxis.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click

        Dim i As Integer
        Dim Msg As String

        For i = 0 To DGBreak.RowCount - 1
            DecalibrateXAxis(FGIndex, MBIndex, i + 1, CSng(DGBreak.Item(0, i).Value))
        Next

        If FunctionGroup(FGIndex).MapBlock(MBIndex).Dimensions = 2 Then
            For i = 0 To DGBreak.RowCount - 1
                If i <= FunctionGroup(FGIndex).MapBlock(MBIndex).YDim - 1 Then
                    DecalibrateYAxis(FGIndex, MBIndex, i + 1, CSng(DGBreak.Item(1, i).Value))
                Else
                    Exit For
                End If
            Next
        End If

        Msg = ">Updating map breakpoints"
        frmMDIForm.lstMessages.Items.Add(Msg)
        ' Scrolls the message list so the entry just added is visible.
        frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1

        mFile(FileID).FileChanged = True

        Me.Close()

    End Sub

    ''' <summary>
    ''' F4 steps the current cell down one raw unit and F5 steps it up one; holding Ctrl makes the
    ''' step ten units. The result is then clamped by ValidateBreakpoint.
    ''' </summary>
    Private Sub frmBreakPoints_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Dim col As Short
        Dim row As Short
        Dim cv As Single

        col = DGBreak.CurrentCell.ColumnIndex
        row = DGBreak.CurrentCell.RowIndex
        cv = Val(DGBreak(col, row).Value)

        Select Case (e.KeyCode)

            Case Keys.F4
                If e.Control Then
                    cv = DecalibrateAxis(col, row, cv, -10)
                Else
                    cv = DecalibrateAxis(col, row, cv, -1)
                End If
                DGBreak(col, row).Value = FormatDecimal(ValidateBreakpoint(col, row, cv))

            Case Keys.F5
                If e.Control Then
                    cv = DecalibrateAxis(col, row, cv, 10)
                Else
                    cv = DecalibrateAxis(col, row, cv, 1)
                End If
                DGBreak(col, row).Value = FormatDecimal(ValidateBreakpoint(col, row, cv))

        End Select

    End Sub

    ''' <summary>
    ''' Takes a displayed value one raw step at a time. It converts to raw with (cv - Offset) /
    ''' ScaleVal, adds inc, and converts back. With Offset 0 and ScaleVal 0.5, cv 10 gives raw 20,
    ''' inc 1 gives 21, and the return is 10.5. The result is still a display value, not a raw one.
    ''' </summary>
    Function DecalibrateAxis(ByVal col As Integer, ByVal row As Integer, ByVal cv As Single, ByVal inc As Integer) As Single

        Dim sid As Short

        If col = 0 Then
            sid = FunctionGroup(FGIndex).MapBlock(MBIndex).XScaleID
            cv = (cv - ScaleIDBlocks(sid).Offset) / ScaleIDBlocks(sid).ScaleVal
        Else
            sid = FunctionGroup(FGIndex).MapBlock(MBIndex).YScaleID
            cv = (cv - ScaleIDBlocks(sid).Offset) / ScaleIDBlocks(sid).ScaleVal
        End If

        cv = cv + inc

        DecalibrateAxis = (cv * ScaleIDBlocks(sid).ScaleVal) + ScaleIDBlocks(sid).Offset

    End Function

    Private Sub frmBreakPoints_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Me.Text = "Breakpoints - " & RTrim(FunctionGroup(FGIndex).MapBlock(MBIndex).Name)
        LoadBreakPoints()

    End Sub

    ''' <summary>
    ''' Clamps a display value for column i, row j to the raw range 0 to 255 and returns it in
    ''' display units. Assigning to the Integer raw_value rounds the quotient. With Offset 0 and
    ''' ScaleVal 0.5, cv 200 gives raw 400, clamped to 255, and the return is 127.5. It also colours
    ''' the cell red, which marks it as edited.
    ''' </summary>
    Function ValidateBreakpoint(ByVal i As Integer, ByVal j As Integer, ByVal cv As Single) As Single

        Dim raw_value As Integer
        Dim sid As Integer

        If i = 0 Then
            sid = FunctionGroup(FGIndex).MapBlock(MBIndex).XScaleID
            raw_value = (cv - ScaleIDBlocks(sid).Offset) / ScaleIDBlocks(sid).ScaleVal
        Else
            sid = FunctionGroup(FGIndex).MapBlock(MBIndex).YScaleID
            raw_value = (cv - ScaleIDBlocks(sid).Offset) / ScaleIDBlocks(sid).ScaleVal
        End If

        If raw_value > 255 Then raw_value = 255
        If raw_value < 0 Then raw_value = 0

        ValidateBreakpoint = (raw_value * ScaleIDBlocks(sid).ScaleVal) + ScaleIDBlocks(sid).Offset

        DGBreak.Rows(j).Cells(i).Style.ForeColor = Color.Red

    End Function

    ''' <summary>
    ''' Re-validates a typed value when editing ends. In the Y column, rows at or past YDim are
    ''' reset to "---" so that placeholder rows cannot take values.
    ''' </summary>
    Private Sub DGBreak_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGBreak.CellEndEdit

        Dim i, j As Integer
        Dim cv As Single

        i = e.ColumnIndex
        j = e.RowIndex

        If i = 1 Then
            If j < FunctionGroup(FGIndex).MapBlock(MBIndex).YDim Then
                cv = Val(DGBreak(i, j).Value)
                DGBreak(i, j).Value = FormatDecimal(ValidateBreakpoint(i, j, cv))
            Else
                DGBreak(i, j).Value = "---"
            End If
        Else
            cv = Val(DGBreak(i, j).Value)
            DGBreak(i, j).Value = FormatDecimal(ValidateBreakpoint(i, j, cv))
        End If

    End Sub

    Private Sub DGBreak_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGBreak.CellEnter

        Dim col As Integer
        Dim row As Integer

        col = e.ColumnIndex
        row = e.RowIndex

        ' Val reads a "---" placeholder as 0.
        StatusLabel1.Text = "Value : " & Val(DGBreak(col, row).Value)

    End Sub

    Private Sub DGBreak_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGBreak.MouseUp

        ' The context menu opens only for multi-cell selections, and Paste is enabled only when
        ' the clipboard holds text.
        If DGBreak.SelectedCells.Count > 1 Then

            If My.Computer.Clipboard.ContainsText Then
                mnuPaste.Enabled = True
            Else
                mnuPaste.Enabled = False
            End If

            mnuEdit.Show(Me.Location.X + DGBreak.Location.X + e.Location.X, Me.Location.Y + DGBreak.Location.Y + e.Location.Y)

        End If

    End Sub

    Private Sub mnuCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCopy.Click

        Clipboard.SetDataObject(DGBreak.GetClipboardContent)
        DGBreak.ClearSelection()

    End Sub

    ''' <summary>
    ''' Pastes tab- and CR-delimited clipboard text into the selection, filling row by row. The code
    ''' treats the last SelectedCells entry as the top-left corner and the first entry as the
    ''' bottom-right corner, converting both to 1-based positions. For text
    ''' "1.5&lt;TAB&gt;2&lt;CR&gt;&lt;LF&gt;3&lt;TAB&gt;4" with columns 0 to 1 and rows 0 to 1
    ''' selected, the cells are filled as (0,0)=1.5, (1,0)=2, (0,1)=3, (1,1)=4.
    ''' </summary>
    Private Sub mnuPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPaste.Click

        Dim cv As Single
        Dim ind As Integer
        Dim ind_end As Integer
        Dim clip_text As String
        Dim LastRow As Integer
        Dim LastCol As Integer
        Dim FirstRow As Integer
        Dim FirstCol As Integer
        Dim BeginCol, BeginRow As Integer

        clip_text = Clipboard.GetText

        LastRow = DGBreak.SelectedCells(DGBreak.SelectedCells.Count - 1).RowIndex() + 1
        FirstRow = DGBreak.SelectedCells(0).RowIndex() + 1
        LastCol = DGBreak.SelectedCells(DGBreak.SelectedCells.Count - 1).ColumnIndex() + 1
        FirstCol = DGBreak.SelectedCells(0).ColumnIndex() + 1

        BeginCol = LastCol
        BeginRow = LastRow

        clip_text = RTrim(LTrim(clip_text))
        ind = Len(clip_text) - 1

        ' Appends a carriage return unless the check finds one at the end, so the final value has
        ' a delimiter for GetDelimiterPosition.
        If clip_text <> "" AndAlso (ind < 1 OrElse InStr(ind, clip_text, Chr(13)) <> ind) Then
            clip_text = clip_text & Chr(13)
        End If

        ind = 1

        If InStr(ind, clip_text, Chr(13)) > 0 Then

            Do
                ind_end = GetDelimiterPosition(ind, clip_text)
                If ind_end > 0 Then
                    ' Val skips leading whitespace and linefeeds, so the LF left after a CR in
                    ' CR/LF text does not spoil the next value.
                    cv = Val(Mid(clip_text, ind, ind_end - ind))
                    DGBreak(BeginCol - 1, BeginRow - 1).Value = FormatDecimal(ValidateBreakpoint(BeginCol - 1, BeginRow - 1, cv))
                    BeginCol = BeginCol + 1
                    ' After the right-most selected column, the fill wraps back to the left column
                    ' of the next row. It stops once the row passes the grid's last row, which
                    ' discards any extra clipboard data.
                    If BeginCol > FirstCol Then
                        BeginRow = BeginRow + 1
                        BeginCol = LastCol
                        If BeginRow > DGBreak.RowCount Then Exit Do
                    End If
                    ind = ind_end + 1
                Else
                    Exit Do
                End If
            Loop

        End If

        DGBreak.ClearSelection()

    End Sub

    ''' <summary>
    ''' Returns the position of whichever of CR or tab comes first from p onward. When no CR remains
    ''' it returns 0, even if a tab is still present, and that ends the paste loop.
    ''' </summary>
    Function GetDelimiterPosition(ByVal p As Integer, ByVal txt As String) As Integer

        Dim i, j As Integer

        i = InStr(p, txt, Chr(13))
        j = InStr(p, txt, Chr(9))

        If j = 0 Then
            GetDelimiterPosition = i
            Exit Function
        End If

        If i < j Then
            GetDelimiterPosition = i
        Else
            GetDelimiterPosition = j
        End If

    End Function

    ''' <summary>
    ''' Fills the interior rows of each selected column by linear interpolation between the
    ''' selection's top and bottom values. For a column with 10 at row 0 and 30 at row 4, delta is
    ''' (30 - 10) / 4 = 5, so rows 1 to 3 become 15, 20 and 25.
    ''' </summary>
    Private Sub mnuInterpolate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInterpolate.Click

        Dim LastRow As Integer
        Dim LastCol As Integer
        Dim FirstRow As Integer
        Dim FirstCol As Integer
        Dim delta As Single
        Dim r As Short
        Dim cv As Single
        Dim x As Short

        If MsgBox("Interpolate Selection", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Interpolate") = MsgBoxResult.Yes Then

            LastRow = DGBreak.SelectedCells(DGBreak.SelectedCells.Count - 1).RowIndex
            FirstRow = DGBreak.SelectedCells(0).RowIndex
            LastCol = DGBreak.SelectedCells(DGBreak.SelectedCells.Count - 1).ColumnIndex
            FirstCol = DGBreak.SelectedCells(0).ColumnIndex

            For x = LastCol To FirstCol

                If x = 0 Then
                    delta = (DGBreak(x, FirstRow).Value - DGBreak(x, LastRow).Value) / (FirstRow - LastRow)
                Else
                    ' In the Y column the bottom endpoint is limited to the last real Y
                    ' breakpoint, so a "---" cell is never used as an endpoint.
                    If FirstRow > FunctionGroup(FGIndex).MapBlock(MBIndex).YDim - 1 Then
                        FirstRow = FunctionGroup(FGIndex).MapBlock(MBIndex).YDim - 1
                    End If
                    delta = (DGBreak(x, FirstRow).Value - DGBreak(x, LastRow).Value) / (FirstRow - LastRow)
                End If

                cv = DGBreak(x, LastRow).Value

                For r = LastRow + 1 To FirstRow - 1
                    cv = cv + delta
                    DGBreak(x, r).Value = FormatDecimal(ValidateBreakpoint(x, r, cv))
                Next r

            Next

            DGBreak.ClearSelection()

        End If

    End Sub

    Private Sub mnuFillRange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFillRange.Click

        Dim cv As Single
        Dim c As Integer
        Dim r As Integer

        ' A NumericValue of -1000 coming back from the dialog means no value was entered, and the
        ' fill is skipped. Otherwise every selected cell receives the value after clamping.
        NumericFlag = 1
        frmBlockEdit.ShowDialog()

        If NumericValue <> -1000 Then
            For c = 0 To DGBreak.ColumnCount - 1
                For r = 0 To DGBreak.RowCount - 1
                    If DGBreak.Item(c, r).Selected Then
                        cv = NumericValue
                        DGBreak(c, r).Value = FormatDecimal(ValidateBreakpoint(c, r, cv))
                    End If
                Next r
            Next c
        End If

        DGBreak.ClearSelection()

    End Sub

    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click

        HtmlHelp(Me.Handle.ToInt32, HelpFileName, 15, 5200)

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        Me.Close()

    End Sub

End Class
