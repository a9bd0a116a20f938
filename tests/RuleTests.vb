''' <summary>
''' Runs the path, marker and encoding helpers on fixed strings, with no forms or registry.
''' </summary>
Public Class RuleTests

    <Fact>
    Public Sub GetFilePathKeepsAllUpToTheLastBackslash()
        Dim lobjText As New TextParser
        Assert.Equal("C:\web\", lobjText.GetFilePath("C:\web\page.html"))
        Assert.Equal("", lobjText.GetFilePath("page.html"))
    End Sub

    <Fact>
    Public Sub GetFileNameDropsThePath()
        Dim lobjText As New TextParser
        Assert.Equal("page.html", lobjText.GetFileName("C:\web\page.html"))
        Assert.Equal("page.html", lobjText.GetFileName("page.html"))
    End Sub

    <Fact>
    Public Sub GetMiddleTextFindsTheTextBetweenTwoMarks()
        Dim lobjText As New TextParser
        ' The closing mark matches whatever its case.
        Assert.Equal("1", lobjText.GetMiddleText("<REGCODE>", "</REGCODE>", "<BODY><REGCODE>1</regcode></BODY>"))
        Assert.Equal("", lobjText.GetMiddleText("<REGCODE>", "</REGCODE>", "<BODY>The page cannot be displayed.</BODY>"))
        ' An opening mark with no closing one counts as not found.
        Assert.Equal("", lobjText.GetMiddleText("<REGCODE>", "</REGCODE>", "<BODY><REGCODE>1</BODY>"))
    End Sub

    <Fact>
    Public Sub EncodeTextGivesTwoHexDigitsEachCharacter()
        ' A is 41, @ is 40 and tab is 09 in hex: each character becomes a percent sign and two
        ' uppercase digits.
        Assert.Equal("%41%40%09", New Encoder().EncodeText("A@" & vbTab))
    End Sub

    <Fact>
    Public Sub CheckCodeIsRefusedByTheLicenceServer()
        Assert.False(New Register().CheckCode("ABC-123"))
    End Sub

End Class
