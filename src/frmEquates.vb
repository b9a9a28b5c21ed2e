' Lists every visible constant of the shared FunctionGroup data in a two-column grid so the user
' can edit its channel equate, then saves the edits to EQUATES.TXT in MapDirectory. Load builds
' the grid from memory through UpdateProperties. Each block gets a bold header row, and each
' dimension gets a row holding its name and equate. On OK, SaveChannelEquates writes the non-blank
' rows as "name = equate" lines, and LoadChannelEquates reads that file back into the Equate
' fields. SaveFailed carries the result of the save to cmdOK_Click, and Reset blanks both the grid
' and the equates in memory.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Printing

Friend Class frmEquates
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to False at the start of each save and to True by its error handler; cmdOK_Click reads
    ''' it straight after the call to decide whether to reload and close.
    ''' </summary>
    Private SaveFailed As Boolean
	
    Private Sub frmEquates_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Me.Text = "Channel Equates"
        lblInfo.Text = mFile(FileID).DataFileName

        UpdateProperties()

    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        ' Saving and then loading is what copies grid edits into the Equate fields, because the
        ' load reads back the file just written. The load only sets equates named in the file, so
        ' the visible equates are cleared first and a blanked cell clears its equate.
        SaveChannelEquates()
        If SaveFailed Then
            MsgBox("The channel equates could not be saved.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ClearVisibleEquates()
        LoadChannelEquates()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Skips hidden blocks, as the grid and the load do, so equates of hidden constants are kept
    ''' when OK is pressed.
    ''' </summary>
    Private Sub ClearVisibleEquates()
        Dim a, b, k As Integer
        For a = 0 To NumberFunctionGroups - 1
            For b = 0 To FunctionGroup(a).NumberCons - 1
                If Not FunctionGroup(a).ConBlock(b).Hidden Then
                    For k = 0 To FunctionGroup(a).ConBlock(b).Dimensions - 1
                        FunctionGroup(a).ConBlock(b).Constant(k).Equate = ""
                    Next k
                End If
            Next b
        Next a
    End Sub

    ''' <summary>
    ''' Of the listed keys only Escape has an action; it runs Cancel, which closes the form without
    ''' writing the file.
    ''' </summary>
    Private Sub frmSetup_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        Select Case KeyCode
            Case System.Windows.Forms.Keys.Left
            Case System.Windows.Forms.Keys.Right
            Case System.Windows.Forms.Keys.Up
            Case System.Windows.Forms.Keys.Down
            Case System.Windows.Forms.Keys.Tab
            Case System.Windows.Forms.Keys.Enter
            Case System.Windows.Forms.Keys.Escape
                cmdCancel.PerformClick()
        End Select
    End Sub

    Sub UpdateProperties()

        ' Any failing statement is skipped and the loop goes on, so one bad entry leaves a blank
        ' cell instead of stopping the grid build.
        On Error Resume Next

        Dim j As Short
        Dim a As Integer
        Dim b As Integer
        Dim c As Integer
        Dim k As Integer
        Dim Temp As String

        Dim Font1 As New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold)

        DGFolder.ColumnHeadersVisible = False
        DGFolder.RowHeadersVisible = False
        DGFolder.Visible = True


        ' build # of rows    
        j = 0
        ' First pass only counts rows: one header per visible block plus one per dimension. For
        ' example, visible blocks with 3 and 1 dimensions give 4 + 2 = 6 rows; hidden blocks add
        ' none.
        For a = 0 To NumberFunctionGroups - 1
            ' for each constant
            For b = 0 To FunctionGroup(a).NumberCons - 1
                'num rows +1 for each row and this contians cons name
                If Not FunctionGroup(a).ConBlock(b).Hidden Then
                    For k = 0 To FunctionGroup(a).ConBlock(b).Dimensions - 1
                        j = j + 1
                    Next k
                    j = j + 1
                End If
            Next b

        Next a

        DGFolder.ColumnCount = 2
        DGFolder.RowCount = j
        ' The second pass must visit blocks in the same order and skip the same hidden ones as the
        ' count, so that j ends exactly at RowCount.
        j = 0
        ' build #  of rows    

        For a = 0 To NumberFunctionGroups - 1
            Temp = RTrim$(FunctionGroup(a).Name)
            For c = 0 To FunctionGroup(a).NumberMaps - 1
                Temp = RTrim$(FunctionGroup(a).MapBlock(c).Name)
            Next c
            ' for each constant

            For b = 0 To FunctionGroup(a).NumberCons - 1
                'num rows +1 for each row and this contians cons name
                Temp = RTrim$(FunctionGroup(a).ConBlock(b).Name)

                If Not FunctionGroup(a).ConBlock(b).Hidden Then
                    ' Header row: the block name after " +" and three spaces, on a gray
                    ' background. Its column 1 stays empty, so the save skips it.
                    DGFolder.Item(0, j).Value = " +" & Space(3) & Temp
                    DGFolder.Rows(j).Cells(0).Style.BackColor = System.Drawing.SystemColors.ButtonFace
                    DGFolder.Rows(j).Cells(1).Style.BackColor = System.Drawing.SystemColors.ButtonFace
                    DGFolder.Rows(j).Cells(0).Style.Font = Font1
                    j = j + 1
                    For k = 0 To FunctionGroup(a).ConBlock(b).Dimensions - 1
                        Temp = RTrim$(FunctionGroup(a).ConBlock(b).Constant(k).Name)
                        ' One row per dimension, with the constant name in column 0 and its
                        ' current equate in column 1.
                        DGFolder.Item(0, j).Value = Temp

                        Temp = RTrim$(FunctionGroup(a).ConBlock(b).Constant(k).Equate)

                        DGFolder.Item(1, j).Value = Temp


                        j = j + 1
                    Next k
                End If
            Next b

        Next a

    End Sub

    Public Sub mnuCopy_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
    End Sub

    Public Sub mnuPaste_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
    End Sub

    Private Sub txtEdit_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs)
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        Select Case KeyCode
            Case System.Windows.Forms.Keys.Left
            Case System.Windows.Forms.Keys.Right
            Case System.Windows.Forms.Keys.Up
            Case System.Windows.Forms.Keys.Down
            Case System.Windows.Forms.Keys.Tab
            Case System.Windows.Forms.Keys.Enter
            Case System.Windows.Forms.Keys.Escape
        End Select
    End Sub

    Private Sub DGFolder_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGFolder.CellEndEdit
        Dim row, col As Short
        row = e.RowIndex : col = e.ColumnIndex
        ' Red text marks edited cells for the user only; nothing else reads this color.
        DGFolder.Rows(row).Cells(col).Style.ForeColor = System.Drawing.Color.Red
    End Sub

    Sub SaveChannelEquates()

        ' A failure in the delete, open or any write jumps to SaveError, which sets SaveFailed and
        ' returns.
        On Error GoTo SaveError
        SaveFailed = False

        Dim k As Short
        Dim FileNum As Short


        Dim fileName As String
        Dim Temp As String

        FileNum = FreeFile()

        ' LoadChannelEquates reads this same path, which is how OK moves the edits into memory.
        fileName = MapDirectory & "\" & "EQUATES.TXT"

        'delete the file first
        If FileExists(fileName) Then
            Kill(fileName)
        End If

        FileOpen(FileNum, fileName, OpenMode.Output)

        ' LoadChannelEquates skips any line containing this header text.
        Temp = "[EFI Channel Equates]"
        PrintLine(FileNum, Temp)


        For k = 0 To DGFolder.RowCount - 1
            ' Only rows with a non-blank equate are written; a cell that was never filled counts
            ' as blank. For example, name "RPM Limit" with equate "7000" becomes the line "RPM
            ' Limit = 7000".
            If RTrim$(CStr(DGFolder.Item(1, k).Value)) <> "" Then
                ' save them
                Temp = RTrim$(CStr(DGFolder.Item(0, k).Value))
                Temp = Temp & " = " & RTrim$(CStr(DGFolder.Item(1, k).Value))

                PrintLine(FileNum, Temp)

            End If

        Next

        FileClose(FileNum)

        Exit Sub

SaveError:
        SaveFailed = True

    End Sub


    Sub LoadChannelEquates()

        Dim k As Short
        Dim FileNum As Short


        Dim fileName As String
        Dim Temp As String
        Dim Temp2 As String

        Temp2 = ""

        ' A read error ends the load silently, and any equates already assigned stay set.
        On Error GoTo LoadExit

        ' load them
        FileNum = FreeFile()
        fileName = MapDirectory & "\" & "EQUATES.TXT"

        If Not FileExists(fileName) Then
            Exit Sub
        End If

        FileOpen(FileNum, fileName, OpenMode.Input)


        While Not EOF(FileNum)

            ' LineInput reads the whole line, commas included.
            Temp2 = LineInput(FileNum)
            If InStr(Temp2, "EFI Channel Equates") > 0 Then
                Continue While
            End If

            ' Splits at the first "=", so an equate may itself contain "=". A line with no "=" or
            ' one starting with it (MyPos 0 or 1) is ignored.
            MyPos = InStr(Temp2, "=")
            If MyPos > 1 Then

                ' Temp keeps the space written before " = ", and the Trim$ in the comparison
                ' removes it. For "RPM Limit = 7000", MyPos is 11, Temp is "RPM Limit " and Temp3
                ' is LTrim$(" 7000") = "7000".
                Temp = VB.Left(Temp2, MyPos - 1)
                Dim Temp3 As String
                Temp3 = LTrim$(VB.Right(Temp2, Len(Temp2) - MyPos))
                Dim i, j As Integer
                Dim x As Integer
                For i = 0 To NumberFunctionGroups - 1

                    For j = 0 To FunctionGroup(i).NumberCons - 1
                        ' only process if the constant is visible/relevant to that channel type
                        If Not FunctionGroup(i).ConBlock(j).Hidden Then

                            ' Every visible constant whose trimmed name matches, in any block,
                            ' gets the equate. The comparison is binary, so it is case-sensitive.
                            For k = 0 To FunctionGroup(i).ConBlock(j).Dimensions - 1
                                ' Only the visible constant whose name equals Temp gets this equate.
                                x = StrComp(Trim$(FunctionGroup(i).ConBlock(j).Constant(k).Name), Trim$(Temp), CompareMethod.Binary)

                                If x = 0 Then
                                    FunctionGroup(i).ConBlock(j).Constant(k).Equate = Temp3
                                End If

                            Next k


                        End If

                    Next j


                Next i

            End If

        End While

        FileClose(FileNum)

LoadExit:

    End Sub

    ''' <summary>
    ''' Clears every grid cell in column 1 and every equate in memory, hidden blocks included,
    ''' unlike ClearVisibleEquates. The file is only rewritten when OK is pressed, but Cancel after
    ''' Reset still leaves the in-memory equates cleared.
    ''' </summary>
    Private Sub cmdReset_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdReset.Click
        Dim k, a, c, j As Integer
        For k = 0 To DGFolder.RowCount - 1

            DGFolder.Item(1, k).Value = ""

            Next k

        For a = 0 To NumberFunctionGroups - 1

            ' for each constant
            For c = 0 To FunctionGroup(a).NumberCons - 1
                For j = 0 To FunctionGroup(a).ConBlock(c).Dimensions - 1
                    FunctionGroup(a).ConBlock(c).Constant(j).Equate = ""
                Next
            Next c
        Next a
    End Sub
End Class
