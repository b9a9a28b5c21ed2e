' Fills an eight-row, ten-column grid with per-stage values and can print a screen capture of that
' grid. The Load handler asks modEditor.CalibrateConstant for each cell, choosing the quantity by
' its third argument and the stage by its second, and adds running totals for two of the
' quantities. The Escape key closes the form through the Close button. The Print button captures
' the screen into memoryImage before it calls the MDI form's PrintDocument1.Print, so that image
' is ready when printing starts.
Option Strict On
Option Explicit On
Imports VB = Microsoft.VisualBasic
Public Class frmInformation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every CalibrateConstant call on this form passes this as its first argument.
    ''' </summary>
    Const FG As Integer = 12

    Private Sub frmInformation_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Dim value As Single
        Dim value2 As Single


        DGInfo.ColumnHeadersVisible = True
        DGInfo.Visible = True
        DGInfo.ColumnCount = 10

        For col = 0 To DGInfo.ColumnCount - 1
            DGInfo.Columns(col).SortMode = DataGridViewColumnSortMode.NotSortable
            DGInfo.Columns(col).ReadOnly = False
            DGInfo.Columns(col).Width = 75
        Next

        DGInfo.Columns(0).HeaderText = "Fuel (lb/hr)"
        DGInfo.Columns(1).HeaderText = "Total (lb/hr)"
        DGInfo.Columns(2).HeaderText = "Nitrous (sec)"
        DGInfo.Columns(3).HeaderText = "Fuel (sec)"
        DGInfo.Columns(4).HeaderText = "Retard (deg)"
        DGInfo.Columns(5).HeaderText = "Total (deg)"
        DGInfo.Columns(6).HeaderText = "Shutoff (sec)"
        DGInfo.Columns(7).HeaderText = "Offset (deg)"
        DGInfo.Columns(8).HeaderText = "Slew (sec)"
        DGInfo.Columns(9).HeaderText = "RPM (rpm)"


        ' There is one row per stage. Row index i is passed to CalibrateConstant as stage i + 1,
        ' so row 0 asks for stage 1.
        DGInfo.RowCount = 8


        For i = 0 To DGInfo.RowCount - 1
            DGInfo.Rows(i).HeaderCell.Value = "Stage " & CStr(i + 1)
        Next i


        ' Column 1 is the running sum of column 0 down to the current row. For example, stage
        ' values 2 and 3 show totals of 2 and 5.
        value2 = 0
        For i = 0 To DGInfo.RowCount - 1
            value = modEditor.CalibrateConstant(FG, CShort(i + 1), 0)
            DGInfo.Item(0, i).Value = FormatDecimal(value)

            value2 = value2 + value
            DGInfo.Item(1, i).Value = FormatDecimal(value2)

        Next i

        ' Selectors 1, 2, 4, 5, 6 and 7 each fill one column, 2, 3, 6, 7, 8 and 9 in that order.
        ' Selectors 0 and 3 also feed the total columns.
        For i = 0 To DGInfo.RowCount - 1
            value = modEditor.CalibrateConstant(FG, CShort(i + 1), 1)
            DGInfo.Item(2, i).Value = FormatDecimal(value)
        Next i

        For i = 0 To DGInfo.RowCount - 1
            value = modEditor.CalibrateConstant(FG, CShort(i + 1), 2)
            DGInfo.Item(3, i).Value = FormatDecimal(value)
        Next i

        ' The total is reset here so the degree totals in column 5 do not carry over the fuel sum
        ' from column 1.
        value2 = 0
        For i = 0 To DGInfo.RowCount - 1
            value = modEditor.CalibrateConstant(FG, CShort(i + 1), 3)
            DGInfo.Item(4, i).Value = FormatDecimal(value)

            value2 = value2 + value
            DGInfo.Item(5, i).Value = FormatDecimal(value2)
        Next i

        For i = 0 To DGInfo.RowCount - 1
            value = modEditor.CalibrateConstant(FG, CShort(i + 1), 4)
            DGInfo.Item(6, i).Value = FormatDecimal(value)
        Next i

        For i = 0 To DGInfo.RowCount - 1
            value = modEditor.CalibrateConstant(FG, CShort(i + 1), 5)
            DGInfo.Item(7, i).Value = FormatDecimal(value)
        Next i

        For i = 0 To DGInfo.RowCount - 1
            value = modEditor.CalibrateConstant(FG, CShort(i + 1), 6)
            DGInfo.Item(8, i).Value = FormatDecimal(value)
        Next i
        For i = 0 To DGInfo.RowCount - 1
            value = modEditor.CalibrateConstant(FG, CShort(i + 1), 7)
            DGInfo.Item(9, i).Value = FormatDecimal(value)
        Next i

    End Sub

    Private Sub frmInformation_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As System.Windows.Forms.Keys = eventArgs.KeyCode
        ' Only Escape does anything. The arrow keys, Tab and Return match a case but run no code.
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Up

            Case System.Windows.Forms.Keys.Down

            Case System.Windows.Forms.Keys.Left

            Case System.Windows.Forms.Keys.Right

            Case System.Windows.Forms.Keys.Tab

            Case System.Windows.Forms.Keys.Return

            Case System.Windows.Forms.Keys.Escape
                ' This goes through cmdClose_Click, so closing the form is handled in one place.
                cmdClose.PerformClick()
        End Select
    End Sub

    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        Close()
    End Sub

    Private Sub cmdPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrint.Click
        Dim memoryGraphics As Graphics

        ' Create a bitmap, sized appropriately.
        Dim DGSize As Drawing.Size = DGInfo.Size
        memoryImage = New Bitmap(DGSize.Width, DGSize.Height)

        ' Capture the screen content into the bitmap.
        memoryGraphics = Graphics.FromImage(memoryImage)
        ' This copies screen pixels, not the control's own drawing. The source is the form's
        ' top-left corner pushed down by the MDI toolbar height, and the area is the grid's size.
        ' Anything covering that part of the screen ends up in the image.
        memoryGraphics.CopyFromScreen(Me.Left, Me.Top + frmMDIForm.ToolStrip1.Height, 0, 0, DGSize)

        ' Print the bitmap.
        frmMDIForm.PrintDocument1.Print()

        ' Dispose of the Graphics object.
        memoryGraphics.Dispose()

    End Sub
End Class
