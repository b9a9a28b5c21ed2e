Option Strict Off
Option Explicit On
''' <summary>
''' Lists the Bluetooth devices a scan found. OK returns the chosen row in ReturnIndex and its name in
''' ReturnString; Cancel or closing leaves ReturnIndex at -1.
''' </summary>
Friend Class frmDisplayDevices
    Inherits System.Windows.Forms.Form

    Private Sub frmDisplayDevices_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ReturnIndex = -1
        ReturnString = ""
    End Sub

    ''' <summary>
    ''' Fills the list. The scan's callback may come on another thread than the dialog's, so the call
    ''' is handed to the dialog's own thread.
    ''' </summary>
    Public Sub DisplayDevices(ByVal devices() As WinBluetoothClient.BluetoothDeviceInfo)
        Dim device As WinBluetoothClient.BluetoothDeviceInfo

        If Me.InvokeRequired Then
            Me.Invoke(New Action(Of WinBluetoothClient.BluetoothDeviceInfo())(AddressOf DisplayDevices), New Object() {devices})
            Exit Sub
        End If
        lvwDevices.Items.Clear()
        For Each device In devices
            With lvwDevices.Items.Add(device.DeviceName)
                .SubItems.Add(device.DeviceAddress.ToString("C"))
                .SubItems.Add(IIf(device.Authenticated, "Yes", "No"))
            End With
        Next
        lblStatus.Text = CStr(devices.Length) & " device(s) found"
        If lvwDevices.Items.Count > 0 Then lvwDevices.Items(0).Selected = True
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click, lvwDevices.DoubleClick
        If lvwDevices.SelectedItems.Count = 0 Then Exit Sub
        ReturnIndex = lvwDevices.SelectedItems(0).Index
        ReturnString = lvwDevices.SelectedItems(0).Text
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        ReturnIndex = -1
        Me.Close()
    End Sub
End Class
