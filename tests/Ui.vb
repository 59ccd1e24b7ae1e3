<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the main window as a user would: it is the default instance that the program's start
''' shows, and dialogs are answered by a timer that finds them among the open forms.
''' </summary>
Module Ui

    Function Open() As Form1
        Dim main = Text_Encryptionator.My.MyProject.Forms.Form1
        main.Show()
        Return main
    End Function

    ''' <summary>
    ''' Runs click; reply acts once on each modal form it opens, after the timer's tick has returned,
    ''' since Mono fires no tick while one runs. Returns the first of those forms.
    ''' </summary>
    Function Answer(click As Action, reply As Action(Of Form)) As Form
        Dim seen As New List(Of Form)
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick,
                Sub()
                    Dim shown = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal)
                    If shown Is Nothing OrElse seen.Contains(shown) Then Return
                    seen.Add(shown)
                    shown.BeginInvoke(Sub() reply(shown))
                End Sub
            timer.Start()
            click()
        End Using
        Return seen.FirstOrDefault()
    End Function

    ''' <summary>The text of the message box that click shows, after pressing OK; Nothing when none.</summary>
    Function Message(click As Action) As String
        Dim box = Answer(click, Sub(f) Press(f, "OK"))
        If box Is Nothing Then Return Nothing
        Return MessageText(box)
    End Function

    Function MessageText(box As Form) As String
        Return CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
    End Function

    ''' <summary>
    ''' Answers the file dialog that click opens with path, or cancels it when path is Nothing; a
    ''' prompt to replace the file, or any other message, is answered OK. Returns the text of the
    ''' last message; Nothing when none.
    ''' </summary>
    Function ChooseFile(click As Action, path As String) As String
        Dim said As String = Nothing
        Dim dialog = Answer(click,
            Sub(f)
                Dim name = Controls(f).OfType(Of ComboBox).FirstOrDefault(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown)
                If name Is Nothing Then
                    said = MessageText(f)
                    Press(f, "OK")
                ElseIf path Is Nothing Then
                    Press(f, "Cancel")
                Else
                    name.Text = path
                    Press(f, If(f.Text.StartsWith("Save"), "Save", "Open"))
                End If
            End Sub)
        Assert.NotNull(dialog)
        Return said
    End Function

    Sub Press(form As Form, text As String)
        Controls(form).OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = text).PerformClick()
    End Sub

    Function Controls(parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(Controls(c)))
    End Function

    ''' <summary>A new file of that name and text, in a folder of its own.</summary>
    Function TempFile(name As String, text As String) As String
        Dim folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()))
        Dim file = Path.Combine(folder.FullName, name)
        IO.File.WriteAllText(file, text)
        Return file
    End Function
End Module

''' <summary>Each test gets the main window fresh and closes it after.</summary>
Public MustInherit Class MainWindowTest
    Implements IDisposable

    Protected ReadOnly Window As Form1 = Open()

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not Window.IsDisposed Then Window.Close()
    End Sub

    ''' <summary>Presses Encrypt or Decrypt on text and key, from an empty output box; returns the output.</summary>
    Protected Function Run(text As String, key As String) As String
        Window.RichTextBox1.Text = text
        Window.RichTextBox2.Text = key
        Window.RichTextBox3.Text = ""
        Window.Button1.PerformClick()
        Return Window.RichTextBox3.Text
    End Function
End Class
