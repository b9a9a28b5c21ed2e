Option Strict Off
Option Explicit On
''' <summary>
''' Custom units (System Units > Custom): the list indexes are the codes LoadScaleUnits reads under
''' SystemUnits 2. OK writes the four unit settings, Cancel leaves them.
''' </summary>
Friend Class frmCustomUnits
	Inherits System.Windows.Forms.Form

	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub

	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		TempUnits = Me.cboTemp.SelectedIndex
		AirboxUnits = Me.cboAirbox.SelectedIndex
		PressureUnits = Me.cboPressure.SelectedIndex
		LambdaUnits = Me.cboLambda.SelectedIndex
		Me.Close()
	End Sub

	Private Sub frmCustomUnits_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Me.cboTemp.SelectedIndex = TempUnits
		Me.cboAirbox.SelectedIndex = AirboxUnits
		Me.cboPressure.SelectedIndex = PressureUnits
		Me.cboLambda.SelectedIndex = LambdaUnits
	End Sub
End Class
