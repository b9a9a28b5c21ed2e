' Turns two voltage/value pairs into a linear scale and offset that map a 10-bit reading of a 0–5
' V input to a value, and plots that line. The calculate handler parses the four text boxes into
' the shared x1, x2 (counts) and y1, y2 (values) fields, shows the slope and offset, then calls
' DrawCalGraph. DrawCalGraph first calls DrawCalGrid, which draws the axes and also sets
' XAxisScale and YAxisScale, so the grid must be drawn before any point is mapped to pixels.
' Escape closes the form through the cancel button.
Option Strict Off
Option Explicit On
Partial Public Class Calibrator
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Pixels per count and pixels per value unit; written only by DrawCalGrid and read by
	''' DrawCalGraph.
	''' </summary>
	Dim XAxisScale As Single
	Dim YAxisScale As Single
	
	''' <summary>
	''' Calibration points: x1 and x2 are voltages converted to counts, and y1 and y2 are the values
	''' they map to.
	''' </summary>
	Dim x1 As Single
	Dim x2 As Single
	Dim y1 As Single
	Dim y2 As Single
	
	''' <summary>
	''' Pixel margins around the plot area of the picture box, leaving room for the axis labels.
	''' </summary>
	Const LEFTLEGEND As Short = 50
	Const RIGHTLEGEND As Short = 40
	Const TOPLEGEND As Short = 35
	Const BOTTOMLEGEND As Short = 35
	
	''' <summary>
	''' Counts across the full 0–5 V range, used both for the voltage conversion and the x axis
	''' width.
	''' </summary>
	Const BITRESOLUTION As Short = 1024
	Const MaxBitPosition As Short = 1
	
	Private Sub Calibrator_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		' These defaults give counts 102.4 and 921.6, so Calculate yields slope 150/819.2 ≈ 0.1831
		' and offset 150 − 168.75 = −18.75.
		txtMIn.Text = "0.5"
		txtMax.Text = "4.5"
		txtV1.Text = "0.0"
		txtV2.Text = "150"
	End Sub
	
	Private Sub Calibrator_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = e.KeyCode
		Dim Shift As Short = e.KeyData \ &H10000
		
		
		' Only Escape acts; the other listed keys match a case with no action.
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Left
			Case System.Windows.Forms.Keys.Right
			Case System.Windows.Forms.Keys.Up
			Case System.Windows.Forms.Keys.Down
			Case System.Windows.Forms.Keys.Tab
			Case System.Windows.Forms.Keys.Return
			Case System.Windows.Forms.Keys.Escape
				cmdCancel.PerformClick()
		End Select
	End Sub
	
	Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub
	
	Private Sub cmdCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCalculate.Click
		On Error GoTo cmdCalculate_ClickError
		
		' Voltage divided by the 5 V full scale, times 1024 counts; 0.5 V gives 102.4. Val returns
		' 0 for text that does not start with a number.
		x1 = Val(txtMIn.Text) / 5 * 1024
		x2 = Val(txtMax.Text) / 5 * 1024
		
		y1 = Val(txtV1.Text)
		y2 = Val(txtV2.Text)
		
		Dim Slope As Single
		Dim Offset As Single
		
		' Equal voltages make x2 − x1 zero, and Single division then gives infinity or NaN rather
		' than raising an error.
		Slope = (y2 - y1) / (x2 - x1)
		' The offset is chosen so the line passes through (x2, y2), and therefore also through
		' (x1, y1).
		Offset = y2 - (Slope * x2)
		
		txtScale.Text = FormatDecimal(Slope)
		txtOffset.Text = FormatDecimal(Offset)
		
		DrawCalGraph()
		
		Exit Sub
		
cmdCalculate_ClickError: 
		MsgBox("Error calculating sacale and offset.", MsgBoxStyle.Exclamation, "Calibrator")
	End Sub
	
	Private Sub DrawCalGraph()
		' --------------------------------------------------------------------------------
		' Procedure : DrawCalGraph
		' DateTime  : 5/9/2005 13:13
		' Purpose   : calibration graph
		' --------------------------------------------------------------------------------
		
		On Error GoTo DrawCalGraphError
		
		Dim image As System.Drawing.Bitmap
		image = New System.Drawing.Bitmap(Me.picCalGraph.Width, Me.picCalGraph.Height)
		
		Dim g As System.Drawing.Graphics 'Graphics variable for creating the paint destination.
		g = System.Drawing.Graphics.FromImage(image)
		g.Clear(System.Drawing.Color.White)
		
		DrawCalGrid(g)
		
		Dim x As Integer
		Dim y As Integer
		
		x = CInt(LEFTLEGEND + x1 * XAxisScale)
		y = CInt(picCalGraph.Height - BOTTOMLEGEND - y1 * YAxisScale + y1 * YAxisScale)
		Dim x3 As Integer
		Dim y3 As Integer
		x3 = CInt(LEFTLEGEND + x2 * XAxisScale)
		' The y1 * YAxisScale term moves y1 onto the bottom axis, so y1 plots at the baseline and
		' y2 lands at TOPLEGEND whenever y1 and y2 differ.
		y3 = CInt(picCalGraph.Height - BOTTOMLEGEND - y2 * YAxisScale + y1 * YAxisScale)
		
		g.DrawLine(System.Drawing.Pens.Blue, x, y, x3, y3)
		
		x = CInt(LEFTLEGEND + XAxisScale * x1)
		y = CInt(picCalGraph.Height - BOTTOMLEGEND - YAxisScale * y1 + y1 * YAxisScale)
		' A 16-pixel cross marks each calibration point.
		g.DrawLine(System.Drawing.Pens.Blue, x - 8, y, x + 8, y)
		g.DrawLine(System.Drawing.Pens.Blue, x, y - 8, x, y + 8)
		
		x = CInt(LEFTLEGEND + XAxisScale * x2)
		y = CInt(picCalGraph.Height - BOTTOMLEGEND - YAxisScale * y2 + y1 * YAxisScale)
		g.DrawLine(System.Drawing.Pens.Blue, x - 8, y, x + 8, y)
		g.DrawLine(System.Drawing.Pens.Blue, x, y - 8, x, y + 8)
		
		' The picture box receives a copy of the bitmap, so the drawing bitmap can be disposed;
		' the old image is disposed only after it has been replaced.
		g.Dispose()
		Dim oldImage As System.Drawing.Image = Me.picCalGraph.Image
		Me.picCalGraph.Image = New System.Drawing.Bitmap(image)
		image.Dispose()
		If Not oldImage Is Nothing Then oldImage.Dispose()
		
		Exit Sub
		
DrawCalGraphError: 
		' On failure the picture box image is disposed and cleared, so no partial graph is left
		' showing.
		If Not g Is Nothing Then g.Dispose()
		If Not image Is Nothing Then image.Dispose()
		If Not Me.picCalGraph.Image Is Nothing Then Me.picCalGraph.Image.Dispose()
		Me.picCalGraph.Image = Nothing
		MsgBox("Error drawing calibration graph.", MsgBoxStyle.Exclamation, "Calibrator")
	End Sub
	
	Private Sub DrawCalGrid(ByRef g As System.Drawing.Graphics)
		' --------------------------------------------------------------------------------
		' Procedure : DrawCalGrid
		' DateTime  : 5/9/2005 12:57
		' Purpose   : calibration grid
		' --------------------------------------------------------------------------------
		
		On Error GoTo DrawCalGridError
		
		Dim i As Short
		Dim scrPos As Integer
		Dim Label As String
		Dim YStep As Single
		
		Dim XAxisStep As Single 'vertical steps
		Dim YAxisStep As Single 'horizontal steps
		
		Dim bm As Font
		bm = New Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular)
		' Pixels per count across the plot width.
		XAxisStep = CDbl(picCalGraph.Width - LEFTLEGEND - RIGHTLEGEND) / BITRESOLUTION
		
		
		' Thirty-two ticks of 32 counts each; every fourth tick is labelled in volts at 0.15625 V
		' per tick, so i = 4 gives 0.625 V. The last label is at i = 28 (4.375 V), and the 5 V end
		' has none.
		For i = 0 To 31
			scrPos = CInt(LEFTLEGEND + i * XAxisStep * BITRESOLUTION / 32)
			Dim X As Integer
			X = CInt(picCalGraph.Height - BOTTOMLEGEND + 9)
			' Labelled ticks get a full-height gridline; the others get a 5-pixel stub below the
			' axis.
			If (i Mod 4 = 0) Then
				Label = Format(0.15625 * i, "0.0")
				g.DrawString(Label, bm, System.Drawing.Brushes.Black, scrPos, X)
				g.DrawLine(System.Drawing.Pens.LightGray, scrPos, TOPLEGEND, scrPos, picCalGraph.Height - BOTTOMLEGEND + 8)
			Else
				g.DrawLine(System.Drawing.Pens.LightGray, scrPos, picCalGraph.Height - BOTTOMLEGEND, scrPos, picCalGraph.Height - BOTTOMLEGEND + 5)
			End If
		Next i
		
		Dim L As Integer
		L = CInt(picCalGraph.Width - RIGHTLEGEND)
		scrPos = CInt(picCalGraph.Height - BOTTOMLEGEND + 9)
		g.DrawString("(V)", bm, System.Drawing.Brushes.Black, L, scrPos)
		
		' The plot height is split into 50 value steps. With the defaults 0 to 150 each step is 3,
		' so every fifth step is labelled 0, 15, …, 135.
		YAxisStep = CDbl(picCalGraph.Height - BOTTOMLEGEND - TOPLEGEND) / 50
		YStep = CDbl(y2 - y1) / 50
		
		For i = 0 To 49
			scrPos = CInt(picCalGraph.Height - BOTTOMLEGEND - i * YAxisStep)
			L = 8
			If (i Mod 5 = 0) Then
				Label = CStr(y1 + i * YStep)
				g.DrawString(Label, bm, System.Drawing.Brushes.Black, L, scrPos - 12)
				g.DrawLine(System.Drawing.Pens.LightGray, LEFTLEGEND - 8, scrPos, picCalGraph.Width - RIGHTLEGEND, scrPos)
			Else
				g.DrawLine(System.Drawing.Pens.LightGray, LEFTLEGEND - 3, scrPos, LEFTLEGEND, scrPos)
			End If
		Next i
		
		' scrPos still holds the row of step 49, so the caption sits just above the top tick.
		Label = "value"
		g.DrawString(Label, bm, System.Drawing.Brushes.Black, 8, scrPos - 20)
		
		g.DrawLine(System.Drawing.Pens.Black, LEFTLEGEND, TOPLEGEND, LEFTLEGEND, picCalGraph.Height - BOTTOMLEGEND + 8)
		g.DrawLine(System.Drawing.Pens.Black, LEFTLEGEND - 8, picCalGraph.Height - BOTTOMLEGEND, picCalGraph.Width - RIGHTLEGEND, picCalGraph.Height - BOTTOMLEGEND)
		
		' The scales come from the same plot dimensions as the grid, which keeps the plotted
		' points aligned with the gridlines.
		XAxisScale = CDbl(picCalGraph.Width - LEFTLEGEND - RIGHTLEGEND) / BITRESOLUTION
		
		Dim Discr As Single
		Discr = y2 - y1
		' When y1 equals y2 the scale is 0, so every point plots on the bottom axis instead of
		' dividing by zero.
		If (Discr <> 0) Then
			YAxisScale = CDbl(picCalGraph.Height - BOTTOMLEGEND - TOPLEGEND) / Discr
		Else
			YAxisScale = 0
		End If
		
		bm.Dispose()
		Exit Sub
		
DrawCalGridError: 
		If Not bm Is Nothing Then bm.Dispose()
	End Sub
End Class
