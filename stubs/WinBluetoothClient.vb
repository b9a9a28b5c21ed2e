' Stand-in for WinBluetoothClient, the Bluetooth radio wrapper (a device; not to be had here). Compile shell.
Namespace Global.WinBluetoothClient
    Public Class BluetoothAddress
    End Class
    Public Class BluetoothEndPoint
    End Class
    Public Class BluetoothDeviceInfo
        Public Sub New(address As BluetoothAddress)
        End Sub
        Public Property DeviceName As String
        Public Property DeviceAddress As BluetoothAddress
        Public Property Authenticated As Boolean
        Public Shared Sub DiscoverDevicesInRangeAsync(callback As Action(Of BluetoothDeviceInfo()), timeout As Integer)
        End Sub
    End Class
    Public Class BluetoothSecurity
        Public Shared Function PairRequest(address As BluetoothAddress, passkey As String) As Boolean
            Return False
        End Function
    End Class
    Public Class BluetoothClient
        Public Property ReceiveTimeout As Integer
        Public ReadOnly Property Connected As Boolean
        Public Sub Connect(address As BluetoothAddress)
        End Sub
        Public Sub Disconnect()
        End Sub
        Public Sub WriteByte(b As Byte)
        End Sub
        Public Function ReadByte() As Integer
            Return -1
        End Function
        Public Function Read(buffer() As Byte, count As Integer) As Boolean
            Return False
        End Function
        Public Function Send(buffer() As Byte, offset As Integer, count As Integer) As Boolean
            Return False
        End Function
    End Class
End Namespace
