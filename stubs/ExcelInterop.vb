' Stand-in for Microsoft.Office.Interop.Excel (Excel is a host program, not here). Compile shell.
Namespace Global.Microsoft.Office.Interop.Excel
    <System.Runtime.InteropServices.ProgId("Excel.Application")>
    Public Class Application
        Public Property Visible As Boolean
        Public ReadOnly Property Version As String = ""
        Public ReadOnly Property Path As String = ""
        Public ReadOnly Property Workbooks As New Workbooks
        Public Sub Quit()
        End Sub
    End Class
    Public Class Workbooks
        Public Function Open(ByVal Filename As String, Optional UpdateLinks As Object = Nothing, Optional [ReadOnly] As Object = Nothing, Optional Format As Object = Nothing, Optional Password As Object = Nothing, Optional WriteResPassword As Object = Nothing, Optional IgnoreReadOnlyRecommended As Object = Nothing) As Workbook
            Return New Workbook
        End Function
        Public Function Add() As Workbook
            Return New Workbook
        End Function
    End Class
    Public Class Workbook
        Public ReadOnly Property Worksheets(ByVal index As Object) As Worksheet
            Get
                Return New Worksheet
            End Get
        End Property
        Public Sub Close(Optional SaveChanges As Object = Nothing)
        End Sub
    End Class
    Public Class Worksheet
        Public Property Name As String
        Public ReadOnly Property Cells As New Range
    End Class
    Public Class Range
        Default Public ReadOnly Property Item(ByVal row As Object, ByVal col As Object) As Range
            Get
                Return Me
            End Get
        End Property
        Public Property Value As Object
        Public ReadOnly Property Font As New Font
        Public Sub ClearContents()
        End Sub
    End Class
    Public Class Font
        Public Property Bold As Object
        Public Property Color As Object
    End Class
End Namespace
