''' <summary>
''' Turns air temperature in °F, relative humidity in percent and barometric pressure in inHg into
''' vapor pressure, dry-air pressure, dew point, a correction factor, density altitude and water
''' vapor density. Load fills the inputs from SetupData.Weather, which stores values as hundredths.
''' Calculate writes the results into text boxes. Close stores inputs and results back, scaled by
''' 100 except density altitude.
''' </summary>
Public Class DensityAltitude

    Private Sub cmdCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCalculate.Click
        ' Any runtime error jumps to the empty handler, so boxes written before the error keep
        ' their new values and the rest stay unchanged.
        On Error GoTo ErrorHandler

        Dim Ta As Single
        Dim Pa As Single
        Dim Pw As Single
        Dim Pd As Single
        Dim Es As Single
        Dim H As Single
        Dim Tdf As Single
        Dim Tk As Single
        Dim Tr As Single
        Dim lDensity As Single
        Dim WaterMass As Single
        Dim Volume As Single
        Dim WaterGrains As Single

        Ta = Val(txtAirTemp.Text)
        ' Tk holds Celsius, not Kelvin; 59 °F gives 15.
        Tk = ((Ta - 32) / 1.8)

        Pa = Val(txtPa.Text)

        ' Magnus formula for saturation vapor pressure in hPa, then converted to inHg: at 15 °C,
        ' H≈0.446 and Es≈17.05 hPa≈0.504 inHg.
        H = 7.5 * Tk / (237.3 + Tk)
        Es = 6.1078 * 10 ^ H
        Es = Es / 33.864
        Pw = Val(txtHumidity.Text)
        Pd = Es * Pw / 100
        Pd = Pa - Pd

        'Dew Point Temp
        Tdf = Pw * Es / 100 * 33.864
        ' Inverts the Magnus formula on the actual vapor pressure in hPa to get dew point in °C.
        Tr = (-430.22 + (237.7 * Math.Log(Tdf))) / (-Math.Log(Tdf) + 19.08)
        Tr = Tr * 1.8 + 32

        txtVaporPressure.Text = FormatDecimal(Es * Pw / 100)
        txtDryAirPressure.Text = FormatDecimal(Pd)

        txtDewPoint.Text = FormatDecimal(Tr)

        'Corr Factor
        Dim Corr As Single

        ' Square root of absolute temperature over 289 K, times 29.92 inHg over dry-air pressure.
        Corr = ((Tk + 273) / 289) ^ 0.5
        Corr = Corr * 29.92 / Pd

        txtCorr.Text = FormatDecimal(Corr)

        'Density
        lDensity = (17.326 * Pa / (Ta + 459)) ^ 0.235
        lDensity = (1 - lDensity) * 145442.16
        txtDensity.Text = FormatDecimal(lDensity)

        ' Vapor pressure in Pa divided by 461.5 times temperature in K gives kg/m³, which is then
        ' converted to g/m³.
        WaterMass = Tdf * 100
        Volume = WaterMass / (461.5 * (Tk + 273))

        Volume = Volume * 1000

        txtWater.Text = FormatDecimal(Volume)

        Exit Sub
ErrorHandler:

    End Sub

    Private Sub DensityAltitude_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            ' Escape closes without storing anything back.
            Case Keys.Left, Keys.Right, Keys.Up, Keys.Down, Keys.Tab, Keys.Return
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub

    Private Sub DensityAltitude_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtAirTemp.Text = SetupData.Weather.Temperature / 100.0
        txtHumidity.Text = SetupData.Weather.Humidity / 100.0
        txtPa.Text = SetupData.Weather.Barometer / 100.0
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        SetupData.Weather.Temperature = Val(txtAirTemp.Text) * 100.0
        SetupData.Weather.Humidity = Val(txtHumidity.Text) * 100.0
        SetupData.Weather.Barometer = Val(txtPa.Text) * 100.0
        SetupData.Weather.VaporPressure = Val(txtVaporPressure.Text) * 100.0
        SetupData.Weather.DryAir = Val(txtDryAirPressure.Text) * 100.0
        SetupData.Weather.DewPoint = Val(txtDewPoint.Text) * 100.0
        SetupData.Weather.WaterGrains = Val(txtWater.Text) * 100.0
        SetupData.Weather.Correction = Val(txtCorr.Text) * 100.0
        SetupData.Weather.DensityAltitude = Val(txtDensity.Text)
        Me.Close()
    End Sub
End Class
