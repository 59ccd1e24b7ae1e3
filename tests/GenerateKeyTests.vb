''' <summary>
''' Opens Dialog1 from each key-generation entry, sets its length and presses a button; OK must
''' append exactly that many capital letters to the key, and Cancel must leave the key as it was.
''' </summary>
Public Class GenerateKeyTests
    Inherits MainWindowTest

    Private Sub ChooseLength(click As Action, length As Integer, button As String)
        Dim dialog = Answer(click,
            Sub(f)
                DirectCast(f, Dialog1).NumericUpDown1.Value = length
                Press(f, button)
            End Sub)
        ' Fails if the click opened no Dialog1.
        Assert.IsType(Of Dialog1)(dialog)
    End Sub

    <Fact>
    Public Sub EachEntryAppendsTheChosenNumberOfLetters()
        Dim entries As Action() = {
            Sub() Window.Button12.PerformClick(),
            Sub() Window.GenerateKeyToolStripMenuItem.PerformClick(),
            Sub() Window.GenerateNewKeyToolStripMenuItem.PerformClick()}
        Dim length = 10
        For Each entry In entries
            Window.RichTextBox2.Text = "key"
            ' Each entry gets its own length, 11, 12 then 13, so the match proves the dialog's
            ' value was used.
            length += 1
            ChooseLength(entry, length, "OK")
            Assert.Matches("^key[A-Z]{" & length & "}$", Window.RichTextBox2.Text)
        Next
    End Sub

    <Fact>
    Public Sub CancelLeavesTheKey()
        Window.RichTextBox2.Text = "key"
        ChooseLength(Sub() Window.Button12.PerformClick(), 5, "Cancel")
        Assert.Equal("key", Window.RichTextBox2.Text)
    End Sub
End Class
