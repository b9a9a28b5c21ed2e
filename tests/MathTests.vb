Public Class MathTests
    ' Writes the definition files to a temp MathDirectory and runs the start-up order of
    ' frmMDIForm_Load. Channels 250 (TEST SPEED) and 251 (TEST PRESSURE) stand for live inputs.
    Private Sub LoadMath(ByVal Channels As String)
        Dim dir As String = Path.Combine(Path.GetTempPath(), "i7-math-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        File.WriteAllText(Path.Combine(dir, "CHANNELS.TXT"), "[Math Channels]" & vbCrLf & Channels)
        File.WriteAllText(Path.Combine(dir, "CONSTANTS.TXT"), "[Math Constants]" & vbCrLf & "K = 2" & vbCrLf & "FUEL GAIN = 10" & vbCrLf)
        MathDirectory = dir
        Display.Channel(250).Label = "TEST SPEED"
        Display.Channel(251).Label = "TEST PRESSURE"
        Display.Channel(250).Enabled = True
        Display.Channel(251).Enabled = True
        Display.Channel(250).CalData = 3000
        Display.Channel(251).CalData = 40
        LoadMathChannels()
        ReDim MathFn(MathChannels)
        For i = 0 To MathChannels
            MathFn(i).Initialize()
        Next
        LoadMathConstants()
        ProcessMathStrings()
        ConvertMathStrings()
        EnableMathChannels()
        Directory.Delete(dir, True)
    End Sub

    Private Function Value(ByVal b As Short) As Single
        Dim id As Short = CalibrateMathValue(b)
        Assert.Equal(b, id)
        Return MathCV(id)
    End Function

    <Fact>
    Public Sub PrecedenceAndParenthesesOverChannelsAndConstants()
        LoadMath("SUM = 2 + 3 * 4 ^ 2, x" & vbCrLf &
                 "LEFT = 10 - 4 + 2 + 8 / 4 * 2" & vbCrLf &
                 "FUEL SUM = (TEST_SPEED + TEST_PRESSURE) / (K + FUEL_GAIN / 5), kPa, 0, 5000" & vbCrLf &
                 "TWICE = FUEL_SUM * K" & vbCrLf)
        Assert.Equal(4, MathChannels)
        Assert.Equal(50.0F, Value(0))
        Assert.Equal(12.0F, Value(1))
        Assert.Equal(760.0F, Value(2))
        Assert.Equal("kPa", Display.Channel(1026).Units)
        Assert.Equal(5000.0F, Display.Channel(1026).UpperLimit)
        Assert.True(Display.Channel(1026).Enabled)
        Display.Channel(251).CalData = 60
        Display.CalibrateMathChannels()
        Assert.Equal(765.0F, Display.Channel(1026).CalData)
        Assert.Equal(1530.0F, Display.Channel(1027).CalData)
    End Sub

    <Fact>
    Public Sub ComparisonsAndLogicGiveOneOrZero()
        LoadMath("A = TEST_SPEED > 2000 & TEST_PRESSURE <= 40" & vbCrLf &
                 "B = TEST_SPEED + 1 >= 3002 | TEST_PRESSURE != 40" & vbCrLf &
                 "C = (1 = 1) # (K < 3)" & vbCrLf &
                 "D = 7 % 4" & vbCrLf)
        Assert.Equal(1.0F, Value(0))
        Assert.Equal(0.0F, Value(1))
        Assert.Equal(0.0F, Value(2))
        Assert.Equal(3.0F, Value(3))
    End Sub

    <Fact>
    Public Sub UnknownNameOrUnbalancedFormulaIsReportedAndDisabled()
        LoadMath("GOOD = TEST_SPEED / K" & vbCrLf &
                 "TYPO = TEST_SPEEDO + 1" & vbCrLf &
                 "OPEN = (TEST_SPEED + 1" & vbCrLf &
                 "GAP = TEST_SPEED * / 2" & vbCrLf)
        Assert.Equal(4, MathChannels)
        Assert.True(Display.Channel(1024).Enabled)
        For b As Short = 1 To 3
            Assert.False(Display.Channel(1024 + b).Enabled)
            Assert.Equal(-1S, CalibrateMathValue(b))
        Next
        Dim msgs = String.Join("|", talneNor.My.MyProject.Forms.frmMDIForm.lstMessages.Items.Cast(Of String)())
        Assert.Contains(">Math channel TYPO disabled: unknown name TEST_SPEEDO", msgs)
        Assert.Contains(">Math channel OPEN disabled", msgs)
        Assert.Contains(">Math channel GAP disabled", msgs)
        Assert.Equal(1500.0F, Value(0))
    End Sub

    <Fact>
    Public Sub DivisionByZeroReturnsMinusOne()
        LoadMath("RATIO = TEST_PRESSURE / (TEST_SPEED - 3000)" & vbCrLf)
        Assert.Equal(-1S, CalibrateMathValue(0))
        Display.Channel(250).CalData = 3010
        Assert.Equal(4.0F, Value(0))
    End Sub
End Class
