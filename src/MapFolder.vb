''' <summary>
''' Builds the tree view of the loaded file's function groups, maps and constant blocks, fills a
''' property grid with file and ECU details, and manages the tab strip where chosen maps and
''' constants are shown. Tree nodes and tab pages carry colon-separated tags of two-digit indices:
''' "FF" for a file, "FF:GG" for a group, "FF:GG:BB" for a map and "FF:GG:BBC" for a constant, so
''' the tag length alone (2, 5, 8 or 9) picks the kind, and Mid reads the group at position 4 and
''' the block at position 7. Shared globals FGIndex, MBIndex and MCIndex pass the current block
''' between routines, so they are assigned before MapAlreadyLoaded, ConstantAlreadyLoaded or the
''' display calls read them. A tab whose text is empty is reused before a new page is added, and
''' closing always leaves one page.
''' </summary>
Module MapFolder

    ''' <summary>
    ''' OpenMapGroup calls Expand on this node after opening its tabs, so it must be assigned before
    ''' that call.
    ''' </summary>
    Public SaveNode As TreeNode  ' Save the node that launches the multiple load

    ''' <summary>
    ''' Rebuilds the whole tree from scratch. Any runtime error jumps to ErrorHandler, which ends
    ''' the sub silently, so the tree may be left partly built and the refresh calls at the end
    ''' skipped.
    ''' </summary>
    Public Sub LoadTreeData()

        On Error GoTo ErrorHandler

        Dim FileName As String
        Dim c As Short
        Dim x As Short
        Dim f As Short
        Dim g As Short
        Dim nodTmp As TreeNode

        With frmMDIForm
            'Clear the existing nodes in the TreeView.
            .tvwMaps.Nodes.Clear()

            'Add the root to the TreeView.
            nodTmp = .tvwMaps.Nodes.Add("Root")

            'Set the properties for the root node.
            nodTmp.Text = MapDirectory
            nodTmp.Expand()
            nodTmp.ImageIndex = 0
            nodTmp.SelectedImageIndex = 0
            ' An empty tag has length 0, which matches no case in the tag parsers, so the root
            ' node opens nothing.
            nodTmp.Tag = ""

            'Add the first child to the TreeView.
            If mFile(FileID).FileLoaded Then
                FileName = UCase(ExtractName(mFile(FileID).DataFileName))
                nodTmp = .tvwMaps.Nodes(0).Nodes.Add("Child 1")
                With nodTmp
                    .Text = FileName
                    .Expand()
                    .ImageIndex = 1
                    .SelectedImageIndex = 1
                    ' The file tag is the two-digit file ID, e.g. FileID 0 gives "00"; every tag
                    ' below it starts with this prefix.
                    .Tag = Format(FileID, "00")
                    .ContextMenuStrip = frmMDIForm.OpenFile
                End With
                ' The tree was just cleared, so the file node is always child 0 of the root, which
                ' the Nodes(0).Nodes(0) paths below rely on.
                c = nodTmp.Index
                ' Populate the child nodes with the function group maps
                For f = 0 To NumberFunctionGroups - 1
                    ' Groups whose blocks are all hidden are left out, so a group's position among
                    ' the tree children can differ from f; the tag therefore carries f, and g
                    ' holds the tree position.
                    If AnyMapsDisplayed(f) Then
                        nodTmp = .tvwMaps.Nodes(0).Nodes(0).Nodes.Add("Grandchild")
                        With nodTmp
                            .Text = RTrim(FunctionGroup(f).Name)
                            .Expand()
                            .ImageIndex = 16
                            .SelectedImageIndex = 16
                            ' Looks for an ImageList2 key equal to the group name; on a match its
                            ' index replaces the default group icon 16, otherwise 16 stays.
                            For x = 0 To frmMDIForm.ImageList2.Images.Count - 1
                                If frmMDIForm.ImageList2.Images.Keys(x) = RTrim(FunctionGroup(f).Name) Then
                                    .ImageIndex = x
                                    .SelectedImageIndex = x
                                    Exit For
                                End If
                            Next x
                            ' Appends the group number to the file tag, e.g. file "00" and group 3
                            ' give "00:03" (5 characters).
                            .Tag = frmMDIForm.tvwMaps.Nodes(0).Nodes(0).Tag & ":" & Format(f, "00")
                            .ContextMenuStrip = frmMDIForm.OpenGroup
                        End With
                        ' g is the new group node's position among the file node's children, used
                        ' to reach it when adding its blocks.
                        g = nodTmp.Index
                        For x = 0 To FunctionGroup(f).NumberMaps - 1
                            If Not FunctionGroup(f).MapBlock(x).Hidden Then
                                nodTmp = .tvwMaps.Nodes(0).Nodes(0).Nodes(g).Nodes.Add("Great Grandchild")
                                With nodTmp
                                    .Text = RTrim(FunctionGroup(f).MapBlock(x).Name)
                                    ' One-dimensional maps get icon 18 and every other dimension
                                    ' count gets 19.
                                    If FunctionGroup(f).MapBlock(x).Dimensions = 1 Then
                                        .ImageIndex = 18
                                        .SelectedImageIndex = 18
                                    Else
                                        .ImageIndex = 19
                                        .SelectedImageIndex = 19
                                    End If
                                    ' Maps in the "Sensor Calibration" group get icon 25 instead,
                                    ' whatever their dimensions.
                                    Select Case RTrim(RTrim(FunctionGroup(f).Name))
                                        Case ("Sensor Calibration")
                                            .ImageIndex = 25
                                            .SelectedImageIndex = 25
                                        Case Else
                                    End Select
                                    ' Map tag, e.g. "00:03:05" for map 5 of group 3: 8 characters,
                                    ' which the parsers treat as a map.
                                    .Tag = frmMDIForm.tvwMaps.Nodes(0).Nodes(0).Nodes(g).Tag & ":" & Format(x, "00")
                                    .ContextMenuStrip = frmMDIForm.EditMaps
                                    ' A secured block is still listed with its context menu but
                                    ' drawn light grey. It is black when it is unsecured, when the
                                    ' file's password has been verified, or when SecurityLevel is
                                    ' above 0. The same three-way test guards opening it as a tab.
                                    If FunctionGroup(f).MapBlock(x).Security = False Or mFile(FileID).VerifiedPassword = True Or SecurityLevel > 0 Then
                                        .ForeColor = System.Drawing.Color.Black
                                    Else
                                        .ForeColor = System.Drawing.Color.LightGray
                                    End If
                                End With
                            End If
                        Next x
                        ' Constant numbering restarts at 0 inside each group, so only the trailing
                        ' "C" tells constant 5 apart from map 5 of the same group.
                        For x = 0 To FunctionGroup(f).NumberCons - 1
                            If Not FunctionGroup(f).ConBlock(x).Hidden Then
                                nodTmp = .tvwMaps.Nodes(0).Nodes(0).Nodes(g).Nodes.Add("Great Grandchild")
                                With nodTmp
                                    .Text = RTrim(FunctionGroup(f).ConBlock(x).Name)
                                    .ImageIndex = 20
                                    .SelectedImageIndex = 20
                                    ' Constant tag, e.g. "00:03:05C": 9 characters, which the
                                    ' parsers treat as a constant.
                                    .Tag = frmMDIForm.tvwMaps.Nodes(0).Nodes(0).Nodes(g).Tag & ":" & Format(x, "00") & "C"
                                    .ContextMenuStrip = frmMDIForm.EditConstants
                                    If FunctionGroup(f).ConBlock(x).Security = False Or mFile(FileID).VerifiedPassword = True Or SecurityLevel > 0 Then
                                        .ForeColor = System.Drawing.Color.Black
                                    Else
                                        .ForeColor = System.Drawing.Color.LightGray
                                    End If
                                End With
                            End If
                        Next x
                    End If
                Next f
            Else
                ' With no file loaded, a placeholder node keeps the same file tag and OpenFile
                ' menu, so a file can still be opened from the tree.
                FileName = "None Loaded"
                nodTmp = .tvwMaps.Nodes(0).Nodes.Add("Child 1")
                With nodTmp
                    .Text = FileName
                    .Expand()
                    .ImageIndex = 1
                    .SelectedImageIndex = 1
                    .Tag = Format(FileID, "00")
                    .ContextMenuStrip = frmMDIForm.OpenFile
                End With
            End If

            'Make sure that the root node is expanded.
            .tvwMaps.Nodes(0).Expand()

            'Expand the First Child
            .tvwMaps.Nodes(0).Nodes(0).Expand()
            ' InStr returns the match position and any non-zero value counts as True, so the first
            ' group node is expanded when the control name contains "USAC".
            If InStr(ControlName, "USAC") Then .tvwMaps.Nodes(0).Nodes(0).Nodes(0).Expand()

            ' Add the support node and its grandchildren
            nodTmp = .tvwMaps.Nodes(0).Nodes.Add("Child 2")
            With nodTmp
                .Text = "Support"
                .Expand()
                .ImageIndex = 16
                .SelectedImageIndex = 16
                ' "CTL" and the three support children's tags ("DEF", "CAL", "IMP") are all 3
                ' characters long, a length the tag parsers accept but act on with nothing.
                .Tag = "CTL"
            End With
            ' f is reused here to hold the support node's position, which the three Adds below
            ' hang their children from.
            f = nodTmp.Index
            nodTmp = .tvwMaps.Nodes(0).Nodes(f).Nodes.Add("Grandchild")
            With nodTmp
                .Text = "Def : " & RTrim(ControlName)
                .ImageIndex = 21
                .SelectedImageIndex = 21
                .Tag = "DEF"
            End With
            nodTmp = .tvwMaps.Nodes(0).Nodes(f).Nodes.Add("Grandchild")
            With nodTmp
                .Text = "ECU.Cal"
                .ImageIndex = 23
                .SelectedImageIndex = 23
                .Tag = "CAL"
            End With
            nodTmp = .tvwMaps.Nodes(0).Nodes(f).Nodes.Add("Grandchild")
            With nodTmp
                .Text = "Import : " & RTrim(ExtractName(ImportFile))
                .ImageIndex = 23
                .SelectedImageIndex = 23
                .Tag = "IMP"
            End With
            .tvwMaps.Nodes(0).Nodes(f).Expand()

            ' Set the file name in the status bar
            frmMDIForm.stbFiles.Items(0).Text = FileName
            MXPos = 0

            ' After the tree is rebuilt, the property grid, the currently selected tab and the
            ' reports are refreshed in that order.
            ShowProperties()
            OpenSelectedTab()
            DoExcelReports()
        End With

        Exit Sub

ErrorHandler:
    End Sub

    ''' <summary>
    ''' Returns True at the first map or constant of the group that is not hidden. If none is found
    ''' it falls through and returns the Boolean default False, which LoadTreeData uses to leave the
    ''' group out of the tree.
    ''' </summary>
    Public Function AnyMapsDisplayed(ByVal fg As Integer) As Boolean
        Dim i As Integer

        For i = 0 To FunctionGroup(fg).NumberMaps - 1
            If Not FunctionGroup(fg).MapBlock(i).Hidden Then
                Return True
            End If
        Next i
        For i = 0 To FunctionGroup(fg).NumberCons - 1
            If Not FunctionGroup(fg).ConBlock(i).Hidden Then
                Return True
            End If
        Next i
    End Function

    ''' <summary>
    ''' Fills a read-only two-column grid with file, control, ECU, logger and connection details,
    ''' one row per x step. Section rows read " +   Title" in bold on a ButtonFace background. When
    ''' no grid is passed, If(Grid, ...) falls back to frmMDIForm.DGFolder. Rows 0 to 32 are filled
    ''' and row 33 stays blank, so adding more entries means raising RowCount. An out-of-range row
    ''' index goes to ErrorHandler and leaves later rows unfilled.
    ''' </summary>
    Public Sub ShowProperties(Optional ByVal Grid As DataGridView = Nothing)

        On Error GoTo ErrorHandler

        Dim e As Single
        Dim x As Integer
        Dim MyFont As New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)

        With If(Grid, frmMDIForm.DGFolder)
            .ColumnHeadersVisible = False
            .RowHeadersVisible = False
            .ReadOnly = True
            .Visible = True
            .ContextMenuStrip = Nothing
            .ColumnCount = 2
            .RowCount = 34
            .Columns(0).Width = 90
            .Columns(1).Width = 220
            .MultiSelect = False

            x = 0
            .Item(0, x).Value = " +" & Space(3) & "File"
            .Rows.Item(x).Cells(0).Style.BackColor = SystemColors.ButtonFace
            .Rows.Item(x).Cells(1).Style.BackColor = SystemColors.ButtonFace
            .Rows(x).Cells(0).Style.Font = MyFont

            x = x + 1
            .Item(0, x).Value = "File"
            .Item(1, x).Value = ExtractName(mFile(FileID).DataFileName)

            x = x + 1
            .Item(0, x).Value = "Location"
            ' The folder is the full path minus the name and its separator, e.g. length 13 minus
            ' name 5 minus 1 keeps the first 7 characters. The empty-name guard keeps Left from
            ' getting a negative length.
            If mFile(FileID).DataFileName <> "" Then .Item(1, x).Value = Left(mFile(FileID).DataFileName, Len(mFile(FileID).DataFileName) - Len(ExtractName(mFile(FileID).DataFileName)) - 1)
            x = x + 1
            .Item(0, x).Value = "Date"
            ' FileDateTime reads the file's last-modified time from disk and is skipped when no
            ' file name is set.
            If mFile(FileID).DataFileName <> "" Then .Item(1, x).Value = CStr(FileDateTime(mFile(FileID).DataFileName))
            x = x + 1
            .Item(0, x).Value = "Size"
            ' Converts the byte count to kilobytes with one decimal, e.g. 2560 gives "2.5 KB".
            .Item(1, x).Value = Format(mFile(FileID).FileSize / 1024, "0.0") & " KB"
            x = x + 1
            .Item(0, x).Value = "Version"
            .Item(1, x).Value = mFile(FileID).Version

            x = x + 1
            .Item(0, x).Value = " +" & Space(3) & "Details"
            .Rows.Item(x).Cells(0).Style.BackColor = SystemColors.ButtonFace
            .Rows.Item(x).Cells(1).Style.BackColor = SystemColors.ButtonFace
            .Rows(x).Cells(0).Style.Font = MyFont

            x = x + 1
            .Item(0, x).Value = "Control"
            .Item(1, x).Value = RTrim(ControlName)
            x = x + 1
            .Item(0, x).Value = "Version"
            .Item(1, x).Value = Format(ControlVersion, "0.00")
            x = x + 1
            .Item(0, x).Value = "Groups"
            .Item(1, x).Value = NumberFunctionGroups
            x = x + 1
            .Item(0, x).Value = "Scale ID's"
            .Item(1, x).Value = NumberScaleIDs
            x = x + 1
            .Item(0, x).Value = "Comment 1"
            .Item(1, x).Value = mFile(FileID).Comments(0)
            x = x + 1
            .Item(0, x).Value = "Comment 2"
            .Item(1, x).Value = mFile(FileID).Comments(1)

            x = x + 1
            .Item(0, x).Value = " +" & Space(3) & "System"
            .Rows.Item(x).Cells(0).Style.BackColor = SystemColors.ButtonFace
            .Rows.Item(x).Cells(1).Style.BackColor = SystemColors.ButtonFace
            .Rows(x).Cells(0).Style.Font = MyFont
            x = x + 1
            .Item(0, x).Value = "ECU Type"
            .Item(1, x).Value = GetECUType()
            x = x + 1
            .Item(0, x).Value = "Serial #"
            .Item(1, x).Value = ECUData.Number
            x = x + 1
            .Item(0, x).Value = "Map Position"
            .Item(1, x).Value = ECUData.Map
            x = x + 1
            .Item(0, x).Value = "ECU Clock"
            e = ECUData.Clock
            ' Splits the value into sixties and a remainder, each padded to two digits, e.g. 125
            ' gives "02 : 05".
            .Item(1, x).Value = Format(Int(e / 60), "00") & " : " & Format((e Mod 60), "00")
            x = x + 1
            .Item(0, x).Value = "Engine"
            e = ECUData.Engine
            .Item(1, x).Value = Format(Int(e / 60), "00") & " : " & Format((e Mod 60), "00")
            x = x + 1
            .Item(0, x).Value = "Firmware"
            .Item(1, x).Value = Format(ECUData.Firmware, "0.0")
            x = x + 1
            .Item(0, x).Value = "Checksum"
            ' Four upper-case hex digits plus "H", e.g. 4660 gives "1234H".
            .Item(1, x).Value = ECUData.CheckSum.ToString("X4") & "H"
            x = x + 1
            .Item(0, x).Value = "Resets"
            .Item(1, x).Value = ECUData.STBC

            x = x + 1
            .Item(0, x).Value = " +" & Space(3) & "Logger"
            .Rows.Item(x).Cells(0).Style.BackColor = SystemColors.ButtonFace
            .Rows.Item(x).Cells(1).Style.BackColor = SystemColors.ButtonFace
            .Rows(x).Cells(0).Style.Font = MyFont
            x = x + 1
            .Item(0, x).Value = "Memory"
            ' The stored value is multiplied by 1024 before display in KB, e.g. 0.5 gives "512.0
            ' KB". The format "00.0" pads small values, so 5 shows as "05.0".
            e = ECUData.Memory * 1024
            .Item(1, x).Value = Format(e, "00.0") & " KB"
            x = x + 1
            .Item(0, x).Value = "Logger Data"
            e = ECUData.Logger
            .Item(1, x).Value = Format(e, "00.0") & " KB"
            x = x + 1
            .Item(0, x).Value = "Cyclic"
            .Item(1, x).Value = ECUData.Cyclic
            x = x + 1
            .Item(0, x).Value = "Descriptor"
            .Item(1, x).Value = ECUData.Version
            x = x + 1
            .Item(0, x).Value = "Backup Battery"
            ' Scales the raw reading by 5/256, e.g. 128 gives 2.50 volts. Readings below 2 volts
            ' (raw under about 102) turn the cell red, and others are reset to the normal text
            ' colour.
            e = (ECUData.Battery / 256) * 5
            .Item(1, x).Value = Format(e, "0.00") & " volts"
            If e < 2 Then
                .Rows.Item(x).Cells(1).Style.ForeColor = System.Drawing.Color.Red
            Else
                .Rows.Item(x).Cells(1).Style.ForeColor = SystemColors.WindowText
            End If

            x = x + 1
            .Item(0, x).Value = " +" & Space(3) & "Connect"
            .Rows.Item(x).Cells(0).Style.BackColor = SystemColors.ButtonFace
            .Rows.Item(x).Cells(1).Style.BackColor = SystemColors.ButtonFace
            .Rows(x).Cells(0).Style.Font = MyFont
            x = x + 1
            .Item(0, x).Value = "Port"
            .Item(1, x).Value = "COM " & ECUData.Port
            x = x + 1
            .Item(0, x).Value = "Settings"
            .Item(1, x).Value = ECUData.Settings
            x = x + 1
            .Item(0, x).Value = "Status"
            .Item(1, x).Value = ECUData.Status
            x = x + 1
            .Item(0, x).Value = "Last Error"
            .Item(1, x).Value = ECUData.Errors
            x = x + 1
            x = x + 1
        End With

        Exit Sub

ErrorHandler:
    End Sub

    ''' <summary>
    ''' Compares every tab label with the name of the map addressed by FGIndex and MBIndex. The
    ''' second test matches the selected tab, whose label RefreshTabLabels ends with five spaces and
    ''' "X" that RTrim does not strip. On a match it selects that tab and returns True; otherwise it
    ''' returns the default False. Matching is by name only, so same-named blocks in different
    ''' groups count as one.
    ''' </summary>
    Public Function MapAlreadyLoaded() As Boolean
        Dim n As Integer

        With frmMDIForm
            For n = 0 To .tabMaps.TabCount - 1
                If RTrim(.tabMaps.TabPages(n).Text) = RTrim(FunctionGroup(FGIndex).MapBlock(MBIndex).Name) Or .tabMaps.TabPages(n).Text = RTrim(FunctionGroup(FGIndex).MapBlock(MBIndex).Name) & Space(5) & "X" Then
                    .tabMaps.SelectedIndex = n
                    Return True
                End If
            Next n
        End With
    End Function

    ''' <summary>
    ''' Same search as MapAlreadyLoaded, but for the constant addressed by FGIndex and MCIndex.
    ''' </summary>
    Public Function ConstantAlreadyLoaded() As Boolean
        Dim n As Integer

        With frmMDIForm
            For n = 0 To .tabMaps.TabCount - 1
                If RTrim(.tabMaps.TabPages(n).Text) = RTrim(FunctionGroup(FGIndex).ConBlock(MCIndex).Name) Or .tabMaps.TabPages(n).Text = RTrim(FunctionGroup(FGIndex).ConBlock(MCIndex).Name) & Space(5) & "X" Then
                    .tabMaps.SelectedIndex = n
                    Return True
                End If
            Next n
        End With
    End Function

    ''' <summary>
    ''' Opens the block named by the global NodeTag in a tab. Only 8-character map tags and
    ''' 9-character constant tags do anything, and a block failing the access check is ignored.
    ''' </summary>
    Public Sub OpenSelectedMap()
        With frmMDIForm
            Select Case Len(NodeTag)
                Case 2 ' files
                Case 3 ' support
                Case 5 ' function groups
                Case 8
                    ' e.g. "00:03:05" gives group 3 and map 5. MCIndex is set to -1 to mark that a
                    ' map, not a constant, is current.
                    FGIndex = Val(Mid(NodeTag, 4, 2))
                    MBIndex = Val(Mid(NodeTag, 7, 2))
                    MCIndex = -1
                    If FunctionGroup(FGIndex).MapBlock(MBIndex).Security = False Or mFile(FileID).VerifiedPassword = True Or SecurityLevel > 0 Then
                        If Not MapAlreadyLoaded() Then
                            ' The last page is reused when its text is empty, as the close
                            ' routines leave page 0. Otherwise a page is added, and its integer
                            ' argument becomes a temporary label that the next line overwrites.
                            If .tabMaps.TabPages.Item(.tabMaps.TabCount - 1).Text <> "" Then
                                .tabMaps.TabPages.Add(.tabMaps.TabCount)
                            End If
                            ' Five trailing spaces leave room for the " X" marker that
                            ' RefreshTabLabels adds to the selected tab.
                            .tabMaps.TabPages.Item(.tabMaps.TabCount - 1).Text = RTrim(FunctionGroup(FGIndex).MapBlock(MBIndex).Name) & Space(5)
                            .tabMaps.TabPages.Item(.tabMaps.TabCount - 1).Tag = NodeTag
                            .tabMaps.TabPages.Item(.tabMaps.TabCount - 1).ImageIndex = GetImageIndex(FGIndex)
                            ' When the target page is already selected, assigning SelectedIndex
                            ' would not change the selection, so OpenSelectedTab is called
                            ' directly to show it.
                            If .tabMaps.SelectedIndex = .tabMaps.TabCount - 1 Then
                                OpenSelectedTab()
                            Else
                                .tabMaps.SelectedIndex = .tabMaps.TabCount - 1
                            End If
                        End If
                    End If
                Case 9
                    FGIndex = Val(Mid(NodeTag, 4, 2))
                    MBIndex = -1
                    ' For "00:03:05C", Mid at position 7 for two characters still reads "05",
                    ' since the "C" sits at position 9.
                    MCIndex = Val(Mid(NodeTag, 7, 2))
                    If FunctionGroup(FGIndex).ConBlock(MCIndex).Security = False Or mFile(FileID).VerifiedPassword = True Or SecurityLevel > 0 Then
                        If Not ConstantAlreadyLoaded() Then
                            If .tabMaps.TabPages.Item(.tabMaps.TabCount - 1).Text <> "" Then
                                .tabMaps.TabPages.Add(.tabMaps.TabCount)
                            End If
                            .tabMaps.TabPages.Item(.tabMaps.TabCount - 1).Text = RTrim(FunctionGroup(FGIndex).ConBlock(MCIndex).Name) & Space(5)
                            .tabMaps.TabPages.Item(.tabMaps.TabCount - 1).Tag = NodeTag
                            .tabMaps.TabPages.Item(.tabMaps.TabCount - 1).ImageIndex = GetImageIndex(FGIndex)
                            If .tabMaps.SelectedIndex = .tabMaps.TabCount - 1 Then
                                OpenSelectedTab()
                            Else
                                .tabMaps.SelectedIndex = .tabMaps.TabCount - 1
                            End If
                        End If
                    End If
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Shows the block named by the selected tab's tag: it hides the map picture, grid and group
    ''' panel, sets the shared indices, calls DoSelectedMap or DoSelectedConstants, and relabels the
    ''' tabs. It then logs "&gt;Opening: " plus the block name and scrolls the message list to the
    ''' newest line. With no selection or a non-block tag the name is empty; errors end the sub
    ''' silently.
    ''' </summary>
    Public Sub OpenSelectedTab()
        Dim sIndex As Integer
        Dim NodeName As String
        Dim Temp As String = ""

        On Error GoTo ErrorHandler
        With frmMDIForm
            .picMap.Visible = False
            .DGMaps.Visible = False
            myGroup.Visible = False
            ' SelectedIndex is -1 when no page is selected, and then nothing is displayed.
            sIndex = .tabMaps.SelectedIndex
            If sIndex <> -1 Then
                NodeName = .tabMaps.TabPages.Item(.tabMaps.SelectedIndex).Tag
                Select Case Len(NodeName)
                    Case 2 ' files
                    Case 3 ' support
                    Case 5 ' function groups
                    Case 8
                        FGIndex = Val(Mid(NodeName, 4, 2))
                        MBIndex = Val(Mid(NodeName, 7, 2))
                        MCIndex = -1
                        DoSelectedMap()
                        ' The name is read after the display call, so an error there skips the log
                        ' line too.
                        Temp = FunctionGroup(FGIndex).MapBlock(MBIndex).Name
                        RefreshTabLabels()
                    Case 9
                        FGIndex = Val(Mid(NodeName, 4, 2))
                        MBIndex = -1
                        MCIndex = Val(Mid(NodeName, 7, 2))
                        DoSelectedConstants()
                        Temp = FunctionGroup(FGIndex).ConBlock(MCIndex).Name
                        RefreshTabLabels()
                End Select
            End If
            Temp = ">Opening: " & Temp
            .lstMessages.Items.Add(Temp)
            ' Setting TopIndex to the last item keeps the newest message in view.
            .lstMessages.TopIndex = .lstMessages.Items.Count() - 1
        End With

        Exit Sub

ErrorHandler:
    End Sub

    ''' <summary>
    ''' Rewrites every tab label from its tag: the block name, five spaces, and "X" only on the
    ''' selected tab. That "X" form is what MapAlreadyLoaded and ConstantAlreadyLoaded also accept.
    ''' Here r holds the group, c the map and x the constant index. Tabs whose tags are not 8 or 9
    ''' characters are left unchanged.
    ''' </summary>
    Public Sub RefreshTabLabels()
        Dim n As Integer
        Dim r As Integer
        Dim c As Integer
        Dim x As Integer
        Dim NodeName As String

        On Error GoTo ErrorHandler

        For n = 0 To frmMDIForm.tabMaps.TabPages.Count - 1
            NodeName = frmMDIForm.tabMaps.TabPages.Item(n).Tag
            Select Case Len(NodeName)
                Case 8 ' Maps
                    r = Val(Mid(NodeName, 4, 2))
                    c = Val(Mid(NodeName, 7, 2))
                    x = -1
                    If frmMDIForm.tabMaps.SelectedIndex = n Then
                        frmMDIForm.tabMaps.TabPages.Item(n).Text = RTrim(FunctionGroup(r).MapBlock(c).Name) & Space(5) & "X"
                    Else
                        frmMDIForm.tabMaps.TabPages.Item(n).Text = RTrim(FunctionGroup(r).MapBlock(c).Name) & Space(5)
                    End If

                Case 9 ' Constants
                    r = Val(Mid(NodeName, 4, 2))
                    c = -1
                    x = Val(Mid(NodeName, 7, 2))
                    If frmMDIForm.tabMaps.SelectedIndex = n Then
                        frmMDIForm.tabMaps.TabPages.Item(n).Text = RTrim(FunctionGroup(r).ConBlock(x).Name) & Space(5) & "X"
                    Else
                        frmMDIForm.tabMaps.TabPages.Item(n).Text = RTrim(FunctionGroup(r).ConBlock(x).Name) & Space(5)

                    End If
            End Select
        Next n

        Exit Sub

ErrorHandler:
    End Sub

    ''' <summary>
    ''' Opens a tab for every map and then every constant of the group whose 5-character tag is in
    ''' NodeTag, e.g. "00:03". Hidden blocks are included, and only the access check and the
    ''' already-loaded test filter them. Each new tab is selected in turn, so the group's last
    ''' opened block ends up displayed.
    ''' </summary>
    Public Sub OpenMapGroup()
        Dim c As Integer
        Dim NewNodTag As String

        FGIndex = Val(Mid(NodeTag, 4, 2))

        With frmMDIForm
            For c = 0 To FunctionGroup(FGIndex).NumberMaps - 1
                ' MBIndex must be set before MapAlreadyLoaded runs, because that function reads it
                ' rather than taking a parameter.
                MBIndex = c
                ' e.g. "00:03" and map 5 give "00:03:05".
                NewNodTag = NodeTag & ":" & Format(c, "00")
                ' Check for public access
                If FunctionGroup(FGIndex).MapBlock(MBIndex).Security = False Or mFile(FileID).VerifiedPassword = True Or SecurityLevel > 0 Then
                    If Not MapAlreadyLoaded() Then
                        If .tabMaps.TabPages.Item(.tabMaps.TabCount - 1).Text <> "" Then
                            .tabMaps.TabPages.Add(.tabMaps.TabCount)
                        End If
                        .tabMaps.TabPages.Item(.tabMaps.TabCount - 1).Text = RTrim(FunctionGroup(FGIndex).MapBlock(MBIndex).Name) & Space(5)
                        .tabMaps.TabPages.Item(.tabMaps.TabCount - 1).Tag = NewNodTag
                        .tabMaps.TabPages.Item(.tabMaps.TabCount - 1).ImageIndex = GetImageIndex(FGIndex)
                        If .tabMaps.SelectedIndex = .tabMaps.TabCount - 1 Then
                            OpenSelectedTab()
                        Else
                            .tabMaps.SelectedIndex = .tabMaps.TabCount - 1
                        End If
                    End If
                End If
            Next c

            For c = 0 To FunctionGroup(FGIndex).NumberCons - 1
                MCIndex = c
                ' e.g. "00:03" and constant 5 give "00:03:05C".
                NewNodTag = NodeTag & ":" & Format(c, "00") & "C"
                ' Check for public access
                If FunctionGroup(FGIndex).ConBlock(MCIndex).Security = False Or mFile(FileID).VerifiedPassword = True Or SecurityLevel > 0 Then
                    If Not ConstantAlreadyLoaded() Then
                        If .tabMaps.TabPages.Item(.tabMaps.TabCount - 1).Text <> "" Then
                            .tabMaps.TabPages.Add(.tabMaps.TabCount)
                        End If
                        .tabMaps.TabPages.Item(.tabMaps.TabCount - 1).Text = RTrim(FunctionGroup(FGIndex).ConBlock(MCIndex).Name) & Space(5)
                        .tabMaps.TabPages.Item(.tabMaps.TabCount - 1).Tag = NewNodTag
                        .tabMaps.TabPages.Item(.tabMaps.TabCount - 1).ImageIndex = GetImageIndex(FGIndex)
                        If .tabMaps.SelectedIndex = .tabMaps.TabCount - 1 Then
                            OpenSelectedTab()
                        Else
                            .tabMaps.SelectedIndex = .tabMaps.TabCount - 1
                        End If
                    End If
                End If
            Next c
            SaveNode.Expand()
        End With
    End Sub

    ''' <summary>
    ''' Removes pages from the last down to index 1, counting down so the remaining indices stay
    ''' valid. Page 0 is kept with blank text so the open routines reuse it, and the closing is
    ''' logged in the message list.
    ''' </summary>
    Public Sub CloseAllMaps()
        Dim n As Integer
        Dim NewNodTag As String

        With frmMDIForm
            For n = .tabMaps.TabCount - 1 To 1 Step -1
                .tabMaps.SelectedIndex = n
                .tabMaps.TabPages.Remove(.tabMaps.SelectedTab)
            Next n
            .picMap.Visible = False
            .DGMaps.Visible = False
            .tabMaps.TabPages(0).Text = ""
            NewNodTag = ">Closing all maps"
            .lstMessages.Items.Add(NewNodTag)
            .lstMessages.TopIndex = .lstMessages.Items.Count() - 1
        End With
    End Sub

    ''' <summary>
    ''' With a single page the page is blanked and the display hidden rather than removed. Otherwise
    ''' the first page whose tag equals NodeTag is removed; if none matches, nothing changes.
    ''' </summary>
    Public Sub CloseSelectedMap()
        Dim i As Integer

        With frmMDIForm
            If .tabMaps.TabCount = 1 Then
                .picMap.Visible = False
                .DGMaps.Visible = False
                .tabMaps.TabPages(0).Text = ""
            Else
                ' Pages are removed only while others remain, so one page always survives.
                For i = 0 To .tabMaps.TabCount - 1
                    If .tabMaps.TabPages(i).Tag = NodeTag Then
                        .tabMaps.SelectedIndex = i
                        .tabMaps.TabPages.Remove(.tabMaps.SelectedTab)
                        Exit For
                    End If
                Next
            End If
        End With
    End Sub

    ''' <summary>
    ''' Reopens a tab for every map and constant flagged Active that passes the access check, and
    ''' does nothing when no file is loaded. If none qualifies, map 0 of group 0 is shown in the
    ''' last page instead, and finally page 0 is selected. It never consults the already-loaded
    ''' tests, so each call adds tabs even for blocks that are already open.
    ''' </summary>
    Public Sub OpenLastState()
        Dim i As Integer
        Dim c As Integer
        Dim NewNodeTag As String
        Dim State As Boolean

        On Error GoTo ErrorHandler

        If mFile(FileID).FileLoaded Then
            With frmMDIForm
                For i = 0 To NumberFunctionGroups - 1
                    For c = 0 To FunctionGroup(i).NumberMaps - 1
                        If FunctionGroup(i).MapBlock(c).Active = True AndAlso (FunctionGroup(i).MapBlock(c).Security = False Or mFile(FileID).VerifiedPassword = True Or SecurityLevel > 0) Then
                            ' The file part is always "00" here; the tag parsers read only the
                            ' group and block digits, so it does not affect which block opens.
                            NewNodeTag = "00:" & Format(i, "00") & ":" & Format(c, "00")
                            If .tabMaps.TabPages.Item(.tabMaps.TabCount - 1).Text <> "" Then
                                .tabMaps.TabPages.Add(.tabMaps.TabCount)
                            End If
                            .tabMaps.TabPages.Item(.tabMaps.TabCount - 1).Text = RTrim(FunctionGroup(i).MapBlock(c).Name) & Space(5)
                            .tabMaps.TabPages.Item(.tabMaps.TabCount - 1).Tag = NewNodeTag
                            .tabMaps.TabPages.Item(.tabMaps.TabCount - 1).ImageIndex = GetImageIndex(i)
                            If .tabMaps.SelectedIndex = .tabMaps.TabCount - 1 Then
                                OpenSelectedTab()
                            Else
                                .tabMaps.SelectedIndex = .tabMaps.TabCount - 1
                            End If
                            State = True
                        End If
                    Next c
                    For c = 0 To FunctionGroup(i).NumberCons - 1
                        If FunctionGroup(i).ConBlock(c).Active = True AndAlso (FunctionGroup(i).ConBlock(c).Security = False Or mFile(FileID).VerifiedPassword = True Or SecurityLevel > 0) Then
                            NewNodeTag = "00:" & Format(i, "00") & ":" & Format(c, "00") & "C"
                            If .tabMaps.TabPages.Item(.tabMaps.TabCount - 1).Text <> "" Then
                                .tabMaps.TabPages.Add(.tabMaps.TabCount)
                            End If
                            .tabMaps.TabPages.Item(.tabMaps.TabCount - 1).Text = RTrim(FunctionGroup(i).ConBlock(c).Name) & Space(5)
                            .tabMaps.TabPages.Item(.tabMaps.TabCount - 1).Tag = NewNodeTag
                            .tabMaps.TabPages.Item(.tabMaps.TabCount - 1).ImageIndex = GetImageIndex(i)
                            If .tabMaps.SelectedIndex = .tabMaps.TabCount - 1 Then
                                OpenSelectedTab()
                            Else
                                .tabMaps.SelectedIndex = .tabMaps.TabCount - 1
                            End If
                            State = True
                        End If
                    Next c
                Next i
                ' State stays False only when no block was opened. The fallback then writes into
                ' the last page without checking its text, with tag "00:00:00".
                If State = False Then
                    i = 0
                    c = 0
                    NewNodeTag = Format(i, "00") & ":" & Format(c, "00") & ":00"
                    .tabMaps.TabPages.Item(.tabMaps.TabCount - 1).Text = RTrim(FunctionGroup(i).MapBlock(c).Name) & Space(5)
                    .tabMaps.TabPages.Item(.tabMaps.TabCount - 1).Tag = NewNodeTag
                    .tabMaps.TabPages.Item(.tabMaps.TabCount - 1).ImageIndex = GetImageIndex(i)
                    If .tabMaps.SelectedIndex = .tabMaps.TabCount - 1 Then
                        OpenSelectedTab()
                    Else
                        .tabMaps.SelectedIndex = .tabMaps.TabCount - 1
                    End If
                End If
                .tabMaps.SelectedIndex = 0
            End With
        End If

        Exit Sub

ErrorHandler:
    End Sub


    ''' <summary>
    ''' Turns the ECU type code into a display name. The IsNumeric check catches non-numeric values
    ''' such as the "Null" set by InitProperties before the numeric comparisons run. Codes 0 to 20
    ''' have names; every other value gives "Unknown".
    ''' </summary>
    Public Function GetECUType() As String
        If Not IsNumeric(ECUData.ECUType) Then Return "Unknown"
        Select Case ECUData.ECUType
            Case Is = 0
                Return "Race 1.0"
            Case Is = 1
                Return "Race 1.2"
            Case Is = 2
                Return "Race 1.8"
            Case Is = 3
                Return "Race 1.9"
            Case Is = 4
                Return "Race 2.1"
            Case Is = 5
                Return "Race 4.0"
            Case Is = 6
                Return "X1 ECU"
            Case Is = 7
                Return "X2 ECU"
            Case Is = 8
                Return "X3 ECU"
            Case Is = 9
                Return "X5 ECU"
            Case Is = 10
                Return "R1z ECU"
            Case Is = 11
                Return "R1e ECU"
            Case Is = 12
                Return "R1i Ignition"
            Case Is = 13
                Return "R1l ECU"
            Case Is = 14
                Return "R4 ECU"
            Case Is = 15
                Return "R8 ECU"
            Case Is = 16
                Return "R16 ECU"
            Case Is = 17
                Return "R1 ECU"
            Case Is = 18
                Return "R2 ECU"
            Case Is = 19
                Return "R1 Dash"
            Case Is = 20
                Return "R1i Outlaw"
            Case Else
                Return "Unknown"
        End Select
    End Function

    ''' <summary>
    ''' Resets the listed ECU fields before new data is read. Number becomes -1 and ECUType "Null",
    ''' which GetECUType reports as "Unknown". Port, Settings, Status, Errors, Map and Version are
    ''' left as they are.
    ''' </summary>
    Public Sub InitProperties()

        ECUData.Number = -1
        ECUData.Logger = 0
        ECUData.Clock = 0
        ECUData.Engine = 0
        ECUData.CheckSum = 0
        ECUData.Memory = 0
        ECUData.Firmware = 0
        ECUData.STBC = 0
        ECUData.ECUType = "Null"
        ECUData.MaximumRPM = 0
        ECUData.Battery = 0
        ECUData.Cyclic = 0

    End Sub

    ''' <summary>
    ''' Gives the tab icon for a function group number. Groups 0 to 13 get fg + 2 (2 to 15), 14 to
    ''' 16 get 26 to 28, 17 gets 32, and 18 and 19 get 30 and 31. Any other group falls back to 16,
    ''' the default group icon also used in the tree.
    ''' </summary>
    Public Function GetImageIndex(ByVal fg As Integer) As Short

        Select Case fg
            Case 0 : Return 2
            Case 1 : Return 3
            Case 2 : Return 4
            Case 3 : Return 5
            Case 4 : Return 6
            Case 5 : Return 7
            Case 6 : Return 8
            Case 7 : Return 9
            Case 8 : Return 10
            Case 9 : Return 11
            Case 10 : Return 12
            Case 11 : Return 13
            Case 12 : Return 14
            Case 13 : Return 15
            Case 14 : Return 26
            Case 15 : Return 27
            Case 16 : Return 28
            Case 17 : Return 32
            Case 18 : Return 30
            Case 19 : Return 31
            Case Else : Return 16
        End Select

    End Function

End Module
