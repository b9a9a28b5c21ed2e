' USAC Monitor: a read-only view of the ECU's identity (ECUData) and of the live channels shown in
' the main window, which frmMDIForm.Timer1 keeps polling while this dialog is open.
Partial Friend Class frmUSAC
    Inherits System.Windows.Forms.Form

    Private Sub frmUSAC_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        For b As Integer = 0 To 1280
            If Channel(b).Enabled = True And Channel(b).Displayed = True Then
                With lvwChannels.Items.Add(Trim(Channel(b).Label))
                    .Tag = b
                    .SubItems.Add("")
                    .SubItems.Add(Trim(Channel(b).Units))
                End With
            End If
        Next b
        RefreshMonitor()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        RefreshMonitor()
    End Sub

    Private Sub RefreshMonitor()
        lblIdentity.Text = "ECU Type : " & GetECUType() & vbCrLf & "Serial # : " & ECUData.Number & vbCrLf &
            "Firmware : " & Format(ECUData.Firmware, "0.0") & vbCrLf & "Checksum : " & ECUData.CheckSum.ToString("X4") & "H" & vbCrLf &
            "Maximum RPM : " & ECUData.MaximumRPM & vbCrLf & "Status : " & ECUData.Status
        For Each Item As ListViewItem In lvwChannels.Items
            Item.SubItems(1).Text = FormatDecimal(Channel(Item.Tag).CalData)
        Next
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
