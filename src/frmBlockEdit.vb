''' <summary>
''' A small modal editor that collects one number for an operation on a selected range of cells. On
''' load, the shared NumericFlag picks the prompt and limits: 0 is multiply (0.25 to 1.75, default
''' 1), 1 is fill (±32768) and 2 is offset (±1000). OK copies the value into the shared NumericValue
''' and closes, while Cancel or Escape closes without writing it.
''' </summary>
Friend Class frmBlockEdit
	Inherits System.Windows.Forms.Form
	
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		' Only this path writes NumericValue, so a cancelled dialog leaves the previous value in
		' place.
		NumericValue = NumericUpDown.Value
		Me.Close()
	End Sub

	Private Sub frmBlockEdit_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		' Only Escape does anything; the arrow, Enter and Tab cases are empty, so those keys get
		' no special handling from this form.
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Up
				
			Case System.Windows.Forms.Keys.Down
				
			Case System.Windows.Forms.Keys.Left
				
			Case System.Windows.Forms.Keys.Right
				
			Case System.Windows.Forms.Keys.Enter
				
			Case System.Windows.Forms.Keys.Tab
				
			Case System.Windows.Forms.Keys.Escape
				cmdCancel.PerformClick()
		End Select
	End Sub
	
	Private Sub frmBlockEdit_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Select Case NumericFlag
			Case 0 'Multiply
				lblDataIn.Text = "Multiply the selected range of cells by:"
                NumericUpDown.Increment = 0.01D
                NumericUpDown.Maximum = 1.75D
                NumericUpDown.Minimum = 0.25D
                NumericUpDown.Value = 1.0D
			Case 1 'Fill
				lblDataIn.Text = "Fill the selected range of cells with:"
                NumericUpDown.Increment = 0.01D
                NumericUpDown.Maximum = 32768D
                NumericUpDown.Minimum = -32768D
                NumericUpDown.Value = 0D
			Case 2 'Offset
				lblDataIn.Text = "Offset the selected range of cells by:"
				NumericUpDown.Increment = 0.01D
                NumericUpDown.Maximum = 1000D
                NumericUpDown.Minimum = -1000D
				NumericUpDown.Value = 0D
		End Select
		Me.ActiveControl = NumericUpDown
		' Highlights the number so typing replaces it; for a value of 0 with two decimal places, 1
		' + 2 + 1 = 4 characters are selected, covering the displayed "0.00".
		NumericUpDown.Select(0, NumericUpDown.Value.ToString.Length + NumericUpDown.DecimalPlaces + 1)
    End Sub
End Class
