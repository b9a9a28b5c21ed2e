Public Class BuildTests
    <Fact>
    Public Sub HexFormatPadsToDigits()
        Assert.Equal("00FF", HexFormat(255, 4))
    End Sub
End Class
