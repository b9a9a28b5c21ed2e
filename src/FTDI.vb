' FTDI Settings: shows the USB serial adapter's latency timer, the registry value that frmMDIForm's
' Load checks against 8.
Partial Friend Class FTDI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The LatencyTimer of the first FTDI adapter that is not set to 8, else of the last one found;
    ''' Nothing when no adapter has the setting.
    ''' </summary>
    Public Shared Function ReadLatencyTimer() As Object
        Dim Latency As Object = Nothing
        Dim FtdiKey As Microsoft.Win32.RegistryKey = My.Computer.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Enum\FTDIBUS")
        If FtdiKey IsNot Nothing Then
            For Each sKey As String In FtdiKey.GetSubKeyNames()
                If sKey.StartsWith("VID_0403+PID_6001+") AndAlso (Latency Is Nothing OrElse Latency = 8) Then
                    Latency = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Enum\FTDIBUS\" & sKey & "\0000\Device Parameters", "LatencyTimer", Nothing)
                End If
            Next
            FtdiKey.Close()
        End If
        Return Latency
    End Function

    Private Sub FTDI_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Dim Latency As Object = ReadLatencyTimer()
        If Latency Is Nothing Then
            lblLatency.Text = "No latency timer setting was found for the USB serial adapter on this computer."
        ElseIf Latency <> 8 Then
            lblLatency.Text = "Latency Timer : " & Latency & " ms. Set it to 8 in the Device Manager (USB Serial Port, Port Settings, Advanced, BM Options)."
        Else
            lblLatency.Text = "Latency Timer : " & Latency & " ms"
        End If
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
