' FTDI Settings: shows the USB serial adapter's latency timer, the registry value (FTDI_REGKEY) that
' frmMDIForm's Load checks against 8.
Partial Friend Class FTDI
    Inherits System.Windows.Forms.Form

    Private Sub FTDI_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Dim Latency As Object = My.Computer.Registry.GetValue(FTDI_REGKEY, "LatencyTimer", Nothing)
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
