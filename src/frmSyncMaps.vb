''' <summary>
''' Asked by SaveECUMapOnDisk when the ECU map differs from the same-named map on disk. The choice goes
''' out in ReturnIndex: 0 replaces the disk map with the ECU map, 1 saves the ECU map under another
''' name, 2 opens another disk map; closing the window (Cancel, X) leaves -1, keeping the disk map.
''' </summary>
Friend Class frmSyncMaps
    Inherits System.Windows.Forms.Form

    Private Sub frmSyncMaps_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ReturnIndex = -1
    End Sub

    Private Sub cmdChoice_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdReplace.Click, cmdSaveAs.Click, cmdOpen.Click
        ReturnIndex = eventSender.Tag
        Me.Close()
    End Sub
End Class
