' Discovers nearby Bluetooth devices, connects the shared client to one whose name contains
' DeviceName, and then exchanges single bytes with it. Auto scanning hands discovery results to
' AutoDiscoveredDevices, which looks for an already paired device named with "EFI" through
' TryToReconnect. Manual scanning fills FoundDevices and the device dialog, then TryToConnect
' pairs the chosen device if needed before connecting. Both paths enable frmMDIForm.BTimer once
' they finish. After a connection, SendBTControlChr and WaitforAcknowledge run a one-byte command
' and one-byte reply exchange over client, recording failures in ECUData.Errors.
Imports WinBluetoothClient
Module Bluetooth
    ''' <summary>
    ''' Shared by every routine here, so a connection made by either scan path is the one that later
    ''' sends and reads bytes and that DisconnectSocket closes.
    ''' </summary>
    Public client As New WinBluetoothClient.BluetoothClient
    ''' <summary>
    ''' Set only by ManualDiscoveredDevices and read by ManualScanForBTDevices after the device
    ''' dialog closes.
    ''' </summary>
    Public FoundDevices() As BluetoothDeviceInfo
    Public DeviceName As String


    Public Sub AutoScanForBTDevices()
        Dim message As String

        message = "---"
        frmMDIForm.lstMessages.Items.Add(message)
        ' Pointing TopIndex at the last item scrolls the message list so the newest line stays
        ' visible; every log step in this module repeats this pair.
        frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1

        message = ">Scanning for Devices ....."
        frmMDIForm.lstMessages.Items.Add(message)
        frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1

        'Begin searching for Bluetooth devices
        BluetoothDeviceInfo.DiscoverDevicesInRangeAsync(AddressOf AutoDiscoveredDevices, 5)
    End Sub

    Private Sub AutoDiscoveredDevices(ByVal devices() As BluetoothDeviceInfo)
        Dim deviceNumber As Integer
        Dim device As BluetoothDeviceInfo
        Dim message As String

        deviceNumber = 0
        For Each device In devices
            deviceNumber += 1
            message = ">Device found: " & device.DeviceName
            frmMDIForm.lstMessages.Items.Add(message)
            frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1
        Next

        ' A fixed search string, so TryToReconnect matches any device whose name contains it.
        DeviceName = "EFI"
        TryToReconnect(devices)
        ' The timer is enabled whether or not the connection attempt succeeded.
        frmMDIForm.BTimer.Enabled = True
    End Sub


    Private Sub TryToReconnect(ByVal devices() As BluetoothDeviceInfo)
        Dim message As String
        Dim device As BluetoothDeviceInfo
        Dim DeviceAddress As BluetoothAddress
        Dim MatchedDevice As BluetoothDeviceInfo
        Dim EndPoint As BluetoothEndPoint

        MatchedDevice = Nothing
        client.ReceiveTimeout = 2000
        For Each device In devices
            ' Contains is case-sensitive, and the first matching device that is already paired is
            ' the only one tried; unpaired matches are skipped here because pairing needs the
            ' user's code.
            If device.DeviceName.Contains(DeviceName) Then
                ' we found it
                If device.Authenticated Then
                    'found it and authenticated.   Do we need to verify that we can connect?  Should be good enough!
                    For retry As Integer = 1 To 5
                        Try
                            message = ">Connecting to: " & device.DeviceName & " - (" & device.DeviceAddress.ToString & ")"
                            frmMDIForm.lstMessages.Items.Add(message)
                            frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1
                            System.Threading.Thread.Sleep(500)
                            client.Connect(device.DeviceAddress)
                            If client.Connected Then
                                ClientConnected = True
                                Exit For
                            End If
                        Catch ex As Exception
                            ClientConnected = False
                            message = ">Error: " & ex.Message
                            frmMDIForm.lstMessages.Items.Add(message)
                            frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1
                            System.Threading.Thread.Sleep(1000)
                        End Try
                    Next
                    ' Stops scanning after the first paired match whether or not it connected.
                    Exit For
                End If
            End If
        Next device
    End Sub


    Public Sub ManualScanForBTDevices()
        Dim message As String

        message = "---"
        frmMDIForm.lstMessages.Items.Add(message)
        frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1

        message = ">Searching for Devices ....."
        frmMDIForm.lstMessages.Items.Add(message)
        frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1

        'Begin searching for Bluetooth devices
        BluetoothDeviceInfo.DiscoverDevicesInRangeAsync(AddressOf ManualDiscoveredDevices, 5)

        ' Discovery is started before the modal dialog is shown so that ManualDiscoveredDevices
        ' can fill the dialog's list, and ReturnIndex of -1 means nothing was chosen.
        If frmDisplayDevices.ShowDialog = Windows.Forms.DialogResult.OK Then
            If ReturnIndex <> -1 Then
                DeviceName = ReturnString
                ' Matches by the chosen name against FoundDevices rather than by list position.
                TryToConnect(FoundDevices)
            End If
        End If
        frmMDIForm.BTimer.Enabled = True
    End Sub


    Private Sub ManualDiscoveredDevices(ByVal devices() As BluetoothDeviceInfo)
        ' Kept so the later connect step can search the same array the user chose from.
        FoundDevices = devices
        frmDisplayDevices.DisplayDevices(devices)
    End Sub


    Private Sub TryToConnect(ByVal devices() As BluetoothDeviceInfo)
        Dim message As String
        Dim passkey As String = ""
        Dim device As BluetoothDeviceInfo
        Dim DeviceAddress As BluetoothAddress
        Dim MatchedDevice As BluetoothDeviceInfo
        Dim EndPoint As BluetoothEndPoint

        MatchedDevice = Nothing
        client.ReceiveTimeout = 2000
        For Each device In devices
            If device.DeviceAddress.ToString("C") = device.DeviceName Then
            End If
            If device.DeviceName.Contains(DeviceName) Then
                ' we found it
                message = ">Authenticating connection to: " & device.DeviceName & " - (" & device.DeviceAddress.ToString & ")"
                frmMDIForm.lstMessages.Items.Add(message)
                frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1
                ' An unpaired match needs a pairing code; Cancel on that dialog abandons the whole
                ' connect, and a failed pairing ends it as well.
                If Not device.Authenticated Then
                    'we found it, but have never connected
                    If frmEnterPairCode.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                        Return
                    End If
                    passkey = NumericText
                    If BluetoothSecurity.PairRequest(device.DeviceAddress, passkey) Then
                        System.Threading.Thread.Sleep(1000)
                        ' After a one-second wait, a fresh BluetoothDeviceInfo is built from the
                        ' address so the pairing result is read again rather than taken from the
                        ' stale discovery entry. The loop then keeps scanning, so a later matching
                        ' device can still replace MatchedDevice.
                        MatchedDevice = New BluetoothDeviceInfo(device.DeviceAddress)
                        If Not MatchedDevice.Authenticated Then
                            message = ">Authentication failed"
                            frmMDIForm.lstMessages.Items.Add(message)
                            frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1
                            Exit Sub
                        End If
                    Else
                        message = ">Authentication failed"
                        frmMDIForm.lstMessages.Items.Add(message)
                        frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1
                        Exit Sub
                    End If
                Else
                    ' An already paired match is taken at once and the search stops.
                    MatchedDevice = device
                    Exit For
                End If
            End If
        Next device

        If MatchedDevice Is Nothing Then
            ' something is wrong
            message = ">No device found in range"
            frmMDIForm.lstMessages.Items.Add(message)
            frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1
        Else
            For retry As Integer = 1 To 5
                Try
                    message = ">Connecting to: " & MatchedDevice.DeviceName & " - (" & MatchedDevice.DeviceAddress.ToString & ")"
                    frmMDIForm.lstMessages.Items.Add(message)
                    frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1
                    System.Threading.Thread.Sleep(500)
                    client.Connect(MatchedDevice.DeviceAddress)
                    If client.Connected Then
                        ClientConnected = True
                        Exit For
                    End If
                Catch ex As Exception
                    ClientConnected = False
                    message = ">Error: " & ex.Message
                    frmMDIForm.lstMessages.Items.Add(message)
                    frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1
                    System.Threading.Thread.Sleep(1000)
                End Try
            Next
            ' Reached after all five attempts end without a connection.
            If Not client.Connected Then
                message = ">Maximum retries to connect exceeded"
                frmMDIForm.lstMessages.Items.Add(message)
                frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1
            Else
            End If
        End If


    End Sub


    Public Sub DisconnectSocket()
        client.Disconnect()
        ClientConnected = False
        ' Callbacks.txt is overwritten with the log line before it is added to the list.
        Callbacks.txt = ">Disconnecting Device"
        frmMDIForm.lstMessages.Items.Add(Callbacks.txt)
        frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1
    End Sub


    ''' <summary>
    ''' Sends one byte and returns True only when the reply is the "!" acknowledgement; otherwise
    ''' the function ends without a Return and gives the Boolean default False.
    ''' </summary>
    Public Function SendBTControlChr(ByVal chr As Char) As Boolean
        Dim retry As Short
        Dim retry2 As Boolean

        retry2 = False
        If CStr(chr) = "$" Then
            ' "$" is never sent as itself; it goes out as ">".
            chr = ">"
        End If
        ' Convert.ToByte raises OverflowException for characters above code 255.
        client.WriteByte(Convert.ToByte(chr))

        retry2 = WaitforAcknowledge()
        If retry2 = True Then
            Return True
        End If
    End Function

    ''' <summary>
    ''' Declared without a type, so it returns an Object holding a Boolean, which SendBTControlChr
    ''' compares with True.
    ''' </summary>
    Public Function WaitforAcknowledge()
        Dim buf As String = ""
        Dim retData As Object = Nothing
        Dim readdata As String
        Dim s As String

        retData = False
        Try
            ' Reads exactly one byte as the reply.
            buf = CStr(Chr(client.ReadByte)) 'ARDUINO
            s = buf
            Select Case s
                Case "!"
                    retData = True
                Case "*"
                    ECUData.Errors = "FAILED"
                Case "%"
                    ECUData.Errors = "ILLEGAL"
                Case "?"
                    ECUData.Errors = "SYNC"
                Case ""
                    ECUData.Errors = "NO REPLY"
                Case Else
                    ' Any unexpected reply byte is stored as the error text itself.
                    ECUData.Errors = buf
            End Select
        Catch sckEx As System.Net.Sockets.SocketException
            readdata = sckEx.Message
        End Try
        Return retData
    End Function


    ''' <summary>
    ''' Adds num + 1 bytes starting at buffer(1), skipping buffer(0), and keeps the low byte of the
    ''' sum; for example num = 2 with buffer(1..3) = 10, 20, 250 gives 280 Mod 256 = 24. Any error,
    ''' such as an index past the end, returns 0.
    ''' </summary>
    Function CalcBTChecksum(ByRef num As Integer, ByVal buffer() As Byte) As Byte
        On Error GoTo EndF
        Dim total As Integer
        Dim i As Short

        total = 0
        For i = 0 To num
            total = total + buffer(i + 1)
        Next i
        CalcBTChecksum = CByte(total Mod 256)
        Exit Function
EndF:
        Return 0
    End Function
End Module
