' Drives the simulation menu items and positions the map graph cursor. ShowImportData fills the
' shared Xaxis and Yaxis arrays with calibrated bin values for map block 0 of function group 0. It
' then reads the saved RPM and TPS values and moves the cursor to the first cell whose axis values
' exceed both. The speed menu items pass their Tag (0, 1 or 2) to ProcessRunData or
' ProcessGridRunData, and the stop items set the shared StopSimulation flag.
Option Strict Off
Option Explicit On
Partial Friend Class frmMDIForm
	Inherits System.Windows.Forms.Form
	
    Public Sub ShowImportData()

        Dim TPS, RPM As Single

        Dim XDim As Integer = FunctionGroup(0).MapBlock(0).XDim
        Dim YDim As Integer = FunctionGroup(0).MapBlock(0).YDim
        ' ReDim gives bounds 0 to XDim, and the loops below fill only 1 to XDim, so index 0 stays
        ' unset.
        ReDim Xaxis(XDim)
        ReDim Yaxis(YDim)
        Dim X, Y As Integer

        'Get calibrated axes values
        For X = 1 To FunctionGroup(0).MapBlock(0).XDim
            Xaxis(X) = CalibrateXAxis(0, 0, CShort(X))
        Next X

        For Y = 1 To FunctionGroup(0).MapBlock(0).YDim
            Yaxis(Y) = CalibrateYAxis(0, 0, CShort(Y))
        Next Y

        ' GetSetting returns a string, which Option Strict Off converts to Single; when the
        ' setting is missing, the default "0" is used.
        RPM = GetSetting("Power to Win 9.0\Analysis", "Display", "RPMData", (CStr(0)))
        TPS = GetSetting("Power to Win 9.0\Analysis", "Display", "TPSData", (CStr(0)))
        If TPS > 89 Then TPS = 89

        'Determines which X,Y intersection is closest to the RTD triggers
        For X = 1 To XDim
            'Searches for the X axis bin RPM value
            If RPM < Xaxis(X) Then
                'Searches for the Y axis bin TPS value
                For Y = 1 To YDim
                    ' Both comparisons are strict. For example, with Xaxis 1000, 2000, 3000 and
                    ' RPM 1500, column 2 is chosen. If no bin exceeds RPM, the cursor is not
                    ' moved.
                    If TPS < Yaxis(Y) Then
                        'Move cursor to that value
                        MapGraph.MoveCursor(X, Y)
                        Application.DoEvents()
                        Exit For
                    End If
                Next Y
                ' This leaves the X loop after the first qualifying column, even when no row
                ' exceeded TPS, so the search never tries a later column.
                Exit For
            End If
        Next X

    End Sub
    Private Sub mnuRealTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRealTime.Click, mnuHalfSpeed.Click, mnuQtrSpeed.Click
        ' Tag is read late-bound because Option Strict is off. Any tag other than 0, 1 or 2 makes
        ' the click do nothing.
        Select Case sender.tag

            Case 0
                ProcessRunData(0)
            Case 1
                ProcessRunData(1)
            Case 2
                ProcessRunData(2)

        End Select

    End Sub
    Private Sub mnuStopSimulation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStopSimulation.Click
        StopSimulation = True

    End Sub
    Private Sub ExtractCompareToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExtractCompareToolStripMenuItem.Click
        ExtractandCompareMap()

    End Sub

    Private Sub ChangeSettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeSettingsToolStripMenuItem.Click
        SelfLearn.ChangeSettings()
    End Sub

    Private Sub StopToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StopToolStripMenuItem.Click
        StopSimulation = True
    End Sub
    Private Sub RealTimeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RealTimeToolStripMenuItem.Click, QtrSpeedToolStripMenuItem.Click, HalfSpeedToolStripMenuItem.Click
        Select Case sender.tag

            Case 0
                ProcessGridRunData(0)
            Case 1
                ProcessGridRunData(1)
            Case 2
                ProcessGridRunData(2)

        End Select
    End Sub
    Private Sub SelfEdit_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SelfEdit.Opening

    End Sub
End Class
