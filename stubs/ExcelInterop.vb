' Stand-in for Microsoft.Office.Interop.Excel: Excel is a host program that is not here. Under Mono the
' code's own CreateObject("excel.application") finds Application by its ProgId. Only the members the
' reports call. It keeps the cells it is given, computes nothing, and when a workbook is closed writes
' each sheet as a tab-separated text file beside the workbook's file: <name>.<sheet>.txt (a workbook
' made by Add is "Book1" in the current folder), so a run can read what a report wrote.
Namespace Global.Microsoft.Office.Interop.Excel
    <System.Runtime.InteropServices.ProgId("Excel.Application")>
    Public Class Application
        Public Property Visible As Boolean
        Public ReadOnly Property Version As String = "stand-in"
        Public ReadOnly Property Path As String = System.AppDomain.CurrentDomain.BaseDirectory
        Public ReadOnly Property Workbooks As New Workbooks
        Public Sub Quit()
        End Sub
    End Class

    Public Class Workbooks
        Public Function Open(ByVal Filename As String, Optional UpdateLinks As Object = Nothing, Optional [ReadOnly] As Object = Nothing, Optional Format As Object = Nothing, Optional Password As Object = Nothing, Optional WriteResPassword As Object = Nothing, Optional IgnoreReadOnlyRecommended As Object = Nothing) As Workbook
            Return New Workbook(Filename)
        End Function
        Public Function Add() As Workbook
            Return New Workbook("Book1")
        End Function
    End Class

    Public Class Workbook
        Private ReadOnly FileName As String
        Private ReadOnly Sheets As New List(Of Worksheet)
        Friend Sub New(ByVal FileName As String)
            Me.FileName = FileName
        End Sub
        ' A sheet that the workbook does not hold yet is added, as a template would have it.
        Public ReadOnly Property Worksheets(ByVal index As Object) As Worksheet
            Get
                Do While Sheets.Count < index
                    Sheets.Add(New Worksheet With {.Name = "Sheet" & (Sheets.Count + 1)})
                Loop
                Return Sheets(index - 1)
            End Get
        End Property
        Public Sub Close(Optional SaveChanges As Object = Nothing)
            Dim stem = IO.Path.Combine(IO.Path.GetDirectoryName(FileName), IO.Path.GetFileNameWithoutExtension(FileName))
            For Each sheet In Sheets
                IO.File.WriteAllLines(stem & "." & sheet.Name & ".txt", sheet.Lines())
            Next
        End Sub
    End Class

    Public Class Worksheet
        Public Property Name As String
        Friend ReadOnly Values As New Dictionary(Of Point, Object)
        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Me, 0, 0)
            End Get
        End Property
        Friend Function Lines() As List(Of String)
            Lines = New List(Of String)
            If Values.Count = 0 Then Exit Function
            Dim lastCol = Values.Keys.Max(Function(p) p.X)
            For row = 1 To Values.Keys.Max(Function(p) p.Y)
                Dim cols As New List(Of String)
                For col = 1 To lastCol
                    cols.Add(If(Values.ContainsKey(New Point(col, row)), CStr(Values(New Point(col, row))), ""))
                Next
                Lines.Add(String.Join(vbTab, cols))
            Next
        End Function
    End Class

    ' A cell (row and column from 1), or the whole sheet (0, 0) as Cells gives it.
    Public Class Range
        Private ReadOnly Sheet As Worksheet
        Private ReadOnly Row, Col As Integer
        Friend Sub New(ByVal Sheet As Worksheet, ByVal Row As Integer, ByVal Col As Integer)
            Me.Sheet = Sheet : Me.Row = Row : Me.Col = Col
        End Sub
        Default Public ReadOnly Property Item(ByVal row As Object, ByVal col As Object) As Range
            Get
                Return New Range(Sheet, row, col)
            End Get
        End Property
        Public WriteOnly Property Value As Object
            Set(value As Object)
                Sheet.Values(New Point(Col, Row)) = value
            End Set
        End Property
        Public ReadOnly Property Font As New Font
        Public Sub ClearContents()
            If Row = 0 Then Sheet.Values.Clear() Else Sheet.Values.Remove(New Point(Col, Row))
        End Sub
    End Class

    Public Class Font
        Public Property Bold As Object
        Public Property Color As Object
    End Class
End Namespace
