''' <summary>
''' Estimates horsepower and fuel flow for up to six nitrous jet sizes. On load, the jet sizes and
''' BSFC are restored from stored settings. Calculate turns each jet size into horsepower and fuel,
''' fills that row's boxes and sums the totals. The Close button writes the current inputs back to
''' the same settings keys before closing; Escape closes without saving.
''' </summary>
Public Class frmNitrous
    Const MAXKITS = 5
    ''' <summary>
    ''' Horsepower curve is hp = SLOPE * jet ^ EXPONENT; a 0.032 jet gives about 126664 * 0.002262 ≈
    ''' 287 hp.
    ''' </summary>
    Const SLOPE As Single = 126664
    Const EXPONENT As Single = 1.7697

    ''' <summary>
    ''' GetSetting falls back to its last argument when nothing is stored: BSFC 0.5, jets 1–4 at
    ''' 0.032, jets 5–6 at 0. The app, section and key names must match those written in
    ''' cmdClose_Click.
    ''' </summary>
    Private Sub frmNitrous_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim a As Single

        a = GetSetting("Power to Win 9.0", "Reports", "BSFC", 0.5)
        txtBSFC.Text = FormatDecimal(CSng(a))

        a = GetSetting("Power to Win 9.0", "Reports", "NOS_J1", 0.032)
        txtJet1.Text = FormatDecimal(CSng(a))

        a = GetSetting("Power to Win 9.0", "Reports", "NOS_J2", 0.032)
        txtJet2.Text = FormatDecimal(CSng(a))

        a = GetSetting("Power to Win 9.0", "Reports", "NOS_J3", 0.032)
        txtJet3.Text = FormatDecimal(CSng(a))

        a = GetSetting("Power to Win 9.0", "Reports", "NOS_J4", 0.032)
        txtJet4.Text = FormatDecimal(CSng(a))

        a = GetSetting("Power to Win 9.0", "Reports", "NOS_J5", 0)
        txtJet5.Text = FormatDecimal(CSng(a))

        a = GetSetting("Power to Win 9.0", "Reports", "NOS_J6", 0)
        txtJet6.Text = FormatDecimal(CSng(a))
    End Sub
    ''' <summary>
    ''' Enter goes through PerformClick so it runs the same code as clicking Calculate; the Tab and
    ''' arrow cases deliberately do nothing.
    ''' </summary>
    Private Sub Nitrous_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = e.KeyCode
        Select Case KeyCode
            Case Keys.Enter
                cmdCalculate.PerformClick()
            Case Keys.Tab
            Case Keys.Down
            Case Keys.Up
            Case Keys.Right
            Case Keys.Left
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub
    ''' <summary>
    ''' Val reads only the leading numeric part of each box, so blank or non-numeric text counts as
    ''' 0 and gives 0 hp and 0 fuel for that row.
    ''' </summary>
    Private Sub cmdCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCalculate.Click
        Dim BSFC, hp, fuel As Single
        Dim HPTotal As Single = 0
        Dim FuelTotal As Single = 0

        BSFC = Val(txtBSFC.Text)

        hp = Val(txtJet1.Text)
        hp = SLOPE * (hp ^ EXPONENT)
        ' Fuel is horsepower times BSFC; for example, 287 hp at 0.5 gives about 143.
        fuel = hp * BSFC
        txtHP1.Text = FormatDecimal(hp)
        txtFuel1.Text = FormatDecimal(fuel)
        HPTotal = HPTotal + hp
        FuelTotal = FuelTotal + fuel


        hp = Val(txtJet2.Text)
        hp = SLOPE * (hp ^ EXPONENT)
        fuel = hp * BSFC
        txtHP2.Text = FormatDecimal(hp)
        txtFuel2.Text = FormatDecimal(fuel)
        HPTotal = HPTotal + hp
        FuelTotal = FuelTotal + fuel

        hp = Val(txtJet3.Text)
        hp = SLOPE * (hp ^ EXPONENT)
        fuel = hp * BSFC
        txtHP3.Text = FormatDecimal(hp)
        txtFuel3.Text = FormatDecimal(fuel)
        HPTotal = HPTotal + hp
        FuelTotal = FuelTotal + fuel

        hp = Val(txtJet4.Text)
        hp = SLOPE * (hp ^ EXPONENT)
        fuel = hp * BSFC
        txtHP4.Text = FormatDecimal(hp)
        txtFuel4.Text = FormatDecimal(fuel)
        HPTotal = HPTotal + hp
        FuelTotal = FuelTotal + fuel

        hp = Val(txtJet5.Text)
        hp = SLOPE * (hp ^ EXPONENT)
        fuel = hp * BSFC
        txtHP5.Text = FormatDecimal(hp)
        txtFuel5.Text = FormatDecimal(fuel)
        HPTotal = HPTotal + hp
        FuelTotal = FuelTotal + fuel

        hp = Val(txtJet6.Text)
        hp = SLOPE * (hp ^ EXPONENT)
        fuel = hp * BSFC
        txtHP6.Text = FormatDecimal(hp)
        txtFuel6.Text = FormatDecimal(fuel)
        HPTotal = HPTotal + hp
        FuelTotal = FuelTotal + fuel

        ' Totals include every row, so rows left at 0 add nothing.
        txtHPTotal.Text = FormatDecimal(HPTotal)
        txtFuelTotal.Text = FormatDecimal(FuelTotal)

    End Sub

    ''' <summary>
    ''' Each value passes through Val before saving, so unparsable text is stored as "0" and reloads
    ''' as 0 next time.
    ''' </summary>
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Dim a As Single

        a = Val(txtBSFC.Text)
        SaveSetting("Power to Win 9.0", "Reports", "BSFC", CStr(a))

        a = Val(txtJet1.Text)
        SaveSetting("Power to Win 9.0", "Reports", "NOS_J1", CStr(a))

        a = Val(txtJet2.Text)
        SaveSetting("Power to Win 9.0", "Reports", "NOS_J2", CStr(a))

        a = Val(txtJet3.Text)
        SaveSetting("Power to Win 9.0", "Reports", "NOS_J3", CStr(a))

        a = Val(txtJet4.Text)
        SaveSetting("Power to Win 9.0", "Reports", "NOS_J4", CStr(a))

        a = Val(txtJet5.Text)
        SaveSetting("Power to Win 9.0", "Reports", "NOS_J5", CStr(a))

        a = Val(txtJet6.Text)
        SaveSetting("Power to Win 9.0", "Reports", "NOS_J6", CStr(a))
        Me.Close()

    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub
End Class
