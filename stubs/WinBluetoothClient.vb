' Stand-in for WinBluetoothClient, the wrapper around the PC's Bluetooth radio (a device; not to be had here).
' The radio's neighbourhood is a setting on this machine: the text file named by the environment variable
' TALNENOR_BLUETOOTH (default ~/.bluetooth/devices), one device a line:  name;address;host:port;paircode
' A device "in range" is a line of that file; Connect opens a TCP byte stream to its host:port, where the
' device itself must listen. Pairings are kept in the same file's ".paired" twin. Nothing here answers for a device.
Namespace Global.WinBluetoothClient

    Public Class BluetoothAddress
        Private ReadOnly digits As String

        Public Sub New(ByVal text As String)
            digits = UCase(Replace(Replace(Trim(text), ":", ""), "-", ""))
        End Sub

        Public Overloads Function ToString(ByVal format As String) As String
            If format = "C" Then
                Dim parts As New List(Of String)
                For i As Integer = 0 To Len(digits) - 2 Step 2
                    parts.Add(Mid(digits, i + 1, 2))
                Next
                Return String.Join(":", parts)
            End If
            Return digits
        End Function

        Public Overrides Function ToString() As String
            Return digits
        End Function
    End Class

    Public Class BluetoothEndPoint
    End Class

    Public Class BluetoothDeviceInfo
        Public ReadOnly DeviceName As String = ""
        Public ReadOnly DeviceAddress As BluetoothAddress
        Friend ReadOnly Listen As String = ""
        Friend ReadOnly PairCode As String = ""

        Private Sub New(ByVal line As String)
            Dim f() As String = Split(line, ";")
            DeviceName = Trim(f(0))
            DeviceAddress = New BluetoothAddress(f(1))
            If f.Length > 2 Then Listen = Trim(f(2))
            If f.Length > 3 Then PairCode = Trim(f(3))
        End Sub

        ''' <summary>Reads the device with this address afresh, so Authenticated is the state now.</summary>
        Public Sub New(ByVal address As BluetoothAddress)
            Me.New(Lookup(address))
        End Sub

        Public ReadOnly Property Authenticated As Boolean
            Get
                Return PairedAddresses().Contains(DeviceAddress.ToString)
            End Get
        End Property

        ''' <summary>Scans on a worker thread and hands the devices found to the callback on the
        ''' caller's thread (its message loop), as the radio's asynchronous discovery does.</summary>
        Public Shared Sub DiscoverDevicesInRangeAsync(ByVal callback As Action(Of BluetoothDeviceInfo()), ByVal timeout As Integer)
            Dim context As System.Threading.SynchronizationContext = System.Threading.SynchronizationContext.Current
            Dim scan As New System.Threading.Thread(
                Sub()
                    System.Threading.Thread.Sleep(500)
                    Dim found() As BluetoothDeviceInfo = InRange()
                    If context Is Nothing Then
                        callback(found)
                    Else
                        context.Post(Sub(state) callback(found), Nothing)
                    End If
                End Sub)
            scan.IsBackground = True
            scan.Start()
        End Sub

        Friend Shared ReadOnly Property SettingsFile As String
            Get
                Dim path As String = Environment.GetEnvironmentVariable("TALNENOR_BLUETOOTH")
                If path = "" Then path = System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), ".bluetooth", "devices")
                Return path
            End Get
        End Property

        Friend Shared Function InRange() As BluetoothDeviceInfo()
            Dim found As New List(Of BluetoothDeviceInfo)
            If System.IO.File.Exists(SettingsFile) Then
                For Each line As String In System.IO.File.ReadAllLines(SettingsFile)
                    If InStr(line, ";") > 0 Then found.Add(New BluetoothDeviceInfo(line))
                Next
            End If
            Return found.ToArray
        End Function

        Private Shared Function Lookup(ByVal address As BluetoothAddress) As String
            For Each line As String In System.IO.File.ReadAllLines(SettingsFile)
                If InStr(line, ";") > 0 AndAlso New BluetoothDeviceInfo(line).DeviceAddress.ToString = address.ToString Then Return line
            Next
            Throw New System.Net.Sockets.SocketException(10065)
        End Function

        Friend Shared Function PairedAddresses() As List(Of String)
            Dim paired As New List(Of String)
            If System.IO.File.Exists(SettingsFile & ".paired") Then paired.AddRange(System.IO.File.ReadAllLines(SettingsFile & ".paired"))
            Return paired
        End Function
    End Class

    Public Class BluetoothSecurity
        ''' <summary>Pairs only when the passkey is the device's own pair code.</summary>
        Public Shared Function PairRequest(ByVal address As BluetoothAddress, ByVal passkey As String) As Boolean
            Dim device As New BluetoothDeviceInfo(address)
            If device.PairCode = "" OrElse passkey <> device.PairCode Then Return False
            If Not device.Authenticated Then System.IO.File.AppendAllText(BluetoothDeviceInfo.SettingsFile & ".paired", address.ToString & vbLf)
            Return True
        End Function
    End Class

    Public Class BluetoothClient
        Private socket As System.Net.Sockets.TcpClient
        Private stream As System.Net.Sockets.NetworkStream
        Public Property ReceiveTimeout As Integer

        Public ReadOnly Property Connected As Boolean
            Get
                Return socket IsNot Nothing AndAlso socket.Connected
            End Get
        End Property

        Public Sub Connect(ByVal address As BluetoothAddress)
            Dim device As New BluetoothDeviceInfo(address)
            Dim hostPort() As String = Split(device.Listen, ":")
            Disconnect()
            socket = New System.Net.Sockets.TcpClient(hostPort(0), CInt(hostPort(1)))
            stream = socket.GetStream()
        End Sub

        Public Sub Disconnect()
            If socket IsNot Nothing Then socket.Close()
            socket = Nothing
            stream = Nothing
        End Sub

        Public Sub WriteByte(ByVal b As Byte)
            stream.WriteByte(b)
        End Sub

        ''' <summary>One byte; a timeout surfaces as the SocketException the radio raises.</summary>
        Public Function ReadByte() As Integer
            stream.ReadTimeout = If(ReceiveTimeout > 0, ReceiveTimeout, System.Threading.Timeout.Infinite)
            Try
                Return stream.ReadByte()
            Catch ex As System.IO.IOException When TypeOf ex.InnerException Is System.Net.Sockets.SocketException
                Throw ex.InnerException
            End Try
        End Function

        ''' <summary>Fills buffer(0 .. count - 1); False when the bytes do not all come in time.</summary>
        Public Function Read(ByVal buffer() As Byte, ByVal count As Integer) As Boolean
            Dim done As Integer = 0
            Try
                stream.ReadTimeout = If(ReceiveTimeout > 0, ReceiveTimeout, System.Threading.Timeout.Infinite)
                Do While done < count
                    Dim n As Integer = stream.Read(buffer, done, count - done)
                    If n = 0 Then Return False
                    done += n
                Loop
                Return True
            Catch ex As System.IO.IOException
                Return False
            End Try
        End Function

        Public Function Send(ByVal buffer() As Byte, ByVal offset As Integer, ByVal count As Integer) As Boolean
            Try
                stream.Write(buffer, offset, count)
                Return True
            Catch ex As System.IO.IOException
                Return False
            End Try
        End Function
    End Class
End Namespace
