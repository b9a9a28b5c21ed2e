' Stand-in for the licensing library and its licence server (outside code, not to be had here).
' It always refuses: no key, file, setting, date or call makes a licence valid.
Namespace Global.Licensing
    Public Class LicenseError
        Public Property ErrorNumber As Integer
        Public Property ErrorString As String = ""
    End Class

    Public Class License
        Public ReadOnly Property LastError As New LicenseError
        Public Function Validate() As Boolean
            Return False
        End Function
        Public Function WriteAliases(ByRef bytesRead As Integer, ByRef bytesWritten As Integer) As Boolean
            Return False
        End Function
        Public Function WriteLicenseFile(ByVal path As String) As Boolean
            Return False
        End Function
    End Class
End Namespace
