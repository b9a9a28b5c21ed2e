' Math channels: text formulas over other channels, compiled at start and evaluated on each poll.
Public Module modMath
    Public Structure MathFnRecord
        Public Sub Initialize()
        End Sub
    End Structure

    Public MathChannels As Short = 0
    Public MathFn() As MathFnRecord
    Public MathCV(256) As Single

    Public Sub LoadMathChannels()
    End Sub
    Public Sub LoadMathConstants()
    End Sub
    Public Sub ProcessMathStrings()
    End Sub
    Public Sub ConvertMathStrings()
    End Sub
    Public Sub EnableMathChannels()
    End Sub
    Public Function CalibrateMathValue(ByVal b As Short) As Short
        Return -1
    End Function
End Module
