''' <summary>
''' Shows the map block picked by FGIndex and MBIndex in frmMDIForm.DGMaps and writes grid edits
''' back into the file buffer. Load3DMap and Load2DMap fill the grid with calibrated, formatted
''' values and axis headers, and one of them must run first so the columns and rows match the
''' block's layout. The editing routines turn a displayed value back with UnitDeConversion and pass
''' it to UpdateMap, which stores it, reads it back, colours the cell and flags the file as changed.
''' The edit routines share FGIndex, MBIndex, FileID, ShowChangedCells and the
''' NumericValue/NumericFlag pair set by frmBlockEdit, and MoveGridCursor selects the cell nearest
''' an rpm/tps pair.
''' </summary>
Module DataGrid
'********************************************************************************************************
'This module will contain all the neccessary functions to load, and update a datagridview control.
'The grid view will be used in place of a listbox, span flexgrid control to edit map data
'********************************************************************************************************

Public Function UpdateMap(ByVal i As Integer, ByVal j As Integer, ByVal cv As Single) As Single
    'Update the corresponding file buffer
    If FunctionGroup(FGIndex).MapBlock(MBIndex).Dimensions = 2 Then
        ' i is the grid column and j the grid row, and the buffer is 1-based, so both get 1 added.
        ' Dimensions = 2 is the grid laid out by Load3DMap.
        DecalibrateData(FGIndex, MBIndex, CShort(i + 1), CShort(j + 1), cv)
        ' The value is read back after being written, so the caller shows what the buffer actually
        ' holds rather than the value it asked for. The result is in buffer units; callers apply
        ' UnitConversion themselves.
        UpdateMap = CalibrateData(FGIndex, MBIndex, CShort(i + 1), CShort(j + 1))
    Else
        ' A single-axis map is shown as one column, so the row j gives the buffer position and the
        ' second index is fixed at 1.
        DecalibrateData(FGIndex, MBIndex, CShort(j + 1), 1, cv)
        UpdateMap = CalibrateData(FGIndex, MBIndex, CShort(j + 1), 1)
    End If
    'Show changes
    If ShowChangedCells = True Then
        ' Red marks an edited cell only when ShowChangedCells is on; otherwise any earlier red is
        ' reset to the normal text colour.
        frmMDIForm.DGMaps.Rows(j).Cells(i).Style.ForeColor = Color.Red
    Else
        frmMDIForm.DGMaps.Rows(j).Cells(i).Style.ForeColor = SystemColors.WindowText
    End If
    ' Flags the open file as changed after every call, even when the stored value ends up equal to
    ' the old one.
    mFile(FileID).FileChanged = True
End Function
Public Sub Load3DMap()
    Dim x As Short
    Dim y As Short
    Dim CV As Single
    With frmMDIForm
        'Display the data grid
        .picMap.Visible = False
        .DGMaps.Dock = DockStyle.Fill
        .DGMaps.ColumnHeadersVisible = True
        .DGMaps.Visible = True
        .DGMaps.ContextMenuStrip = .EditGrid
        .DGMaps.MultiSelect = True
        'Number of columns is the X dimension of the 3D map
        .DGMaps.ColumnCount = FunctionGroup(FGIndex).MapBlock(MBIndex).XDim
        ' Sorting is turned off so rows stay in step with the Y-axis breakpoints; sorting a column
        ' would break the row-to-buffer mapping.
        For x = 0 To .DGMaps.ColumnCount - 1
            .DGMaps.Columns(x).SortMode = DataGridViewColumnSortMode.NotSortable
            .DGMaps.Columns(x).ReadOnly = False
            .DGMaps.Columns(x).Width = 50
        Next x
        For x = 0 To .DGMaps.ColumnCount - 1
            ' Column headers show the calibrated X breakpoints; column x reads breakpoint x + 1.
            .DGMaps.Columns(x).HeaderText = FormatDecimal(CalibrateXAxis(FGIndex, MBIndex, CShort(x + 1)))
        Next x
        'Rows is the Y axis
        .DGMaps.RowCount = FunctionGroup(FGIndex).MapBlock(MBIndex).YDim
        For y = 0 To .DGMaps.RowCount - 1
            .DGMaps.Rows(y).HeaderCell.Value = FormatDecimal(CalibrateYAxis(FGIndex, MBIndex, CShort(y + 1)))
        Next y
        'Set up for an optimal merge - Load the .Value property in the cell directly
        For x = 0 To .DGMaps.ColumnCount - 1
            For y = 0 To .DGMaps.RowCount - 1
                ' Each cell is calibrated from the buffer, then converted with the column number x
                ' + 1, then formatted as text; the edit routines undo these steps in reverse
                ' order.
                CV = CalibrateData(FGIndex, MBIndex, CShort(x + 1), CShort(y + 1))
                CV = UnitConversion(CV, FGIndex, MBIndex, x + 1)
                .DGMaps.Item(x, y).Value = FormatDecimal(CV)
                ' A cell is shown red only when the block's MapChanged flag is set for it and
                ' ShowChangedCells is on.
                If FunctionGroup(FGIndex).MapBlock(MBIndex).MapChanged(x + 1, y + 1) = True And ShowChangedCells = True Then
                    .DGMaps.Rows(y).Cells(x).Style.ForeColor = Color.Red
                Else
                    .DGMaps.Rows(y).Cells(x).Style.ForeColor = SystemColors.WindowText
                End If
            Next y
        Next x
    End With
End Sub
Public Sub Load2DMap()
    Dim y As Short
    Dim CV As Single
    With frmMDIForm
        'Display the data grid
        .picMap.Visible = False
        .DGMaps.Dock = DockStyle.Fill
        .DGMaps.ColumnHeadersVisible = True
        .DGMaps.Visible = True
        .DGMaps.ContextMenuStrip = .EditGrid
        .DGMaps.MultiSelect = True
        .DGMaps.ColumnCount = 1
        .DGMaps.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
        .DGMaps.Columns(0).Width = 50
        ' The one column is headed by the scale name; RTrim$ drops the trailing padding.
        .DGMaps.Columns(0).HeaderText = RTrim$(ScaleIDBlocks(FunctionGroup(FGIndex).MapBlock(MBIndex).DataScaleID).Name)
        'Rows is the Y axis
        .DGMaps.RowCount = FunctionGroup(FGIndex).MapBlock(MBIndex).XDim
        For y = 0 To .DGMaps.RowCount - 1
            .DGMaps.Rows(y).HeaderCell.Value = FormatDecimal(CalibrateXAxis(FGIndex, MBIndex, CShort(y + 1)))
        Next y
        'Set up for an optimal merge - Load the .Value property in the cell directly
        For y = 0 To .DGMaps.RowCount - 1
            ' Row y reads buffer position y + 1, with the second index fixed at 1, matching what
            ' UpdateMap writes for this layout.
            CV = CalibrateData(FGIndex, MBIndex, CShort(y + 1), 1)
            .DGMaps.Item(0, y).Value = FormatDecimal(CV)
            If FunctionGroup(FGIndex).MapBlock(MBIndex).MapChanged(y + 1, 0) = True And ShowChangedCells = True Then
                .DGMaps.Rows(y).Cells(0).Style.ForeColor = Color.Red
            Else
                .DGMaps.Rows(y).Cells(0).Style.ForeColor = SystemColors.WindowText
            End If
        Next y
    End With
End Sub
Public Sub ProcessDataGridKeys(ByVal i As Integer, ByVal j As Integer, ByVal KeyCode As Keys, ByVal CtrlKey As Boolean)
    Dim CV As Single
    Dim CorIndex As Short, STDIndex As Short
    Dim x As Integer, y As Integer
    ' When CorIndex is 5, the keys that act on the global correction (F8, F9, Enter, F11 and Back)
    ' do nothing.
    CorIndex = CorrectionIndex(FGIndex, MBIndex)
    ' Translates the grid cell into 1-based buffer indices. For a two-axis map, column 3 and row 1
    ' give x = 4, y = 2. For a one-axis map the row becomes x and column 0 gives y = 1, so row 4
    ' gives x = 5, y = 1.
    If FunctionGroup(FGIndex).MapBlock(MBIndex).Dimensions = 2 Then
        x = i + 1
        y = j + 1
    Else
        x = j + 1
        y = i + 1
    End If
    With frmMDIForm
        Select Case KeyCode
            Case Keys.F4 'Decrement current editing cell = FN1
                If CtrlKey Then
                    ' Ctrl makes the step ten times larger. The edited value is unit-converted
                    ' before display, and the cell turns red whatever ShowChangedCells is set to.
                    CV = EditData(FGIndex, MBIndex, CShort(x), CShort(y), -10)
                    CV = UnitConversion(CV, FGIndex, MBIndex, x)
                    .DGMaps.Item(i, j).Value = FormatDecimal(CV)
                Else
                    CV = EditData(FGIndex, MBIndex, CShort(x), CShort(y), -1)
                    CV = UnitConversion(CV, FGIndex, MBIndex, x)
                    .DGMaps.Item(i, j).Value = FormatDecimal(CV)
                End If
                .DGMaps.Rows(j).Cells(i).Style.ForeColor = Color.Red
            Case Keys.F5   'Increment current editing cell = FN2
                If CtrlKey Then
                    CV = EditData(FGIndex, MBIndex, CShort(x), CShort(y), 10)
                    CV = UnitConversion(CV, FGIndex, MBIndex, x)
                    .DGMaps.Item(i, j).Value = FormatDecimal(CV)
                Else
                    CV = EditData(FGIndex, MBIndex, CShort(x), CShort(y), 1)
                    CV = UnitConversion(CV, FGIndex, MBIndex, x)
                    .DGMaps.Item(i, j).Value = FormatDecimal(CV)
                End If
                .DGMaps.Rows(j).Cells(i).Style.ForeColor = Color.Red
            Case Keys.F8 'Set/Decrement correction value
                If CorIndex <> 5 Then
                    If CtrlKey Then
                        ' The new setting is the current global correction plus or minus 1, or
                        ' plus or minus 10 with Ctrl. For example, a current value of 128 with
                        ' Ctrl+F9 passes 138.
                        STDIndex = (GlobalCorrection(CorIndex) - 10)
                    Else
                        STDIndex = (GlobalCorrection(CorIndex) - 1)
                    End If
                    DoGlobalCorrections(STDIndex, CorIndex)
                End If
            Case Keys.F9  'Set/Increment correction value
                If CorIndex <> 5 Then
                    If CtrlKey Then
                        STDIndex = (GlobalCorrection(CorIndex) + 10)
                    Else
                        STDIndex = (GlobalCorrection(CorIndex) + 1)
                    End If
                    DoGlobalCorrections(STDIndex, CorIndex)
                End If
            Case Keys.Enter 'Do an IAT or HCT correction on current cell
                If CorIndex <> 5 Then
                    ' Applies the current global correction to this one cell, then calls
                    ' DoGlobalCorrections with 128, the same call the Back key makes.
                    CV = EditData2(FGIndex, MBIndex, CShort(x), CShort(y), GlobalCorrection(CorIndex))
                    CV = UnitConversion(CV, FGIndex, MBIndex, x)
                    .DGMaps.Item(i, j).Value = FormatDecimal(CV)
                    DoGlobalCorrections(128, CorIndex)
                    .DGMaps.Rows(j).Cells(i).Style.ForeColor = Color.Red
                End If
            Case Keys.F11  'Smooth Edit
                If CorIndex <> 5 Then
                End If
            Case Keys.Back  'Restore the original cell value of the current edited cell
                If CorIndex <> 5 Then DoGlobalCorrections(128, CorIndex)
            Case Keys.ControlKey, Keys.Insert, Keys.Tab
        End Select
    End With
End Sub
Public Sub MultiplyGridRange()
    Dim x As Integer, y As Integer
    Dim CV As Single
    ' The flag tells frmBlockEdit which operation is running: 0 here, 1 for fill and 2 for offset.
    ' It must be set before the dialog opens.
    NumericFlag = 0
    'Load blockEdit form
    If frmBlockEdit.ShowDialog = DialogResult.OK Then
        With frmMDIForm
            .Cursor = Cursors.WaitCursor
            ' Walks every cell column by column and acts only on selected ones, so a selection
            ' that is not a rectangle still works cell by cell.
            For x = 0 To .DGMaps.ColumnCount - 1
                For y = 0 To .DGMaps.RowCount - 1
                    If .DGMaps.Item(x, y).Selected = True Then
                        ' The cell holds formatted text and is read back as a number in display
                        ' units. It is scaled, turned into buffer units, stored, and the stored
                        ' value is converted back for display. For example, 12.5 times 1.1 shows
                        ' 13.75 before conversion.
                        CV = .DGMaps.Item(x, y).Value
                        CV = CV * NumericValue  'Multiply
                        CV = UnitDeConversion(CV, FGIndex, MBIndex, x + 1)
                        CV = UpdateMap(x, y, CV)
                        CV = UnitConversion(CV, FGIndex, MBIndex, x + 1)
                        .DGMaps.Item(x, y).Value = FormatDecimal(CV)
                    End If
                Next y
            Next x
            .DGMaps.ClearSelection()
            .Cursor = Cursors.Default
        End With
    End If
End Sub
Public Sub FillGridRange()
    Dim x As Integer, y As Integer
    Dim CV As Single
    NumericFlag = 1
    'Load blockEdit form
    If frmBlockEdit.ShowDialog = DialogResult.OK Then
        With frmMDIForm
            .Cursor = Cursors.WaitCursor
            For x = 0 To .DGMaps.ColumnCount - 1
                For y = 0 To .DGMaps.RowCount - 1
                    If .DGMaps.Item(x, y).Selected = True Then
                        ' Fill ignores the cell's old value; each selected cell receives
                        ' NumericValue, interpreted in display units.
                        CV = NumericValue  'Fill
                        CV = UnitDeConversion(CV, FGIndex, MBIndex, x + 1)
                        CV = UpdateMap(x, y, CV)
                        CV = UnitConversion(CV, FGIndex, MBIndex, x + 1)
                        .DGMaps.Item(x, y).Value = FormatDecimal(CV)
                    End If
                Next y
            Next x
            .DGMaps.ClearSelection()
            .Cursor = Cursors.Default
        End With
    End If
End Sub
Public Sub OffsetGridRange()
    Dim x As Integer, y As Integer
    Dim CV As Single
    NumericFlag = 2
    'Load blockEdit form
    If frmBlockEdit.ShowDialog = DialogResult.OK Then
        With frmMDIForm
            .Cursor = Cursors.WaitCursor
            For x = 0 To .DGMaps.ColumnCount - 1
                For y = 0 To .DGMaps.RowCount - 1
                    If .DGMaps.Item(x, y).Selected = True Then
                        CV = .DGMaps.Item(x, y).Value
                        ' Offset adds NumericValue in display units. For example, 20 with an
                        ' offset of −2.5 becomes 17.5 before conversion back to buffer units.
                        CV = CV + NumericValue  'Offset
                        CV = UnitDeConversion(CV, FGIndex, MBIndex, x + 1)
                        CV = UpdateMap(x, y, CV)
                        CV = UnitConversion(CV, FGIndex, MBIndex, x + 1)
                        .DGMaps.Item(x, y).Value = FormatDecimal(CV)
                    End If
                Next y
            Next x
            .DGMaps.ClearSelection()
            .Cursor = Cursors.Default
        End With
    End If
End Sub
Public Sub InterpolateVerticalGrid()
    Dim IndexA As Integer, IndexB As Integer, IndexOne As Integer, IndexTwo As Integer
    Dim StepSize As Single, XUnits As Single, CV As Single
    Dim x As Short
    Dim K As Short, L As Short
    With frmMDIForm
        .Cursor = Cursors.WaitCursor
        'Find the first selected cell
        For K = 0 To .DGMaps.ColumnCount - 1
            For L = 0 To .DGMaps.RowCount - 1
                If .DGMaps.Item(K, L).Selected = True Then
                    IndexOne = K : IndexTwo = L
                    GoTo SkipPast
                End If
            Next L
        Next K
SkipPast:
        'Next, find the last selected cell
        For K = .DGMaps.ColumnCount - 1 To 0 Step -1
            For L = .DGMaps.RowCount - 1 To 0 Step -1
                If .DGMaps.Item(K, L).Selected = True Then
                    IndexA = K : IndexB = L
                    GoTo SkipPast2
                End If
            Next L
        Next K
        'Down and Up - Y axis loop
SkipPast2:
        ' In each column the two corner rows are kept, and the rows between them are filled in a
        ' straight line. For example, 10 at row 2 and 18 at row 6 give a step of 2, so rows 3, 4
        ' and 5 get 12, 14 and 16.
        For x = CShort(IndexOne) To CShort(IndexA)
            'Calculate the step size between cells
            StepSize = (.DGMaps.Item(x, IndexB).Value - .DGMaps.Item(x, IndexTwo).Value) / (IndexB - IndexTwo)
            XUnits = .DGMaps.Item(x, IndexTwo).Value
            'Down and Up - Up the Y axis
            For K = IndexTwo + 1 To IndexB - 1
                XUnits = XUnits + StepSize
                ' The cell keeps the interpolated text; the value that UpdateMap reads back is not
                ' shown here.
                .DGMaps.Item(x, K).Value = FormatDecimal(XUnits)
                CV = UnitDeConversion(XUnits, FGIndex, MBIndex, x + 1)
                'Update the data buffer
                UpdateMap(x, K, CV)
            Next K
        Next x
        .DGMaps.ClearSelection()
        .Cursor = Cursors.Default
    End With
End Sub
Public Sub InterpolateHorizontalGrid()
    Dim IndexA As Integer, IndexB As Integer, IndexOne As Integer, IndexTwo As Integer
    Dim StepSize As Single, YUnits As Single, CV As Single
    Dim y As Short
    Dim K As Short, L As Short
    With frmMDIForm
        .Cursor = Cursors.WaitCursor
        'Find the first selected cell
        For K = 0 To .DGMaps.ColumnCount - 1
            For L = 0 To .DGMaps.RowCount - 1
                If .DGMaps.Item(K, L).Selected = True Then
                    IndexOne = K : IndexTwo = L
                    GoTo SkipPast
                End If
            Next L
        Next K
SkipPast:
        'Next, find the last selected cell
        For K = .DGMaps.ColumnCount - 1 To 0 Step -1
            For L = .DGMaps.RowCount - 1 To 0 Step -1
                If .DGMaps.Item(K, L).Selected = True Then
                    IndexA = K : IndexB = L
                    GoTo SkipPast2
                End If
            Next L
        Next K
        'Down - Y axis loop
SkipPast2:
        ' Same corner search as the vertical version, but each row from the top corner to the
        ' bottom corner is filled across the columns between the left and right corners, keeping
        ' the two end columns.
        For y = CShort(IndexTwo) To CShort(IndexB)
            'Calculate the step size between cells
            StepSize = (.DGMaps.Item(IndexA, y).Value - .DGMaps.Item(IndexOne, y).Value) / (IndexA - IndexOne)
            YUnits = .DGMaps.Item(IndexOne, y).Value
            'Across the X axis
            For K = IndexOne + 1 To IndexA - 1
                YUnits = YUnits + StepSize
                .DGMaps.Item(K, y).Value = FormatDecimal(YUnits)
                ' The conversion uses the column being written, K + 1, because conversion depends
                ' on the column.
                CV = UnitDeConversion(YUnits, FGIndex, MBIndex, K + 1)
                'Update the data buffer
                UpdateMap(K, y, CV)
            Next K
        Next y
        .DGMaps.ClearSelection()
        .Cursor = Cursors.Default
    End With
End Sub
''' <summary>
''' Acts only on two-axis maps; for the other cases the current cell is left where it is.
''' </summary>
Public Sub MoveGridCursor(ByVal rpm As Single, ByVal tps As Single)
    Dim X1 As Integer, Y1 As Integer
    Dim HalfRange As Single
    Dim X2 As Integer, Y2 As Integer
    Select Case FunctionGroup(FGIndex).MapBlock(MBIndex).Dimensions
        Case 0
            'Do-nothing
        Case 1
            'Do-nothing
        Case 2
            'First the X axis
            X2 = FunctionGroup(FGIndex).MapBlock(MBIndex).XDim
            ' Picks the first breakpoint whose midpoint to the next one is at or above rpm, or the
            ' last breakpoint if there is none. On an axis of 1000, 2000 and 3000, rpm 1400 falls
            ' below 1500 and gives 1, while 2600 passes both midpoints and gives 3. The search
            ' assumes the breakpoints are in rising order.
            For X1 = 1 To FunctionGroup(FGIndex).MapBlock(MBIndex).XDim - 1
                HalfRange = (CalibrateXAxis(FGIndex, MBIndex, CShort(X1 + 1)) - CalibrateXAxis(FGIndex, MBIndex, CShort(X1))) / 2
                If rpm <= (CalibrateXAxis(FGIndex, MBIndex, CShort(X1)) + HalfRange) Then
                    X2 = X1
                    Exit For
                End If
            Next X1
            'Next the Y axis
            Y2 = FunctionGroup(FGIndex).MapBlock(MBIndex).YDim
            ' The same nearest-breakpoint search is done on the Y axis using tps.
            For Y1 = 1 To FunctionGroup(FGIndex).MapBlock(MBIndex).YDim - 1
                HalfRange = (CalibrateYAxis(FGIndex, MBIndex, CShort(Y1 + 1)) - CalibrateYAxis(FGIndex, MBIndex, CShort(Y1))) / 2
                If tps <= (CalibrateYAxis(FGIndex, MBIndex, CShort(Y1)) + HalfRange) Then
                    Y2 = Y1
                    Exit For
                End If
            Next Y1
            'Display the correct cell for that rpm and tps value in the nearest cell
            frmMDIForm.DGMaps.CurrentCell = frmMDIForm.DGMaps.Item(X2 - 1, Y2 - 1)
        Case Else
            'Error
    End Select
End Sub
End Module
