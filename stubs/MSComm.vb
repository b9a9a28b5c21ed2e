' Stand-in for MSCommLib.MSComm, the serial ActiveX control (not to be had here). Compile shell; real I/O: serial-link issue.
Namespace Global.MSCommLib
    Public Class MSComm
        Public Property CommPort As Short
        Public Property Settings As String
        Public Property PortOpen As Boolean
        Public Property InBufferSize As Integer
        Public Property InBufferCount As Short
        Public Property OutBufferCount As Short
        Public Property InputLen As Integer
        Public ReadOnly Property Input As String
            Get
                Return ""
            End Get
        End Property
        Public WriteOnly Property Output As String
            Set(value As String)
            End Set
        End Property
    End Class
End Namespace
