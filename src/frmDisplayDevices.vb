Friend Class frmDisplayDevices
    Inherits System.Windows.Forms.Form

    Public Sub DisplayDevices(ByVal devices() As WinBluetoothClient.BluetoothDeviceInfo)
    End Sub
End Class
