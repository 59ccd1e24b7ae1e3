Public Class CipherRuleTests
    Inherits MainWindowTest

    <Fact>
    Public Sub CaseOfTextAndKeyDoesNotMatter()
        Assert.Equal("LXFOPVEFRNHR", Run("attack AT DAWN", "lemonLEMONle"))
        Window.RadioButton2.PerformClick()
        Assert.Equal("attackatdawn", Run("lxfopvEFRNHR", "LEMONlemonLE"))
    End Sub

    <Fact>
    Public Sub LettersWrapAroundTheAlphabet()
        Assert.Equal("ABZ", Run("ZYZ", "BDA"))
        Window.RadioButton2.PerformClick()
        Assert.Equal("zyz", Run("ABZ", "BDA"))
    End Sub

    <Fact>
    Public Sub SpacesDigitsAndListedPunctuationAreStrippedFromTextAndKey()
        Dim noise = " .,?!'1234567890-_=+"
        Assert.Equal("LXF", Run("a" & noise & "tt", "L" & noise & "EM"))
        Window.RadioButton2.PerformClick()
        Assert.Equal("att", Run(noise & "LXF", "LE" & noise & "M"))
    End Sub
End Class
