Public Class CipherRuleTests
    Inherits MainWindowTest

    ''' <summary>
    ''' In both directions: case is ignored, letters wrap past Z and below A, and spaces, digits,
    ''' punctuation, line breaks and accented letters are stripped from text and key alike.
    ''' </summary>
    <Theory>
    <InlineData(False, "attack AT DAWN", "lemonLEMONle", "LXFOPVEFRNHR")>
    <InlineData(True, "lxfopvEFRNHR", "LEMONlemonLE", "attackatdawn")>
    <InlineData(False, "ZYZ", "BDA", "ABZ")>
    <InlineData(True, "ABZ", "BDA", "zyz")>
    <InlineData(False, "a .,?!'1234567890-_=+tt", "L .,?!'1234567890-_=+EM", "LXF")>
    <InlineData(True, " .,?!'1234567890-_=+LXF", "LE .,?!'1234567890-_=+M", "att")>
    <InlineData(False, "a:é" & vbLf & "bc", "B""" & vbLf & "B(B)", "BCD")>
    Public Sub LettersAreShiftedByTheKey(decrypt As Boolean, text As String, key As String, expected As String)
        If decrypt Then Window.RadioButton2.PerformClick()
        Assert.Equal(expected, Run(text, key))
    End Sub
End Class
