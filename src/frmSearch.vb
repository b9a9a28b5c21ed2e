' Searches every calibrated map cell and constant held by modEditor for values that meet a
' user-chosen condition, and lists the hits. cmdSearch_Click calls SearchData, which clears the
' list and the shared count, then walks each function group's map blocks and constant blocks. Each
' value goes through FormatDecimal and is passed with its names to DoSearch, which tests it
' against the checked radio button and adds a row. The final count is shown in the status label.
Option Strict Off
Option Explicit On
Public Class frmSearch
    Dim mItem As ListViewItem
    ''' <summary>
    ''' Shared by SearchData and DoSearch; SearchData must zero it before each pass or totals from
    ''' earlier searches would carry over.
    ''' </summary>
    Dim count As Integer

    Sub SearchData()

        count = 0
        lvwSearch.Items.Clear()
        ' chkInclude gates only the map blocks; the constant loop below runs for every group
        ' regardless.
        For zz As Integer = 0 To modEditor.NumberFunctionGroups - 1
            If chkInclude.Checked Then

                For yy As Integer = 0 To modEditor.FunctionGroup(zz).NumberMaps - 1
                    ' Dimension 0 adds nothing. Dimension 1 walks X from 1 to XDim with the second
                    ' index fixed at 1. Dimension 2 visits every X,Y pair, so a 3 by 4 map makes
                    ' 12 DoSearch calls. Cell indices start at 1, while group and block indices
                    ' start at 0.
                    Select Case modEditor.FunctionGroup(zz).MapBlock(yy).Dimensions
                        Case 0
                        Case 1
                            For xx As Integer = 1 To modEditor.FunctionGroup(zz).MapBlock(yy).XDim
                                Dim cv As Single
                                Dim text, ft As String

                                cv = modEditor.CalibrateData(CShort(zz), CShort(yy), CShort(xx), 1)
                                ' The FormatDecimal result is stored back into the Single, so both
                                ' the comparison and the listed value use that result rather than
                                ' the raw calibrated value.
                                cv = FormatDecimal(cv)
                                text = RTrim(modEditor.FunctionGroup(zz).MapBlock(yy).Name)
                                ft = RTrim(modEditor.FunctionGroup(zz).Name)
                                DoSearch(cv, text, ft)
                            Next
                        Case 2
                            For xx As Integer = 1 To modEditor.FunctionGroup(zz).MapBlock(yy).XDim
                                For yx As Integer = 1 To modEditor.FunctionGroup(zz).MapBlock(yy).YDim
                                    Dim cv As Single
                                    Dim text, ft As String
                                    cv = modEditor.CalibrateData(CShort(zz), CShort(yy), CShort(xx), CShort(yx))
                                    cv = FormatDecimal(cv)
                                    text = RTrim(modEditor.FunctionGroup(zz).MapBlock(yy).Name)
                                    ft = RTrim(modEditor.FunctionGroup(zz).Name)
                                    DoSearch(cv, text, ft)
                            Next
                            Next
                    End Select
                Next
            End If

            For j As Integer = 0 To modEditor.FunctionGroup(zz).NumberCons - 1

                ' For constant blocks, Dimensions is the number of constants, indexed from 0.
                For v As Integer = 0 To modEditor.FunctionGroup(zz).ConBlock(j).Dimensions - 1
                    Dim cv As Single 
                    Dim text, ft As String
                    cv = modEditor.CalibrateConstant(CShort(zz), CShort(j), CShort(v))
                    cv = FormatDecimal(cv)
                    text = RTrim(modEditor.FunctionGroup(zz).ConBlock(j).Constant(v).Name)
                    ft = RTrim(modEditor.FunctionGroup(zz).Name)
                    DoSearch(cv, text, ft)
            Next
            Next
        Next
        ToolStripStatusLabel1.Text = "Search Result - " & count & " Matches Found"
    End Sub
    ''' <summary>
    ''' Checks the radio buttons in order: exact, greater, less, otherwise range. Val reads the
    ''' leading number of the text, so empty or non-numeric input compares against 0.
    ''' </summary>
    Sub DoSearch(ByVal cv As Single, ByVal txt As String, ByVal ft As String)
        If rbExact.Checked Then
            ' Both sides are Single here, so the exact match compares like-typed values.
            If cv = CSng(Val(txtExact.Text)) Then
                mItem = lvwSearch.Items.Add(cv)
                mItem.SubItems.Add(ft)
                mItem.SubItems.Add(txt)
                count = count + 1
            End If
        ElseIf rbGreater.Checked Then
            If cv > Val(txtGreater.Text) Then
                mItem = lvwSearch.Items.Add(cv)
                mItem.SubItems.Add(ft)
                mItem.SubItems.Add(txt)
                count = count + 1

            End If
        ElseIf rbLess.Checked Then
            If cv < Val(txtLess.Text) Then
                mItem = lvwSearch.Items.Add(cv)
                mItem.SubItems.Add(ft)
                mItem.SubItems.Add(txt)
                count = count + 1
            End If
        Else
            ' Range bounds are exclusive: with 10 and 20, the values 10 and 20 are not listed. If
            ' the first bound is not below the second, nothing matches.
            If cv > Val(TextBox1.Text) And cv < Val(TextBox2.Text) Then
                mItem = lvwSearch.Items.Add(cv)
                mItem.SubItems.Add(ft)
                mItem.SubItems.Add(txt)
                count = count + 1

            End If
        End If

    End Sub

    Private Sub frmSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _
MyBase.KeyDown
        Dim KeyCode As Short = e.KeyCode
        Dim Shift As Short = e.KeyData \ &H10000

        ' Only Escape acts; the other listed keys fall into empty cases and are ignored.
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Tab
            Case System.Windows.Forms.Keys.Up
            Case System.Windows.Forms.Keys.Down
            Case System.Windows.Forms.Keys.Left
            Case System.Windows.Forms.Keys.Right
            Case System.Windows.Forms.Keys.[Return]
            Case System.Windows.Forms.Keys.Escape
                Me.Close()
        End Select


    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles cmdSearch.Click
        ' Each click rebuilds the results from scratch, since SearchData clears the list first.
        SearchData()

    End Sub
End Class
