' Stand-in for MSCommLib.MSComm, the serial ActiveX control (not to be had here): only the members the
' code calls, doing real serial I/O on a device path.
' Port mapping: port N (CommPort) opens the device named by the environment variable COM<N>
' (e.g. COM1=/home/u/run/ttyCOM1, as ./start sets it), else /dev/ttyS<N-1>. A port that cannot be
' opened raises error 8002 (invalid port number). Mono's SerialPort cannot open a pseudo-terminal,
' so the device is read and written as a file, with a reader thread filling the input buffer. Settings
' are kept, not applied: a pty needs none (set a real line's speed with stty). Characters map to bytes
' by VB's Chr/Asc.
Namespace Global.MSCommLib
    Public Class MSComm
        ''' <summary>Each device stays open for the life of the process, so that a reader blocked on a
        ''' closed port never takes bytes meant for the port opened after it.</summary>
        Private Shared Lines As New Dictionary(Of String, Line)
        Private Link As Line
        Public Property CommPort As Short = 1
        Public Property Settings As String = "9600,N,8,1"
        Public Property InBufferSize As Integer = 1024
        Public Property InputLen As Integer
        Public Property OutBufferCount As Short

        Public Property PortOpen As Boolean
            Get
                Return Link IsNot Nothing
            End Get
            Set(value As Boolean)
                Link = Nothing
                If Not value Then Exit Property
                Dim device = Environ("COM" & CommPort)
                If device = "" Then device = "/dev/ttyS" & (CommPort - 1)
                SyncLock Lines
                    If Not Lines.TryGetValue(device, Link) OrElse Link.Closed Then
                        Try
                            Link = New Line(device)
                        Catch ex As Exception
                            Err.Raise(8002, , "Invalid port number")
                        End Try
                        Lines(device) = Link
                    End If
                End SyncLock
                Link.Clear()
            End Set
        End Property

        Public Property InBufferCount As Short
            Get
                Return Math.Min(Open.Count, Short.MaxValue)
            End Get
            Set(value As Short)
                Link?.Clear()
            End Set
        End Property

        ''' <summary>InputLen characters (all with InputLen 0), or "" while fewer are waiting.</summary>
        Public ReadOnly Property Input As String
            Get
                Dim s = ""
                For Each b In Open.Take(InputLen)
                    s &= Chr(b)
                Next
                Return s
            End Get
        End Property

        Public WriteOnly Property Output As String
            Set(value As String)
                Open.Write(value.Select(Function(c) CByte(Asc(c))).ToArray())
            End Set
        End Property

        Private Function Open() As Line
            If Link Is Nothing Then Err.Raise(8018, , "Operation valid only when the port is open")
            Return Link
        End Function

        Private Class Line
            Private ReadOnly Received As New List(Of Byte)
            Private ReadOnly Sender As IO.FileStream
            Public Closed As Boolean

            Public Sub New(device As String)
                Dim reader = New IO.FileStream(device, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite, 1)
                Sender = New IO.FileStream(device, IO.FileMode.Open, IO.FileAccess.Write, IO.FileShare.ReadWrite, 1)
                Dim t As New Threading.Thread(Sub() Receive(reader))
                t.IsBackground = True
                t.Start()
            End Sub

            Private Sub Receive(reader As IO.FileStream)
                Dim buffer(4095) As Byte
                Try
                    Do
                        Dim n = reader.Read(buffer, 0, buffer.Length)
                        If n <= 0 Then Exit Do
                        SyncLock Received
                            Received.AddRange(buffer.Take(n))
                        End SyncLock
                    Loop
                Catch ex As Exception
                End Try
                Closed = True
            End Sub

            Public Function Count() As Integer
                SyncLock Received
                    Return Received.Count
                End SyncLock
            End Function

            Public Sub Clear()
                SyncLock Received
                    Received.Clear()
                End SyncLock
            End Sub

            Public Function Take(n As Integer) As Byte()
                SyncLock Received
                    If n = 0 Then n = Received.Count
                    If Received.Count < n Then Return New Byte() {}
                    Dim b = Received.GetRange(0, n).ToArray()
                    Received.RemoveRange(0, n)
                    Return b
                End SyncLock
            End Function

            Public Sub Write(bytes As Byte())
                Sender.Write(bytes, 0, bytes.Length)
                Sender.Flush()
            End Sub
        End Class
    End Class
End Namespace
