''' <summary>
''' Exercises the main window through the shared Window and the Ui helpers: cipher direction and
''' captions, validation messages, clear buttons, key generation, file open and save, drag and drop,
''' help messages and closing. Dialogs and message boxes are answered from a timer inside Answer, so
''' a click that opens one returns only after it is dismissed. Each file comes from TempFile in a
''' folder of its own, so no entry sees another's output.
''' </summary>
Public Class MainWindowTests
    Inherits MainWindowTest

    <Fact>
    Public Sub EncryptAddsTheKey()
        ' Spaces and the "!" are dropped from both, so the 12 letters of text meet 12 of key:
        ' A+L=L, t+E=X.
        Assert.Equal("LXFOPVEFRNHR", Run("Attack at dawn!", "LEMON LEMON LE"))
    End Sub

    <Fact>
    Public Sub DecryptSubtractsTheKeyAndRelabels()
        Window.RadioButton2.PerformClick()
        Assert.Equal({"Text To Be Decrypted:", "Key To Decrypt With:", "Decrypted Text:", "Decrypt"},
                     {Window.Label4.Text, Window.Label2.Text, Window.Label3.Text, Window.Button1.Text})
        Assert.Equal("attackatdawn", Run("LXFOPVEFRNHR", "LEMON LEMON LE"))
        Window.RadioButton1.PerformClick()
        Assert.Equal({"Text To Be Encrypted:", "Key To Encrypt With:", "Encrypted Text:", "Encrypt"},
                     {Window.Label4.Text, Window.Label2.Text, Window.Label3.Text, Window.Button1.Text})
    End Sub

    <Fact>
    Public Sub AnEmptyFieldOrAShortKeyIsReportedWithNoOutput()
        ' Each case is text, key and expected message; "K E Y!" strips to three letters against
        ' four in TEXT, hence the short-key report.
        For Each c In {({"", "KEY", "A field is empty."}), ({"TEXT", "", "A field is empty."}),
                       ({"TEXT", "K E Y!", "The key is shorter than the text."})}
            Assert.Equal(c(2), Message(Sub() Run(c(0), c(1))))
            ' Run empties the output box first, so this proves a refused run writes nothing.
            Assert.Equal("", Window.RichTextBox3.Text)
        Next
    End Sub

    <Fact>
    Public Sub ClearButtonsEmptyTheirBoxes()
        Dim boxes = {Window.RichTextBox1, Window.RichTextBox2, Window.RichTextBox3}
        ' Each clear button is paired with the index of the one box it should empty; the other two
        ' must keep their "x".
        For Each pair In {(Window.Button2, 0), (Window.Button3, 1), (Window.Button4, 2)}
            For Each box In boxes : box.Text = "x" : Next
            pair.Item1.PerformClick()
            Assert.Equal(boxes.Select(Function(b, i) If(i = pair.Item2, "", "x")), boxes.Select(Function(b) b.Text))
        Next
        ' Button8 must empty all three boxes at once.
        Window.Button8.PerformClick()
        Assert.All(boxes, Sub(b) Assert.Equal("", b.Text))
    End Sub

    <Fact>
    Public Sub GenerateKeyForInputAppendsALetterForEachCharacter()
        ' "Hi, you 2!" is ten characters with spaces and punctuation, so ten letters are appended,
        ' not five.
        Window.RichTextBox1.Text = "Hi, you 2!"
        For Each entry As Action In {Sub() Window.Button9.PerformClick(), Sub() Window.GenerateKeyForInputToolStripMenuItem.PerformClick()}
            Window.RichTextBox2.Text = "key"
            entry()
            Assert.Matches("^key[A-Z]{10}$", Window.RichTextBox2.Text)
        Next
    End Sub

    <Fact>
    Public Sub OpenEntriesLoadTheChosenFile()
        Dim entries = {(Sub() Window.Button6.PerformClick(), Window.RichTextBox1, "in.txt"),
                       (Sub() Window.OpenFileToolStripMenuItem.PerformClick(), Window.RichTextBox1, "in.txt"),
                       (Sub() Window.Button7.PerformClick(), Window.RichTextBox2, "a.key"),
                       (Sub() Window.OpenKeyToolStripMenuItem.PerformClick(), Window.RichTextBox2, "a.key")}
        For Each entry In entries
            entry.Item2.Text = "before"
            ' A cancelled dialog must leave the box untouched; a chosen file then replaces its
            ' text.
            ChooseFile(entry.Item1, Nothing)
            Assert.Equal("before", entry.Item2.Text)
            ChooseFile(entry.Item1, TempFile(entry.Item3, "from file"))
            Assert.Equal("from file", entry.Item2.Text)
        Next
    End Sub

    <Fact>
    Public Sub SaveEntriesAppendToTheChosenFileEachTimeOrReportAFailure()
        Dim entries = {(Sub() Window.Button5.PerformClick(), "out.txt", Window.RichTextBox3),
                       (Sub() Window.SaveFileToolStripMenuItem.PerformClick(), "out.txt", Window.RichTextBox3),
                       (Sub() Window.Button10.PerformClick(), "a.key", Window.RichTextBox2),
                       (Sub() Window.SaveKeyToolStripMenuItem.PerformClick(), "a.key", Window.RichTextBox2)}
        For Each entry In entries
            ' The file starts as "old ", and each save must append to it, giving "old first
            ' second".
            Dim file = TempFile(entry.Item2, "old ")
            ' Cancelling the save dialog shows no message, so ChooseFile returns Nothing.
            Assert.Null(ChooseFile(entry.Item1, Nothing))
            For Each saved In {"first ", "second"}
                entry.Item3.Text = saved
                ChooseFile(entry.Item1, file)
            Next
            ' Holding the file with FileShare.None makes this third save fail, which must report
            ' an error and leave the content unchanged.
            Using IO.File.Open(file, FileMode.Open, FileAccess.Read, FileShare.None)
                Assert.StartsWith("The file could not be saved.", ChooseFile(entry.Item1, file))
            End Using
            Assert.Equal("old first second", IO.File.ReadAllText(file))
        Next
    End Sub

    <Fact>
    Public Sub NewKeyFromFileReplacesTheKeyWithTheStrippedTextUnlessCancelled()
        Window.RichTextBox2.Text = "old"
        ' Spaces, digits, the comma and "!" are stripped, while the parentheses and "x" stay.
        ChooseFile(Sub() Window.NewKeyFromFileToolStripMenuItem.PerformClick(), TempFile("k.txt", "Go 2 it, now! (x)"))
        Assert.Equal("Goitnow(x)", Window.RichTextBox2.Text)
        Window.RichTextBox2.Text = "old"
        ChooseFile(Sub() Window.NewKeyFromFileToolStripMenuItem.PerformClick(), Nothing)
        Assert.Equal("old", Window.RichTextBox2.Text)
    End Sub

    <Fact>
    Public Sub DroppingAFileLoadsTheFirstOne()
        Dim first = TempFile("first.txt", "first")
        For Each box In {Window.RichTextBox1, Window.RichTextBox2}
            Assert.True(box.AllowDrop)
            ' Plain text must be refused at DragEnter, so Drag never raises the drop.
            Assert.Equal(DragDropEffects.None, Drag(box, New DataObject(DataFormats.Text, "words")))
            ' Of two dropped files, only the first is read.
            Assert.Equal(DragDropEffects.Copy, Drag(box, New DataObject(DataFormats.FileDrop, {first, TempFile("second.txt", "second")})))
            Assert.Equal("first", box.Text)
        Next
    End Sub

    ''' <summary>Raises DragEnter on box, and DragDrop when DragEnter accepts; returns the effect.</summary>
    Private Function Drag(box As Control, data As DataObject) As DragDropEffects
        ' The effect starts at None, so only the control's DragEnter handler can accept;
        ' OnDragEnter and OnDragDrop are protected, hence the reflection below.
        Dim e As New DragEventArgs(data, 0, 0, 0, DragDropEffects.All, DragDropEffects.None)
        Dim raise = Sub(name As String) GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {e})
        raise("OnDragEnter")
        If e.Effect <> DragDropEffects.None Then raise("OnDragDrop")
        Return e.Effect
    End Function

    <Fact>
    Public Sub HelpEntriesShowTheirMessages()
        ' Message presses OK on each box and returns its text; only the opening sentence and the
        ' quoted address are checked.
        Assert.StartsWith("This software encrypts only text, and only letters.", Message(Sub() Window.InformationToolStripMenuItem.PerformClick()))
        Assert.Contains("'http://www.lantetia.example/support/encryptionator'", Message(Sub() Window.OnlineHelpToolStripMenuItem.PerformClick()))
    End Sub

    <Fact>
    Public Sub ExitAndCloseCloseTheWindow()
        ' Open then returns the default instance again, a new window since the first was disposed,
        ' so Button11 is tried on a live form.
        Window.ExitToolStripMenuItem.PerformClick()
        Assert.True(Window.IsDisposed)
        Dim another = Open()
        another.Button11.PerformClick()
        Assert.True(another.IsDisposed)
    End Sub
End Class
