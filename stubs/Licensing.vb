' Stand-in for the licensing library and its licence server (outside code, not to be had here).
' It always refuses: no key, file, setting, date or call makes a licence valid, and a purchase
' always answers unpaid.
Namespace Global.Licensing
    Public Class LicenseError
        Public Property ErrorNumber As Integer
        Public Property ErrorString As String = ""
    End Class

    Public Class License
        Public Const ErrorFileNotFound As Integer = 1
        Public Const ErrorRefused As Integer = 2
        Public Const ErrorUnpaid As Integer = 3

        Public ReadOnly Property LastError As New LicenseError

        ' Reads the licence file and has the licence server validate it.
        Public Function Load(ByVal path As String) As Boolean
            If Not System.IO.File.Exists(path) Then Return Refuse(ErrorFileNotFound, "Licence file not found: " & path)
            Return Validate()
        End Function

        Public Function Validate() As Boolean
            Return Refuse(ErrorRefused, "The licence server refused the licence")
        End Function

        ' Hands the purchase to the store; it answers unpaid.
        Public Function Purchase() As Boolean
            Return Refuse(ErrorUnpaid, "The purchase was not paid")
        End Function

        Public Function WriteAliases(ByRef bytesRead As Integer, ByRef bytesWritten As Integer) As Boolean
            Return Refuse(ErrorRefused, "The licence server refused the licence")
        End Function

        Public Function WriteLicenseFile(ByVal path As String) As Boolean
            Return Refuse(ErrorRefused, "The licence server refused the licence")
        End Function

        Private Function Refuse(ByVal number As Integer, ByVal text As String) As Boolean
            LastError.ErrorNumber = number
            LastError.ErrorString = text
            Return False
        End Function
    End Class
End Namespace
