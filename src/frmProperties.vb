Option Strict Off
Option Explicit On
''' <summary>
''' Properties of the current map file (ReturnString) and the ECU: the same list that
''' MapFolder.ShowProperties builds in the folder grid.
''' </summary>
Friend Class frmProperties
	Inherits System.Windows.Forms.Form

	Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
		Me.Close()
	End Sub

	Private Sub frmProperties_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Me.Text = "Properties - " & ExtractName(ReturnString)
		MapFolder.ShowProperties(Me.DGProperties)
	End Sub
End Class
