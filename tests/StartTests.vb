''' <summary>
''' Starts the built program under mono and asks xdotool for the window title every half second, for
''' up to 60 tries, until one titled with the assembly version appears; the process is killed
''' whatever the outcome.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub ProgramOpensMainWindowTitledWithVersion()
        Dim exe = New Uri(GetType(Form1).Assembly.CodeBase).LocalPath
        Dim expected = "Lantetia Text Encryptionator [Version " & GetType(Form1).Assembly.GetName().Version.ToString() & "]"
        Using program = Process.Start("mono", """" & exe & """")
            Try
                Dim title = ""
                ' About thirty seconds in all before the assertion fails.
                For i = 1 To 60
                    Threading.Thread.Sleep(500)
                    Dim search = Process.Start(New ProcessStartInfo("xdotool", "search --name ""^Lantetia Text Encryptionator"" getwindowname") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                    title = search.StandardOutput.ReadToEnd().Trim()
                    search.WaitForExit()
                    If title = expected Then Exit For
                Next
                Assert.Equal(expected, title)
            Finally
                program.Kill()
            End Try
        End Using
    End Sub
End Class
