''' <summary>
''' Reads, resets and configures a self-learn table kept in ECU memory from &amp;HF500, and relates
''' it to one map block picked by fg and mb. LoadSelfLearn sets fg and mb from the ECU type, and
''' UpdateSelfLearn and ShowCursor then use them. UpdateSelfLearn reads three 64-byte pages into a
''' local buffer and walks it in map-cell order. ShowCursor finds the grid cell nearest the live
''' axis channel values. InitSelfLearn and ChangeSettings write blocks back to the ECU.
''' </summary>
Module SelfLearn

    ''' <summary>
    ''' fg is the function group index, 0 for ECU types 10, 11 and 13 and 3 otherwise; mb is the map
    ''' block index, always 0 here.
    ''' </summary>
    Dim fg As Integer
    Dim mb As Integer

    Public Sub LoadSelfLearn()

        On Error GoTo LoadError

        Select Case ECUData.ECUType

            Case 10, 11, 13
                fg = 0
                mb = 0

            ' Type 12 returns early, so fg and mb keep whatever values they already had.
            Case 12

                Exit Sub

            Case Else
                fg = 3
                mb = 0

        End Select
        With frmMDIForm
        End With
        Exit Sub

LoadError:

    End Sub

    Public Sub UpdateSelfLearn()

        Dim pg(256) As Byte
        Dim addr As Integer
        Dim x As Integer
        Dim y As Integer
        Dim dat As Integer

        On Error GoTo LoadError

        If Connected = False Then
            Exit Sub
        End If

        addr = &HF500
        dat = 0

        ' read self learn parameter pages
        For Page = 0 To 2

            ' load data buffer
            DataBytes(0) = addr Mod 256
            ' The address goes low byte first, then high byte: &HF500 gives 0 and 245.
            DataBytes(1) = Int(addr / 256)
            DataBytes(2) = 63
            DataBytes(3) = 0
            DataBytes(4) = 0
            DataBytes(5) = &HF
            ' A failed read leaves addr and dat unchanged, so the next pass reads the same address
            ' again.
            If PageReadData() Then
                For b = 0 To 63
                    ' Mid$ returns the rest of the string from position b+1, and Asc takes its
                    ' first character, which is byte b of the page.
                    pg(dat) = Asc(Mid$(PageData, b + 1))
                    dat = dat + 1
                Next b
                addr = addr + 64
            End If
            Threading.Thread.Sleep(100)

        Next Page

        ' move self learn data to map
        dat = 0
        ' Rows are walked in order, so buffer index = y * XDim + x.
        For y = 0 To FunctionGroup(fg).MapBlock(mb).YDim - 1
            For x = 0 To FunctionGroup(fg).MapBlock(mb).XDim - 1
                ' if not active, then set cursor at last update
                If pg(dat) = 128 Then
                End If
                dat = dat + 1
            Next
        Next

        If SelfActiveCursor Then ShowCursor()

        Exit Sub

LoadError:

    End Sub

    Public Sub ShowCursor()

        Dim v As Single
        Dim p As Single
        Dim xCell As Short
        Dim yCell As Short
        Dim x As Integer
        Dim y As Integer

        On Error GoTo LoadError

        ' determine which cell is active
        With Display.Channel(ChannelIndex(fg, mb, 1))
            v = .CalData
        End With
        ' The search defaults to the last column, and the first axis point whose midpoint to the
        ' next point is at or above v wins. For example, with axis 1000, 2000, 3000 and v = 1400,
        ' the midpoint is 1500, so the result is column 1.
        xCell = FunctionGroup(fg).MapBlock(mb).XDim
        For x = 1 To FunctionGroup(fg).MapBlock(mb).XDim - 1
            p = (CalibrateXAxis(fg, mb, x + 1) - CalibrateXAxis(fg, mb, x)) / 2
            If v <= (CalibrateXAxis(fg, mb, x) + p) Then
                xCell = x
                Exit For
            End If
        Next x
        With Display.Channel(ChannelIndex(fg, mb, 2))
            v = .CalData
        End With
        ' The same midpoint search runs on the Y axis using channel 2.
        yCell = FunctionGroup(fg).MapBlock(mb).YDim
        For y = 1 To FunctionGroup(fg).MapBlock(mb).YDim - 1
            p = (CalibrateYAxis(fg, mb, y + 1) - CalibrateYAxis(fg, mb, y)) / 2
            If v <= (CalibrateYAxis(fg, mb, y) + p) Then
                yCell = y
                Exit For
            End If
        Next y

        Exit Sub

LoadError:

    End Sub

    Public Sub InitSelfLearn()

        If MsgBox("WARNING: All self-learn data will be reset. OK to continue?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Reset Self Learn") = MsgBoxResult.No Then
            Exit Sub
        End If

        ' load writebuffer for self learn table
        For x = 0 To 15
            ' &H80 (128) is the value UpdateSelfLearn checks as an inactive cell.
            DataBytes(x) = &H80
        Next

        ' write table to ECU
        Dim addr As Integer = &HF500
        ' Twelve 16-byte writes cover &HF500 to &HF5BF, which is 192 bytes, matching the three
        ' pages read back.
        For t = 0 To 11
            K0R_BlockWriteData(16, addr, 15)
            addr = addr + 16
        Next t

    End Sub

    Public Sub ChangeSettings()

        ' display self learn settings dialog
        If frmSettings.ShowDialog() = Windows.Forms.DialogResult.OK Then

            ' write new settings to ECU
            Dim addr As Integer = &HF5C0
            ' The settings start at &HF5C0, right after the table.
            K0R_BlockWriteData(48, addr, 15)

        End If
    End Sub

    Public Sub ApplySelfLearn()

        ' Uses function group 0 and map block 0 directly, not fg and mb.
        For y = 0 To FunctionGroup(0).MapBlock(0).YDim - 1
            For x = 0 To FunctionGroup(0).MapBlock(0).XDim - 1

                ' all cells are 32 bytes apart
            Next x
        Next y

    End Sub

End Module
