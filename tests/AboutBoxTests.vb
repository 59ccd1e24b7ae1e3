''' <summary>
''' Checks that the window title carries the assembly version, and that the About box shows that
''' version each time it is opened and is disposed by OK.
''' </summary>
Public Class AboutBoxTests
    Inherits MainWindowTest

    <Fact>
    Public Sub TitleAndAboutBoxShowTheVersionEachTime()
        Dim version = "Version " & GetType(Form1).Assembly.GetName().Version.ToString()
        Assert.Equal("Lantetia Text Encryptionator [" & version & "]", Window.Text)
        For i = 1 To 2
            Window.AboutTextEncryptionatorToolStripMenuItem.PerformClick()
            ' Single also fails if an earlier box stayed open.
            Dim box = Application.OpenForms.OfType(Of AboutBox1).Single()
            Assert.True(box.Visible)
            Assert.Equal(version, box.LabelVersion.Text)
            box.OKButton.PerformClick()
            Assert.True(box.IsDisposed)
        Next
    End Sub
End Class
