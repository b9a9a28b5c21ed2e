' Compares calibration data across loaded files, listing every map cell, 1-D map entry and
' constant where a file differs from file 0. DisplayData walks the shared modEditor group, map and
' constant indexes, fills the CV buffer per location, and hands it to LoadSubItems, which adds a
' list row only when a difference was flagged. The form's Load event builds one column per file
' before calling DisplayData. Printing pages through the list with PrintRow carried between
' PrintPage calls.
Option Explicit On

Imports System.Drawing.Printing
Friend Class frmCompare
	Inherits System.Windows.Forms.Form
	
	Dim i as Short
	Dim SavedID as Short
	Dim SavedFG As Short
	Dim SavedMB As Short
	Dim SavedCB As Short
	
	''' <summary>
	''' Row buffer: 0 and 1 hold the X and Y axis values, 2 holds file 0's value, and 3 to 7 hold
	''' files 1 to 5, matching list columns 3 to 10.
	''' </summary>
	Dim CV(8) As String
	Dim v As String
	Dim x As Short
	Dim y As Short
	Dim txt As String
	''' <summary>
	''' Set when any loaded file differs at the current location; LoadSubItems skips the row
	''' otherwise.
	''' </summary>
	Dim CompareFlag As Boolean
	Dim GroupName As String
	Dim MapName As String
    Dim ConName As String
    Dim mItem As ListViewItem
    Dim Index As Short
    ''' <summary>
    ''' Number of rows added, shown in the title as the count of differing locations.
    ''' </summary>
    Dim Count As Short
    ''' <summary>
    ''' Running row label, bumped once per location visited whether or not the row is shown.
    ''' </summary>
    Dim Where As Long
    Dim PrintRow As Short

    ''' <summary>
    ''' The loops use the shared modEditor indexes as their own counters, so the editor's current
    ''' file, group, map and constant selection is saved first and restored on both exit paths.
    ''' </summary>
    Sub DisplayData()
        On Error GoTo ErrorHandler

        lvwMap.Items.Clear()
        Where = 8000
        SavedID = modEditor.FileID
        SavedFG = modEditor.FGIndex
        SavedMB = modEditor.MBIndex
        SavedCB = modEditor.MCIndex
        For modEditor.FGIndex = 0 To (modEditor.NumberFunctionGroups - 1)
            ' Reset once per function group, so a slot for a file that isn't loaded keeps " - "
            ' for the whole group.
            For i = 0 To 8
                CV(i) = " - "
            Next i
            GroupName = RTrim(modEditor.FunctionGroup(modEditor.FGIndex).Name)

            For modEditor.MBIndex = 0 To (modEditor.FunctionGroup(modEditor.FGIndex).NumberMaps - 1)
                MapName = RTrim(modEditor.FunctionGroup(modEditor.FGIndex).MapBlock(modEditor.MBIndex).Name)

                If (modEditor.FunctionGroup(modEditor.FGIndex).MapBlock(modEditor.MBIndex).Dimensions = 2) Then
                    For x = 1 To modEditor.FunctionGroup(modEditor.FGIndex).MapBlock(modEditor.MBIndex).XDim
                        For y = 1 To modEditor.FunctionGroup(modEditor.FGIndex).MapBlock(modEditor.MBIndex).YDim
                            ' FileID is 0 while the baseline axes and value are read, so every
                            ' comparison is against file 0.
                            modEditor.FileID = 0
                            CV(0) = modGlobals.FormatDecimal(modEditor.CalibrateXAxis(modEditor.FGIndex, modEditor.MBIndex, x))
                            CV(1) = modGlobals.FormatDecimal(modEditor.CalibrateYAxis(modEditor.FGIndex, modEditor.MBIndex, y))
                            CV(2) = modGlobals.FormatDecimal(modEditor.CalibrateData(modEditor.FGIndex, modEditor.MBIndex, x, y))
                            CompareFlag = False
                            ' The loop counter is modEditor.FileID itself, so each CalibrateData
                            ' call runs with that file index current. A file that matches gets "
                            ' --- " and a differing one shows its value, e.g. baseline 12.5 with
                            ' file 2 at 13.0 puts 13.0 in CV(4).
                            For modEditor.FileID = 1 To 5
                                If (modEditor.mFile(modEditor.FileID).FileLoaded = True) Then
                                    v = modGlobals.FormatDecimal(modEditor.CalibrateData(modEditor.FGIndex, modEditor.MBIndex, x, y))
                                    If (CV(2) <> v) Then
                                        CV(modEditor.FileID + 2) = v
                                        CompareFlag = True
                                    Else
                                        CV(modEditor.FileID + 2) = " --- "
                                    End If
                                End If
                            Next modEditor.FileID
                            LoadSubItems()
                            Where = Where + 1
                        Next y
                    Next x
                Else
                    ' Maps with other than two dimensions are read along X only, with Y fixed at 1
                    ' and the Y column shown as " - ".
                    For x = 1 To modEditor.FunctionGroup(modEditor.FGIndex).MapBlock(modEditor.MBIndex).XDim
						modEditor.FileID = 0
						CV(0) = modGlobals.FormatDecimal(modEditor.CalibrateXAxis(modEditor.FGIndex, modEditor.MBIndex, x))
						CV(1) = " - "
						CV(2) = modGlobals.FormatDecimal(modEditor.CalibrateData(modEditor.FGIndex, modEditor.MBIndex, x, 1))
						CompareFlag = False
						For modEditor.FileID = 1 To 5
							If (modEditor.mFile(modEditor.FileID).FileLoaded = True) Then
								v = modGlobals.FormatDecimal(modEditor.CalibrateData(modEditor.FGIndex, modEditor.MBIndex, x, 1))
								If (CV(2) <> v) Then
									CV(modEditor.FileID + 2) = v
									CompareFlag = True
								Else
									CV(modEditor.FileID + 2) = " --- "
								End If
							End If
						Next modEditor.FileID
						LoadSubItems()
						Where = Where + 1
					Next x
                End If
            Next modEditor.MBIndex
            ' Constants have no axes, so CV(0) and CV(1) are dashes and MapName carries the
            ' constant's own name.
            For modEditor.MCIndex = 0 To (modEditor.FunctionGroup(modEditor.FGIndex).NumberCons - 1)
                ConName = RTrim (modEditor.FunctionGroup(modEditor.FGIndex).ConBlock(modEditor.MCIndex).Name)
                For i = 0 To (modEditor.FunctionGroup(modEditor.FGIndex).ConBlock(modEditor.MCIndex).Dimensions - 1)
                    MapName = modEditor.FunctionGroup(modEditor.FGIndex).ConBlock(modEditor.MCIndex).Constant(i).Name
                    modEditor.FileID = 0
                    CV(0) = " - "
                    CV(1) = " - "
                    CV(2) = modGlobals.FormatDecimal(modEditor.CalibrateConstant(modEditor.FGIndex, modEditor.MCIndex, i))
                    CompareFlag = False
                    For modEditor.FileID = 1 To 5
                        If (modEditor.mFile(modEditor.FileID).FileLoaded = True) Then
                            v = modGlobals.FormatDecimal(modEditor.CalibrateConstant(modEditor.FGIndex, modEditor.MCIndex, i))
                            If (CV(2) <> v) Then
                                CV(modEditor.FileID + 2) = v
                                CompareFlag = True
                            Else
                                CV(modEditor.FileID + 2) = " --- "
                            End If
                        End If
                    Next modEditor.FileID
                    LoadSubItems()
                    Where = Where + 1
                Next i
            Next
        Next modEditor.FGIndex
		' Reached only when every loop completes; the error path sets the same title and restores
		' the same indexes after showing the message.
		Me.Text = "Compare Result - " & Count & " Locations Different"
        modEditor.FileID = SavedID
		modEditor.FGIndex = SavedFG
		modEditor.MBIndex = SavedMB
		modEditor.MCIndex = SavedCB
		Exit Sub
ErrorHandler: 
		MsgBox(Err.Description)
		Me.Text = "Compare Result - " & Count & " Locations Different"
		modEditor.FileID = SavedID
		modEditor.FGIndex = SavedFG
		modEditor.MBIndex = SavedMB
		modEditor.MCIndex = SavedCB
	End Sub
	
	Sub LoadSubItems()
		lvwMap.ShowItemToolTips = True
		
		' Columns follow CV order after the label, group and map name, so subitem 5 lines up with
		' the file 0 column inserted at Load.
		If (CompareFlag = True) Then
			mItem = lvwMap.Items.Add(CStr(Where))
			mItem.SubItems.Add(CStr(GroupName))
			mItem.SubItems.Add(CStr(MapName))
            mItem.SubItems.Add(CStr(CV(0)))
			mItem.SubItems.Add(CStr(CV(1)))
			mItem.SubItems.Add(CStr(CV(2)))
			mItem.SubItems.Add(CStr(CV(3)))
			mItem.SubItems.Add(CStr(CV(4)))
			mItem.SubItems.Add(CStr(CV(5)))
			mItem.SubItems.Add(CStr(CV(6)))
			mItem.SubItems.Add(CStr(CV(7)))
            Dim dv As Single = 0
            ' The tooltip is file 0 minus file 1; when file 1 matched, " --- " is not numeric and
            ' dV stays 0. For 12.5 and 10.0 it shows dV with the formatted 2.5.
            If (IsNumeric(CV(3))) Then dv = CSng(CDbl(CV(2)) - CDbl(CV(3)))
			Dim ToolTip1 As String = "dV " & modGlobals.FormatDecimal(dv)
			mItem.ToolTipText = ToolTip1
            Count = Count + 1

        End If
	End Sub
	
	Private Sub frmCompare_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		' Only Escape acts, closing the form; the other keys are matched and ignored.
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Left
			Case System.Windows.Forms.Keys.Right
			Case System.Windows.Forms.Keys.Up
			Case System.Windows.Forms.Keys.Down
			Case System.Windows.Forms.Keys.Tab
			Case System.Windows.Forms.Keys.Return
			Case System.Windows.Forms.Keys.Escape
				Me.Close()
		End Select
	End Sub
	
	Private Sub frmCompare_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim Text As String
		Text = modGlobals.ExtractName(modEditor.mFile(0).DataFileName)
        ' Columns 5 to 10 are for files 0 to 5; a file that isn't loaded gets width 0, so its
        ' column stays in place but hidden and subitem positions don't shift.
        lvwMap.Columns.Insert(5, "", Text, If(modEditor.mFile(0).FileLoaded = True, 80, 0))
		Text = modGlobals.ExtractName(modEditor.mFile(1).DataFileName)
        lvwMap.Columns.Insert(6, "", Text, If(modEditor.mFile(1).FileLoaded = True, 80, 0))
		Text = modGlobals.ExtractName(modEditor.mFile(2).DataFileName)
        lvwMap.Columns.Insert(7, "", Text, If(modEditor.mFile(2).FileLoaded = True, 80, 0))
		Text = modGlobals.ExtractName(modEditor.mFile(3).DataFileName)
        lvwMap.Columns.Insert(8, "", Text, If(modEditor.mFile(3).FileLoaded = True, 80, 0))
		Text = modGlobals.ExtractName(modEditor.mFile(4).DataFileName)
        lvwMap.Columns.Insert(9, "", Text, If(modEditor.mFile(4).FileLoaded = True, 80, 0))
		Text = modGlobals.ExtractName(modEditor.mFile(5).DataFileName)
        lvwMap.Columns.Insert(10, "", Text, If(modEditor.mFile(5).FileLoaded = True, 80, 0))
		' Called after the columns exist so the added rows have matching headers.
		Call DisplayData()
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' PrintRow is where PrintPage starts, so it is reset to begin from the first row.
        PrintRow = 0
        PrintDocument1.Print()
    End Sub

    ''' <summary>
    ''' Called once per page. Prints only the label, group and name, padded to widths 20, 32 and 40
    ''' in a single string, 20 units apart from Y 10.
    ''' </summary>
    Private Sub PrintCompare_Printpage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim PrintFont As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        Dim TempString As String
        Dim LineY As Integer = 10
        Dim i As Short
        Dim j As Short
        For i = PrintRow To lvwMap.Items.Count - 1
            j = 20 - Len(lvwMap.Items(i).Text)
            TempString = lvwMap.Items(i).Text & Space(j)
            j = 32 - Len(lvwMap.Items(i).SubItems(1).Text)
            TempString = TempString & lvwMap.Items(i).SubItems(1).Text & Space(j)
            j = 40 - Len(lvwMap.Items(i).SubItems(2).Text)
            TempString = TempString & lvwMap.Items(i).SubItems(2).Text & Space(j)
            e.Graphics.DrawString(TempString, PrintFont, Brushes.Black, 10, LineY)
            LineY = LineY + 20
            ' Breaks when the next line would pass the bottom margin and rows remain, saving the
            ' next row in PrintRow so the following page resumes there.
            If (LineY + 20 > e.MarginBounds.Bottom) And (i < lvwMap.Items.Count - 1) Then
                PrintRow = i + 1
                e.HasMorePages = True
                Exit For
            End If
        Next
        PrintFont.Dispose()
        If e.HasMorePages Then
            Exit Sub
        End If
        ' After the final page PrintRow returns to 0 so a later print starts at the top.
        PrintRow = 0
    End Sub
    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
End Class
