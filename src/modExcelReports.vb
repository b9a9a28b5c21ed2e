' Builds calibration reports in Excel through COM interop. OpenExcelReports starts Excel and opens
' the template workbook, or creates a new one, and sets ExcelLoaded. DoExcelReports then runs the
' nitrous and shift report writers for the loaded editor slots. CloseExcelReports releases
' everything. Each writer points the shared ws at its own worksheet before calling WriteToExcel,
' because WriteToExcel writes into whatever ws currently holds. GetStdDeviation and the Current*
' lookups are standalone helpers over imported data and stored codes.
Option Strict Off
Option Explicit On
Imports Excel = Microsoft.Office.Interop.Excel

Module modExcelReports
	''' <summary>
	''' Shared COM references. WriteReportHeader and ClearReportCells do not set ws, so a caller
	''' must point ws at a sheet before using them. ra holds the last cell written.
	''' </summary>
	Dim xl As Excel.Application
	Dim wb As Excel.Workbook
	Dim ws As Excel.Worksheet
	Dim ra As Excel.Range
	
	''' <summary>
	''' Used as the upper bound of the Report arrays, so each array has 32 entries, indices 0 to 31.
	''' </summary>
	Public Const MAXREPORTCHANNELS As Short = 31
	Public Const MAXGRAPHICCHANNELS As Short = 15
	
	''' <summary>
	''' These codes match the values CurrentMethod turns into text, from 0 (Max) to 8 (Std Dev).
	''' </summary>
	Public Const IDREPORTMAXIMUM As Short = 0
	Public Const IDREPORTMINIMUM As Short = 1
	Public Const IDREPORTAVERAGE As Short = 2
	Public Const IDREPORTENTRY As Short = 3
	Public Const IDREPORTEXIT As Short = 4
	Public Const IDREPORTDELTA As Short = 5
	Public Const IDREPORTATSAME As Short = 6
	Public Const IDREPORTMIDDLE As Short = 7
	Public Const IDREPORTSTDDEV As Short = 8
	
	''' <summary>
	''' The VBFixedString and VBFixedArray attributes give fixed sizes for record file I/O with
	''' FileGet/FilePut. They do not allocate anything, so Report stays Nothing until Initialize is
	''' called.
	''' </summary>
	Public Structure ExcelReportRecord
		<VBFixedString(40)> Public Name As String
		Public Type As Short
		Public Filter_Renamed As Short
		<VBFixedArray(MAXREPORTCHANNELS)> Public Report() As eChannelRecord
		
		Public Sub Initialize()
			' Bound 31 gives indices 0 to 31.
			ReDim Report(MAXREPORTCHANNELS)
		End Sub
	End Structure
	
    ''' <summary>
    ''' Has the same fixed-size fields as ExcelReportRecord plus runtime state, but no Initialize.
    ''' Its Report array is Nothing until something ReDims it.
    ''' </summary>
    Public Structure ExcelDataRecord
        <VBFixedString(40)> Public Name As String
        Public Type As Short
        Public Filter_Renamed As Short
        <VBFixedArray(MAXREPORTCHANNELS)> Public Report() As eChannelRecord
        Public Number As Short
        Public Active As Boolean
        Public LastCell As Short
    End Structure

    Public Structure eChannelRecord
        <VBFixedString(16)> Public Channel As String
        Public Method As Short
        Public Where As Short
    End Structure

    ''' <summary>
    ''' Bound 3 gives slots 0 to 3. DoExcelReports reads the Loaded flag of slots 0 and 1 to choose
    ''' which reports to write.
    ''' </summary>
    Public eReports(3) As EditorReports

    Public Structure EditorReports
        Public Label As String
        Public Loaded As Boolean
    End Structure

    ''' <summary>
    ''' The three fixed strings add up to 32 + 8 + 88 = 128 characters per header.
    ''' </summary>
    Public Structure ReportHeaderRecord
        <VBFixedString(32)> Public ReportType As String
        <VBFixedString(8)> Public Version As String
        <VBFixedString(88)> Public Spare As String
    End Structure

    Public ReportHeader As ReportHeaderRecord

    Public NumberExcelReports As Short

    Public ExcelReportName As String
    Public ExcelPathName As String
    Public SelectedReport As Short
    Public ExcelVersion As String

    ''' <summary>
    ''' Each report sheet starts its title on this row.
    ''' </summary>
    Const STARTROW As Short = 3
    Const FIXEDCOLS As Short = 3
    Const FIXEDROWS As Short = 10
    ''' <summary>
    ''' True only after OpenExcelReports has a workbook open, and cleared by CloseExcelReports.
    ''' DoExcelReports does nothing while it is False.
    ''' </summary>
    Private ExcelLoaded As Boolean
    ''' <summary>
    ''' Set once the user ticks the alert's don't-ask box. Later open failures in the same run are
    ''' then silent.
    ''' </summary>
    Private ReportDoNotWarn As Boolean

    ''' <summary>
    ''' Sample standard deviation of the imported channel ch's samples st to et - 1 (n = et - st),
    ''' sqrt((sum of squares - sum^2 / n) / (n - 1)).
    ''' </summary>
    Public Function GetStdDeviation(st As Integer, et As Integer, ID As Short, lap As Short, ch As Short) As Single
        'calculates the standard deviation of channel between consecutive trigger values - start time (s) and end (et)
        Dim csum As Double
        Dim ssq As Double
        Dim tsamples As Integer
        Dim t As Integer

        On Error GoTo ErrorHandler

        ' The sample count is et - st because the loop below excludes et.
        tsamples = et - st
        csum = 0
        ssq = 0

        For t = st To et - 1
            csum = csum + ImportChannelData(ch).Data(t)
            ssq = ssq + ImportChannelData(ch).Data(t) ^ 2
        Next t

        ' Example with samples 2, 4, 6: n = 3, sum = 12, sum of squares = 56, (56 - 144/3) / 2 =
        ' 4, giving 2. With one sample the divisor is zero, and Double arithmetic gives NaN
        ' instead of raising.
        GetStdDeviation = Math.Sqrt((ssq - (csum ^ 2) / tsamples) / (tsamples - 1))
        Exit Function
ErrorHandler:
        ' Only runtime errors, such as an index outside the channel's Data, reach this point and
        ' give 0.
        GetStdDeviation = 0
    End Function

    Public Sub DoExcelReports()

        On Error GoTo ErrorHandler

        ' Nitrous runs before shift. Each writes to its own worksheet, 1 and 2, so their order
        ' does not matter for layout.
        If ExcelLoaded Then
            If eReports(0).Loaded Then DoNitrousReport()
            If eReports(1).Loaded Then DoShiftReport()
            If eReports(2).Loaded Then
            End If
        End If
        Exit Sub
ErrorHandler:

    End Sub
	''' <summary>
	''' Unknown codes, including negative ones, fall to " --- " so a display never fails.
	''' </summary>
	Public Function CurrentMethod(ByVal Method As Short) As String
		Select Case Method
			Case 0
				CurrentMethod = "Max"
			Case 1
				CurrentMethod = "Min"
			Case 2
				CurrentMethod = "Avg"
			Case 3
				CurrentMethod = "Entry"
			Case 4
				CurrentMethod = "Exit"
			Case 5
				CurrentMethod = "Delta"
			Case 6
				CurrentMethod = "At Same"
            Case 7
                CurrentMethod = "Middle"
            Case 8
                CurrentMethod = "Std Dev"
            Case Else
                CurrentMethod = " --- "
        End Select
    End Function

    ''' <summary>
    ''' Maps the stored report Type codes 0 to 4. Any other value shows " --- ".
    ''' </summary>
    Public Function CurrentType(t As Short) As String
        Select Case t
            Case 0
                CurrentType = "Lap"
            Case 1
                CurrentType = "Global"
            Case 2
                CurrentType = "Splits"
            Case 3
                CurrentType = "Event"
            Case 4
                CurrentType = "Track"
            Case Else
                CurrentType = " --- "
        End Select
    End Function

    ''' <summary>
    ''' Maps the eChannelRecord Where codes 0 to 2.
    ''' </summary>
    Public Function CurrentWhere(ByVal Where As Short) As String
        Select Case Where
            Case 0
                CurrentWhere = "Corners"
            Case 1
                CurrentWhere = "Straight"
            Case 2
                CurrentWhere = "Segments"
            Case Else
                CurrentWhere = " --- "
        End Select
    End Function

    Public Sub DoNitrousReport()

        Dim row As Short
        Dim col As Short
        Dim s As String
        Dim v As Single
        Dim g, c As Single
        Dim st As Integer

        On Error GoTo NitrousReportError

        ' Needs the workbook to have at least one sheet. Otherwise the handler ends the sub
        ' silently.
        ws = wb.Worksheets(1)
        ws.Name = "Nitrous"
        row = STARTROW
        ' row was just set to STARTROW, so the sheet's values are cleared on every run.
        ' ClearContents keeps cell formatting.
        If row = STARTROW Then
            ws.Cells.ClearContents()
        End If
        s = "Nitrous Report"
        col = 1
        ' Passing 1 or 0 for the Boolean fg makes the cell bold or plain.
        WriteToExcel(row, col, s, 1, "")
        row = row + 2
        ' The header fills rows 5 to 8. r is ByVal, so row stays 5 here, and the step of 5 below
        ' puts the column titles on row 10.
        WriteReportHeader(row)

        row = row + 5
        col = 1 : s = "Stages" : WriteToExcel(row, col, s, 1, "")
        col = 2 : s = "Fuel (lb/hr)" : WriteToExcel(row, col, s, 1, "")
        col = 3 : s = "Total (lb/hr)" : WriteToExcel(row, col, s, 1, "")
        col = 4 : s = "Nitrous (sec)" : WriteToExcel(row, col, s, 1, "")
        col = 5 : s = "Fuel (sec)" : WriteToExcel(row, col, s, 1, "")
        col = 6 : s = "Retard (deg)" : WriteToExcel(row, col, s, 1, "")
        col = 7 : s = "Total (deg)" : WriteToExcel(row, col, s, 1, "")
        col = 8 : s = "Shutoff (sec)" : WriteToExcel(row, col, s, 1, "")
        col = 9 : s = "Offset (deg)" : WriteToExcel(row, col, s, 1, "")
        col = 10 : s = "Slew (deg/mS)" : WriteToExcel(row, col, s, 1, "")

        row = row + 1
        ' st remembers row 11 so that after the eight stage labels (rows 11 to 18) the value loop
        ' starts back on the first stage row.
        st = row

        col = 1 : s = "Stage 1" : WriteToExcel(row, col, s, 0, "")
        row = row + 1 : s = "Stage 2" : WriteToExcel(row, col, s, 0, "")
        row = row + 1 : s = "Stage 3" : WriteToExcel(row, col, s, 0, "")
        row = row + 1 : s = "Stage 4" : WriteToExcel(row, col, s, 0, "")
        row = row + 1 : s = "Stage 5" : WriteToExcel(row, col, s, 0, "")
        row = row + 1 : s = "Stage 6" : WriteToExcel(row, col, s, 0, "")
        row = row + 1 : s = "Stage 7" : WriteToExcel(row, col, s, 0, "")
        row = row + 1 : s = "Stage 8" : WriteToExcel(row, col, s, 0, "")
        row = row + 1
        row = st

        g = 0
        c = 0

        ' Each pass fills one stage row from CalibrateConstant(12, stage, field), with stage 1 to
        ' 8 and fields 0 to 6 spread over columns 2, 4, 5, 6, 8, 9 and 10.
        For k As Short = 0 To 7
            col = 2
            v = CalibrateConstant(12, k + 1, 0)
            s = LTrim$(FormatDecimal(v))
            WriteToExcel(row, col, s, 0, "")
            col = 3
            ' Column 3 is a running total of column 2. For example, stage fuels of 10 and 15 give
            ' totals of 10 and 25.
            g = g + v
            s = LTrim$(FormatDecimal(g))
            WriteToExcel(row, col, s, 0, "")
            col = 4
            v = CalibrateConstant(12, k + 1, 1)
            s = LTrim$(FormatDecimal(v))
            WriteToExcel(row, col, s, 0, "")
            col = 5
            v = CalibrateConstant(12, k + 1, 2)
            s = LTrim$(FormatDecimal(v))
            WriteToExcel(row, col, s, 0, "")
            col = 6
            v = CalibrateConstant(12, k + 1, 3)
            s = LTrim$(FormatDecimal(v))
            WriteToExcel(row, col, s, 0, "")
            col = 7
            ' Column 7 is the running total of the column 6 value read just above, built the same
            ' way as g.
            c = c + v
            s = LTrim$(FormatDecimal(c))
            WriteToExcel(row, col, s, 0, "")
            col = 8
            v = CalibrateConstant(12, k + 1, 4)
            s = LTrim$(FormatDecimal(v))
            WriteToExcel(row, col, s, 0, "")
            col = 9
            v = CalibrateConstant(12, k + 1, 5)
            s = LTrim$(FormatDecimal(v))
            WriteToExcel(row, col, s, 0, "")
            col = 10
            v = CalibrateConstant(12, k + 1, 6)
            s = LTrim$(FormatDecimal(v))
            WriteToExcel(row, col, s, 0, "")

            col = 11
            row = row + 1

        Next

        Exit Sub
NitrousReportError:

    End Sub
	
	Public Sub DoShiftReport()
		Dim row As Short
		Dim col As Short
		Dim s As String
        Dim v As Single
        Dim st As Integer
		
		On Error GoTo ShiftReportError
		
		' Sheet 2 must exist. With the same header layout as the nitrous report, column titles
		' land on row 10 and gears on rows 11 to 14.
		ws = wb.Worksheets(2)
		ws.Name = "Shift"
		row = STARTROW
        If row = STARTROW Then
            ws.Cells.ClearContents()
        End If
        s = "Shift Report"
        col = 1
        WriteToExcel(row, col, s, 1, "")
        row = row + 2
        WriteReportHeader(row)

		row = row + 5

        col = 1 : s = "Gears" : WriteToExcel(row, col, s, 1, "")
        col = 2 : s = "Shift rpm" : WriteToExcel(row, col, s, 1, "")
        col = 3 : s = "Shift time" : WriteToExcel(row, col, s, 1, "")
        col = 4 : s = "Delay (sec)" : WriteToExcel(row, col, s, 1, "")
        col = 5 : s = "Retard (deg)" : WriteToExcel(row, col, s, 1, "")
        col = 6 : s = "Slew rate" : WriteToExcel(row, col, s, 1, "")
        col = 7 : s = "Lamp (rpm)" : WriteToExcel(row, col, s, 1, "")

        row = row + 1
        st = row

        col = 1 : s = "1st Gear" : WriteToExcel(row, col, s, 0, "")
		row = row + 1 : s = "2nd Gear" : WriteToExcel(row, col, s, 0, "")
		row = row + 1 : s = "3rd Gear" : WriteToExcel(row, col, s, 0, "")
        row = row + 1 : s = "4th Gear" : WriteToExcel(row, col, s, 0, "")
        row = row + 1
        row = st

        ' The column 2 and 3 fields come in pairs, 2k+4 and 2k+5. Columns 4 to 6 step by 4, so
        ' gear k=2 reads fields 8, 9 and 10 of group 2, and field 4k+3 is never read. Column 7
        ' reads group 1 at k+1.
        For k As Short = 0 To 3
            col = 2
            v = CalibrateConstant(15, 0, (k * 2) + 4)
            s = LTrim$(FormatDecimal(v))
            WriteToExcel(row, col, s, 0, "")
            col = 3
            v = CalibrateConstant(15, 0, (k * 2) + 5)
            s = LTrim$(FormatDecimal(v))
            WriteToExcel(row, col, s, 0, "")
            col = 4
            v = CalibrateConstant(15, 2, k * 4)
            s = LTrim$(FormatDecimal(v))
            WriteToExcel(row, col, s, 0, "")
            col = 5
            v = CalibrateConstant(15, 2, (k * 4) + 1)
            s = LTrim$(FormatDecimal(v))
            WriteToExcel(row, col, s, 0, "")
            col = 6
            v = CalibrateConstant(15, 2, (k * 4) + 2)
            s = LTrim$(FormatDecimal(v))
            WriteToExcel(row, col, s, 0, "")
            col = 7
            v = CalibrateConstant(15, 1, k + 1)
            s = LTrim$(FormatDecimal(v))
            WriteToExcel(row, col, s, 0, "")

            row = row + 1

        Next

        ' After the loop row is 15. The gap makes the converter title row 16, with stage rows 17
        ' and 18.
        row = row + 1
        st = row

        col = 1 : s = "Converter" : WriteToExcel(row, col, s, 1, "")
        row = row + 1 : s = "Stage 1" : WriteToExcel(row, col, s, 0, "")
        row = row + 1 : s = "Stage 2" : WriteToExcel(row, col, s, 0, "")
        row = row + 1
        row = st

        ' The lockup title shares row 16 with "Converter". Its two values go beside the stage
        ' labels.
        col = 2 : s = "Lockup (sec)" : WriteToExcel(row, col, s, 1, "")
        row = row + 1
        v = CalibrateConstant(16, 0, 6)
        s = LTrim$(FormatDecimal(v))
        WriteToExcel(row, col, s, 0, "")
        row = row + 1
        v = CalibrateConstant(16, 0, 7)
        s = LTrim$(FormatDecimal(v))
        WriteToExcel(row, col, s, 0, "")
        row = row + 1

        Exit Sub
ShiftReportError:

    End Sub

    ''' <summary>
    ''' Writes four label/value rows from r down. Because r is ByVal, the caller must advance its
    ''' own row past them.
    ''' </summary>
    Public Sub WriteReportHeader(ByVal r As Short)
        Dim row As Integer
        Dim col As Short
        Dim s As String

        On Error GoTo ReportHeaderError

        row = r
        col = 1 : s = "Date:" : WriteToExcel(r, col, s, 1, "")
        ' FileDateTime raises if the data file is missing. The handler then ends the sub, leaving
        ' the later header rows unwritten.
        col = 2 : s = " " & FileDateTime(mFile(FileID).DataFileName) : WriteToExcel(r, col, s, False, "")
        r = r + 1

        col = 1 : s = "Filename:" : WriteToExcel(r, col, s, 1, "")
        col = 2 : s = ExtractName(mFile(FileID).DataFileName) : WriteToExcel(r, col, s, False, "")
        r = r + 1

        col = 1 : s = "Control:" : WriteToExcel(r, col, s, 1, "")
        col = 2 : s = RTrim$(ControlName) : WriteToExcel(r, col, s, False, "")
        r = r + 1

        col = 1 : s = "Version:" : WriteToExcel(r, col, s, 1, "")
        col = 2 : s = RTrim$(mFile(FileID).Version) : WriteToExcel(r, col, s, False, "")
        r = r + 1

' The normal path also falls through this label, so it needs no Exit Sub.
ReportHeaderError:
    End Sub

    Public Sub OpenExcelReports()
        Dim pos As Short : pos = 0

        On Error GoTo OpenReportsError
        ' With no template name, Excel is never started and ExcelLoaded stays False.
        If ExcelReportName <> "" Then
            If Not ExcelLoaded Then
                ' Late-bound creation, which relies on Option Strict Off for the member calls that
                ' follow.
                xl = CreateObject("excel.application")
                xl.Visible = True
                ExcelVersion = xl.Version & " - " & xl.Path
                If FileExists(ExcelReportName) Then
                    ' Opened with ReadOnly False and IgnoreReadOnlyRecommended True. A missing
                    ' template instead gives a new blank workbook.
                    wb = xl.Workbooks.Open(ExcelReportName, , False, , , , True)
                Else
                    wb = xl.Workbooks.Add
                End If
                ExcelLoaded = True
                Application.DoEvents()
            End If
        Else
            MsgBox("Error : Report Template not found", MsgBoxStyle.Exclamation, "Open Reports")
        End If
        Exit Sub
OpenReportsError:
        ' For this one error number, Resume reruns the failing statement after pumping messages.
        ' pos caps this at 15 retries before the alert is shown.
        If Err.Number = 282 And pos < 15 Then
            pos = pos + 1
            Application.DoEvents()
            Resume
        End If

        If Not ReportDoNotWarn Then
            Alert.Caption = "Open Reports"
            Alert.Label = "Error: " & Err.Number & " -  " & Err.Description
            frmAlert.ShowDialog()
            If Alert.DontAsk = True Then ReportDoNotWarn = True
        End If

        ' If Excel started but no workbook opened, it is quit so no hidden instance stays running.
        ' When CreateObject itself failed, xl is Nothing and this step is skipped.
        If Not ExcelLoaded And Not xl Is Nothing Then
            xl.Quit()
            xl = Nothing
        End If

    End Sub

    Public Sub CloseExcelReports()

        On Error GoTo ErrorHandler

        If ExcelLoaded Then
            ' References are dropped from the innermost (range) outward before quitting.
            ' GC.Collect then lets the interop wrappers release Excel.
            ra = Nothing
            ws = Nothing
            ' False means changes are discarded. Nothing written by the report subs is saved by
            ' this code.
            wb.Close(False)
            wb = Nothing
            xl.Quit()
            xl = Nothing
            GC.Collect()
            ' If any step above raises, the handler resumes at the next step, so the flag is still cleared.
            ExcelLoaded = False
        End If
        Exit Sub

ErrorHandler:
        Resume Next

    End Sub
	
	''' <summary>
	''' The parameter STARTROW hides the module constant inside this sub. Rows STARTROW to endrow
	''' are cleared inclusively across columns 1 to 16.
	''' </summary>
	Public Sub ClearReportCells(ByVal STARTROW As Short, ByVal endrow As Short)
		Dim row As Short
		Dim col As Short
		Dim txt As String
		
		On Error GoTo ClearReportCellsError
		
		For row = STARTROW To endrow
			For col = 1 To 16
				txt = ""
				' Writes empty text with fg True, so cleared cells are left bold. Any error stops
				' the clearing part-way, without notice.
				WriteToExcel(row, col, txt, True, "")
			Next col
		Next row
		Exit Sub
ClearReportCellsError: 
	End Sub
	
	
	
	Public Function WriteToExcel(ByVal row As Short, ByVal col As Short, ByVal txt As String, ByVal fg As Boolean, ByVal colr As String) As Boolean
		
		On Error GoTo WriteToExcelError
		
		' Cells are 1-based and taken from the current ws.
		ra = ws.Cells(row, col)
		ra.Value = txt
        ra.Font.Bold = fg
		' The colour string is converted late-bound. Every caller in this module passes "", so
		' colour is never set by them.
		If colr <> "" Then ra.Font.Color = colr
		
		Exit Function
WriteToExcelError: 
		WriteToExcel = False
    End Function
End Module
