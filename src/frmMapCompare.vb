' Compares a loaded binary map file byte by byte with a second .TAB file chosen through the main
' window's open dialog. Each differing byte is listed with its address, both values and, where it
' can be placed, the map or constant that holds it, with calibrated axis values. Loading the form
' and the Another button both run CompareMap, which passes the chosen path to DisplayData.
' DisplayData reads that file into FileData2, compares it with FileData1 and calls FindWhere for
' each difference. FindWhere returns its result only through the MapName, XDim and YDim fields,
' which DisplayData reads straight after each call.
Option Explicit On
Friend Class frmMapCompare
    Inherits System.Windows.Forms.Form
    Dim mItem As ListViewItem
    Dim Group As String
    ''' <summary>
    ''' Set by FindWhere for the byte it last located and left empty when no map cell or constant
    ''' matches.
    ''' </summary>
    Dim MapName As String
    Dim XDim As String
    Dim YDim As String
    Public Sub DisplayData(ByRef FileName As String)
        Dim x As String
        Dim y As String
        ' Any error is reported, and the status text shows the count found so far.
        On Error GoTo SortItemsError
        Label1.Text = FileName
        Dim FileNum As Short = FreeFile()
        If FileExists(FileName) Then
            FileOpen(FileNum, FileName, OpenMode.Binary)
            FileGet(FileNum, FileData2)
            FileClose((FileNum))

REM read file into array FileData2 and compare it
            Dim BaseAddress As Short = 16
            ' The displayed address is this base plus the array index, so index 128 shows as
            ' 8080H.
            Dim Absolute As Integer = &H8000
            Dim i As Short
REM - clear listview
            lvwMap.Items.Clear()

            ' Only indexes 128 to 16127 are compared, and FindWhere gets the offset from 128, so
            ' index 128 is position 0 of the map layout.
            For i = 128 To 16127
                If FileData1(i) <> FileData2(i) Then
                    mItem = lvwMap.Items.Add("")
                    mItem.Text = Hex(Absolute + i) & "H"
                    x = Hex(FileData1(i))
                    ' Pads one-digit values so that 10 shows as 0AH rather than AH.
                    If Len(x) = 1 Then x = "0" & x
                    mItem.SubItems.Add(x & "H")
                    y = Hex(FileData2(i))
                    If Len(y) = 1 Then y = "0" & y
                    mItem.SubItems.Add(y & "H")
                    FindWhere(i - 128)
                    mItem.SubItems.Add(MapName)
                    mItem.SubItems.Add(XDim)
                    mItem.SubItems.Add(YDim)
                End If
            Next i
        End If
        stbFile.Text = lvwMap.Items.Count & " Bytes Failed"
        Exit Sub
SortItemsError:
        If FileNum <> 0 Then FileClose(FileNum)
        stbFile.Text = lvwMap.Items.Count & " Bytes Failed"
        MsgBox(Err.Description)
    End Sub
    Public Sub CompareMap()
        Dim FileName As String
        On Error GoTo DiskError
        frmMDIForm.CMDialog1Open.ShowReadOnly = False
        frmMDIForm.CMDialog1Open.InitialDirectory = MapDirectory
        frmMDIForm.CMDialog1Open.FileName = ""
        frmMDIForm.CMDialog1Open.Title = "Compare Map"
        frmMDIForm.CMDialog1Open.Filter = "Map Files (*.TAB)|*.TAB"
        If frmMDIForm.CMDialog1Open.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            FileName = frmMDIForm.CMDialog1Open.FileName
            DisplayData(FileName)
        End If
        Exit Sub
DiskError:
        ' Error 76 (path not found) resets the current directory and carries on after the failing
        ' statement; any other error ends the routine silently.
        Select Case Err.Number
            Case 76
                CurDir(My.Application.Info.DirectoryPath)

                Resume Next
        End Select
    End Sub

    Private Sub cmdAnother_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAnother.Click
        CompareMap()
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub frmMapCompare_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CompareMap()
    End Sub
    ''' <summary>
    ''' Walks every group in order with a running position. A 2D map first skips XDim+YDim axis
    ''' bytes, then counts one byte per cell, row by row. A 1D map skips XDim axis bytes, then
    ''' counts one byte per cell. Example: if the first map is 2D with XDim 4 and YDim 3, positions
    ''' 0 to 6 are axes, and n=9 gives x=3, y=1.
    ''' </summary>
    Sub FindWhere(ByVal n As Integer)
        Dim Current As Integer
        Dim i As Integer, ii As Integer
        Dim j As Integer
        Dim x As Integer, y As Integer
        Current = 0
        ' Cleared first, so a byte that falls on axis data or outside every block leaves its
        ' columns blank.
        MapName = ""
        XDim = ""
        YDim = ""
        For i = 0 To NumberFunctionGroups - 1
            For ii = 0 To FunctionGroup(i).NumberMaps - 1
                If FunctionGroup(i).MapBlock(ii).Dimensions = 2 Then
                    Current = Current + FunctionGroup(i).MapBlock(ii).XDim
                    Current = Current + FunctionGroup(i).MapBlock(ii).YDim
                    For y = 1 To FunctionGroup(i).MapBlock(ii).YDim
                        For x = 1 To FunctionGroup(i).MapBlock(ii).XDim
                            If Current = n Then
                                MapName = FunctionGroup(i).MapBlock(ii).Name
                                XDim = CStr(CalibrateXAxis(CShort(i), CShort(ii), CShort(x)))
                                YDim = CStr(CalibrateYAxis(CShort(i), CShort(ii), CShort(y)))
                            End If
                            Current = Current + 1
                        Next x
                    Next y
                Else
                    Current = Current + FunctionGroup(i).MapBlock(ii).XDim
                    For x = 1 To FunctionGroup(i).MapBlock(ii).XDim
                        If Current = n Then
                            MapName = FunctionGroup(i).MapBlock(ii).Name
                            XDim = CStr(CalibrateXAxis(CShort(i), CShort(ii), CShort(x)))
                        End If
                        Current = Current + 1
                    Next x
                End If
            Next ii
            ' Constants follow the maps of each group and take two bytes each. Only the first
            ' byte's position can match, so a difference in the second byte stays unnamed.
            For ii = 0 To FunctionGroup(i).NumberCons - 1
                For j = 0 To FunctionGroup(i).ConBlock(ii).Dimensions - 1
                    If Current = n Then
                        MapName = RTrim(FunctionGroup(i).ConBlock(ii).Constant(j).Name)
                    End If
                    Current = Current + 2
                Next j
            Next ii
        Next i
    End Sub
End Class
