' Runs a letter-only one-time-pad tool behind a Windows form. RichTextBox1 holds the text,
' RichTextBox2 holds the key, and Button1_Click adds RichTextBox3's result: it adds each text
' letter's index 0–25 to the key letter at the same position modulo 26 to encrypt, or subtracts it
' to decrypt. Keys are typed, loaded from files, dropped onto the box, or generated letter by
' letter from SecureLetterIndex, which draws from a cryptographic random source. Loading handlers
' read a whole file into a box, and saving handlers append a box's text to a chosen file. Every
' handler works through the same public scratch fields, which each run overwrites.
Option Explicit On
Imports System.Runtime.InteropServices
Imports System.IO
Public Class Form1

    ''' <summary>
    ''' Scratch strings shared by the handlers. temp1 and temp2 hold the stripped text and key in
    ''' Button1_Click, temp3 holds a file read for key conversion, temp4 holds the one character
    ''' being looked up, and temp5 holds one output letter.
    ''' </summary>
    Public temp1 As String
    Public temp2 As String
    Public temp3 As String
    Public temp4 As String
    Public temp5 As String
    ''' <summary>
    ''' Letter arithmetic shared by the handlers. charnum and keynum are the 0–25 indices of the
    ''' text letter and the key letter, nmodnum is their raw sum or difference, and modnum is the
    ''' wrapped 0–25 index that picks the output letter. The key generators also reuse modnum for
    ''' each random index.
    ''' </summary>
    Public nmodnum As Long
    Public modnum As Long
    Public charnum As Long
    Public keynum As Long
    Public filename As String
    ''' <summary>
    ''' Closes the main form, the same as Button11_Click.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The title includes whatever version text AboutBox1's label holds at load time.
        Me.Text = "Lantetia Text Encryptionator [" & AboutBox1.LabelVersion.Text & "]"
        ' Checking RadioButton1 here can raise RadioButton1_CheckedChanged, which sets the
        ' encrypt-mode labels and button caption, so the form starts in encrypt mode.
        RadioButton1.Checked = True
        ' AllowDrop is needed for the DragEnter and DragDrop handlers of both boxes to receive
        ' file drops.
        RichTextBox1.AllowDrop = True
        RichTextBox2.AllowDrop = True
    End Sub

    ''' <summary>
    ''' Encrypts or decrypts by the checked radio button, reading RichTextBox1 as the text and
    ''' RichTextBox2 as the key, and appends one letter per text letter to RichTextBox3. The output
    ''' goes after whatever RichTextBox3 already holds, so an earlier result stays in front of it
    ''' until Button4 or Button8 clears the box.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' The check looks at the raw boxes. Text made only of digits or punctuation passes here,
        ' strips to nothing below, and the loop then appends nothing.
        If RichTextBox1.Text = "" Or RichTextBox2.Text = "" Then
            MsgBox("A field is empty.", vbInformation)
            Exit Sub
        End If
        ' Spaces and the characters listed below are removed, and then every other character that
        ' is not a letter from A to Z, such as letters with accents and line breaks. Text and key
        ' are stripped the same way so that their positions line up.
        temp1 = Replace(RichTextBox1.Text, " ", "")
        temp2 = Replace(RichTextBox2.Text, " ", "")

        temp1 = Replace(temp1, ".", "")
        temp1 = Replace(temp1, ",", "")
        temp1 = Replace(temp1, "?", "")
        temp1 = Replace(temp1, "!", "")
        temp1 = Replace(temp1, "'", "")
        temp1 = Replace(temp1, "1", "")
        temp1 = Replace(temp1, "2", "")
        temp1 = Replace(temp1, "3", "")
        temp1 = Replace(temp1, "4", "")
        temp1 = Replace(temp1, "5", "")
        temp1 = Replace(temp1, "6", "")
        temp1 = Replace(temp1, "7", "")
        temp1 = Replace(temp1, "8", "")
        temp1 = Replace(temp1, "9", "")
        temp1 = Replace(temp1, "0", "")
        temp1 = Replace(temp1, "-", "")
        temp1 = Replace(temp1, "_", "")
        temp1 = Replace(temp1, "=", "")
        temp1 = Replace(temp1, "+", "")
        ' After this pass temp1 holds only ASCII letters in either case, so a text of "Hi, 42!"
        ' becomes "Hi".
        temp1 = System.Text.RegularExpressions.Regex.Replace(temp1, "[^A-Za-z]", "")

        temp2 = Replace(temp2, ".", "")
        temp2 = Replace(temp2, ",", "")
        temp2 = Replace(temp2, "?", "")
        temp2 = Replace(temp2, "!", "")
        temp2 = Replace(temp2, "'", "")
        temp2 = Replace(temp2, "1", "")
        temp2 = Replace(temp2, "2", "")
        temp2 = Replace(temp2, "3", "")
        temp2 = Replace(temp2, "4", "")
        temp2 = Replace(temp2, "5", "")
        temp2 = Replace(temp2, "6", "")
        temp2 = Replace(temp2, "7", "")
        temp2 = Replace(temp2, "8", "")
        temp2 = Replace(temp2, "9", "")
        temp2 = Replace(temp2, "0", "")
        temp2 = Replace(temp2, "-", "")
        temp2 = Replace(temp2, "_", "")
        temp2 = Replace(temp2, "=", "")
        temp2 = Replace(temp2, "+", "")
        ' The key is reduced the same way, so a key of "x-y z" becomes "xyz".
        temp2 = System.Text.RegularExpressions.Regex.Replace(temp2, "[^A-Za-z]", "")

        ' Each text letter needs a key letter of its own.
        If temp2.Length < temp1.Length Then
            MsgBox("The key is shorter than the text.", vbInformation)
            Exit Sub
        End If

        ' If neither radio button is checked, neither branch runs and nothing is appended.
        If RadioButton1.Checked = True Then

            Dim i As Long
            ' Only letters are left after stripping, so a branch below matches every position.
            For i = 1 To temp1.Length
                temp4 = Mid(temp1, i, 1)
                ' Case is ignored: a and A both give index 0, and so on up to z and Z, which give
                ' 25.
                If temp4 = "a" Or temp4 = "A" Then
                    charnum = 0
                ElseIf temp4 = "b" Or temp4 = "B" Then
                    charnum = 1
                ElseIf temp4 = "c" Or temp4 = "C" Then
                    charnum = 2
                ElseIf temp4 = "d" Or temp4 = "D" Then
                    charnum = 3
                ElseIf temp4 = "e" Or temp4 = "E" Then
                    charnum = 4
                ElseIf temp4 = "f" Or temp4 = "F" Then
                    charnum = 5
                ElseIf temp4 = "g" Or temp4 = "G" Then
                    charnum = 6
                ElseIf temp4 = "h" Or temp4 = "H" Then
                    charnum = 7
                ElseIf temp4 = "i" Or temp4 = "I" Then
                    charnum = 8
                ElseIf temp4 = "j" Or temp4 = "J" Then
                    charnum = 9
                ElseIf temp4 = "k" Or temp4 = "K" Then
                    charnum = 10
                ElseIf temp4 = "l" Or temp4 = "L" Then
                    charnum = 11
                ElseIf temp4 = "m" Or temp4 = "M" Then
                    charnum = 12
                ElseIf temp4 = "n" Or temp4 = "N" Then
                    charnum = 13
                ElseIf temp4 = "o" Or temp4 = "O" Then
                    charnum = 14
                ElseIf temp4 = "p" Or temp4 = "P" Then
                    charnum = 15
                ElseIf temp4 = "q" Or temp4 = "Q" Then
                    charnum = 16
                ElseIf temp4 = "r" Or temp4 = "R" Then
                    charnum = 17
                ElseIf temp4 = "s" Or temp4 = "S" Then
                    charnum = 18
                ElseIf temp4 = "t" Or temp4 = "T" Then
                    charnum = 19
                ElseIf temp4 = "u" Or temp4 = "U" Then
                    charnum = 20
                ElseIf temp4 = "v" Or temp4 = "V" Then
                    charnum = 21
                ElseIf temp4 = "w" Or temp4 = "W" Then
                    charnum = 22
                ElseIf temp4 = "x" Or temp4 = "X" Then
                    charnum = 23
                ElseIf temp4 = "y" Or temp4 = "Y" Then
                    charnum = 24
                ElseIf temp4 = "z" Or temp4 = "Z" Then
                    charnum = 25
                End If

                ' Takes the key letter at the same position i as the text letter. The key is at
                ' least as long as the text, so there is always one.
                temp4 = Mid(temp2, i, 1)

                ' The same table applied to the key letter gives keynum.
                If temp4 = "a" Or temp4 = "A" Then
                    keynum = 0
                ElseIf temp4 = "b" Or temp4 = "B" Then
                    keynum = 1
                ElseIf temp4 = "c" Or temp4 = "C" Then
                    keynum = 2
                ElseIf temp4 = "d" Or temp4 = "D" Then
                    keynum = 3
                ElseIf temp4 = "e" Or temp4 = "E" Then
                    keynum = 4
                ElseIf temp4 = "f" Or temp4 = "F" Then
                    keynum = 5
                ElseIf temp4 = "g" Or temp4 = "G" Then
                    keynum = 6
                ElseIf temp4 = "h" Or temp4 = "H" Then
                    keynum = 7
                ElseIf temp4 = "i" Or temp4 = "I" Then
                    keynum = 8
                ElseIf temp4 = "j" Or temp4 = "J" Then
                    keynum = 9
                ElseIf temp4 = "k" Or temp4 = "K" Then
                    keynum = 10
                ElseIf temp4 = "l" Or temp4 = "L" Then
                    keynum = 11
                ElseIf temp4 = "m" Or temp4 = "M" Then
                    keynum = 12
                ElseIf temp4 = "n" Or temp4 = "N" Then
                    keynum = 13
                ElseIf temp4 = "o" Or temp4 = "O" Then
                    keynum = 14
                ElseIf temp4 = "p" Or temp4 = "P" Then
                    keynum = 15
                ElseIf temp4 = "q" Or temp4 = "Q" Then
                    keynum = 16
                ElseIf temp4 = "r" Or temp4 = "R" Then
                    keynum = 17
                ElseIf temp4 = "s" Or temp4 = "S" Then
                    keynum = 18
                ElseIf temp4 = "t" Or temp4 = "T" Then
                    keynum = 19
                ElseIf temp4 = "u" Or temp4 = "U" Then
                    keynum = 20
                ElseIf temp4 = "v" Or temp4 = "V" Then
                    keynum = 21
                ElseIf temp4 = "w" Or temp4 = "W" Then
                    keynum = 22
                ElseIf temp4 = "x" Or temp4 = "X" Then
                    keynum = 23
                ElseIf temp4 = "y" Or temp4 = "Y" Then
                    keynum = 24
                ElseIf temp4 = "z" Or temp4 = "Z" Then
                    keynum = 25
                End If

                ' Both indices are 0–25, so the sum is 0–50, and a single subtraction of 26 brings
                ' it back into 0–25 (for example 50 − 26 = 24).
                nmodnum = charnum + keynum

                ' Worked example: text H (7) with key X (23) gives 30, which wraps to 4, so the
                ' output letter is E.
                If nmodnum > 25 Then
                    modnum = nmodnum - 26
                Else
                    modnum = nmodnum
                End If

                ' Encrypted letters are always written as capitals, whatever the case of the input
                ' letters.
                If modnum = 0 Then
                    temp5 = "A"
                ElseIf modnum = 1 Then
                    temp5 = "B"
                ElseIf modnum = 2 Then
                    temp5 = "C"
                ElseIf modnum = 3 Then
                    temp5 = "D"
                ElseIf modnum = 4 Then
                    temp5 = "E"
                ElseIf modnum = 5 Then
                    temp5 = "F"
                ElseIf modnum = 6 Then
                    temp5 = "G"
                ElseIf modnum = 7 Then
                    temp5 = "H"
                ElseIf modnum = 8 Then
                    temp5 = "I"
                ElseIf modnum = 9 Then
                    temp5 = "J"
                ElseIf modnum = 10 Then
                    temp5 = "K"
                ElseIf modnum = 11 Then
                    temp5 = "L"
                ElseIf modnum = 12 Then
                    temp5 = "M"
                ElseIf modnum = 13 Then
                    temp5 = "N"
                ElseIf modnum = 14 Then
                    temp5 = "O"
                ElseIf modnum = 15 Then
                    temp5 = "P"
                ElseIf modnum = 16 Then
                    temp5 = "Q"
                ElseIf modnum = 17 Then
                    temp5 = "R"
                ElseIf modnum = 18 Then
                    temp5 = "S"
                ElseIf modnum = 19 Then
                    temp5 = "T"
                ElseIf modnum = 20 Then
                    temp5 = "U"
                ElseIf modnum = 21 Then
                    temp5 = "V"
                ElseIf modnum = 22 Then
                    temp5 = "W"
                ElseIf modnum = 23 Then
                    temp5 = "X"
                ElseIf modnum = 24 Then
                    temp5 = "Y"
                ElseIf modnum = 25 Then
                    temp5 = "Z"
                End If

                ' Each step reassigns the whole Text property with one more character on the end,
                ' so the box grows by one letter per position.
                RichTextBox3.Text = RichTextBox3.Text + temp5
            Next

        ElseIf RadioButton2.Checked = True Then

            ' Decryption reverses the encrypt loop: the stripping and letter lookups are the same,
            ' but the key index is subtracted instead of added.
            Dim i As Long
            ' The same position rules as the encrypt loop apply.
            For i = 1 To temp1.Length
                temp4 = Mid(temp1, i, 1)
                If temp4 = "a" Or temp4 = "A" Then
                    charnum = 0
                ElseIf temp4 = "b" Or temp4 = "B" Then
                    charnum = 1
                ElseIf temp4 = "c" Or temp4 = "C" Then
                    charnum = 2
                ElseIf temp4 = "d" Or temp4 = "D" Then
                    charnum = 3
                ElseIf temp4 = "e" Or temp4 = "E" Then
                    charnum = 4
                ElseIf temp4 = "f" Or temp4 = "F" Then
                    charnum = 5
                ElseIf temp4 = "g" Or temp4 = "G" Then
                    charnum = 6
                ElseIf temp4 = "h" Or temp4 = "H" Then
                    charnum = 7
                ElseIf temp4 = "i" Or temp4 = "I" Then
                    charnum = 8
                ElseIf temp4 = "j" Or temp4 = "J" Then
                    charnum = 9
                ElseIf temp4 = "k" Or temp4 = "K" Then
                    charnum = 10
                ElseIf temp4 = "l" Or temp4 = "L" Then
                    charnum = 11
                ElseIf temp4 = "m" Or temp4 = "M" Then
                    charnum = 12
                ElseIf temp4 = "n" Or temp4 = "N" Then
                    charnum = 13
                ElseIf temp4 = "o" Or temp4 = "O" Then
                    charnum = 14
                ElseIf temp4 = "p" Or temp4 = "P" Then
                    charnum = 15
                ElseIf temp4 = "q" Or temp4 = "Q" Then
                    charnum = 16
                ElseIf temp4 = "r" Or temp4 = "R" Then
                    charnum = 17
                ElseIf temp4 = "s" Or temp4 = "S" Then
                    charnum = 18
                ElseIf temp4 = "t" Or temp4 = "T" Then
                    charnum = 19
                ElseIf temp4 = "u" Or temp4 = "U" Then
                    charnum = 20
                ElseIf temp4 = "v" Or temp4 = "V" Then
                    charnum = 21
                ElseIf temp4 = "w" Or temp4 = "W" Then
                    charnum = 22
                ElseIf temp4 = "x" Or temp4 = "X" Then
                    charnum = 23
                ElseIf temp4 = "y" Or temp4 = "Y" Then
                    charnum = 24
                ElseIf temp4 = "z" Or temp4 = "Z" Then
                    charnum = 25
                End If

                ' Takes the key letter at the same position i, as the encrypt loop does.
                temp4 = Mid(temp2, i, 1)

                If temp4 = "a" Or temp4 = "A" Then
                    keynum = 0
                ElseIf temp4 = "b" Or temp4 = "B" Then
                    keynum = 1
                ElseIf temp4 = "c" Or temp4 = "C" Then
                    keynum = 2
                ElseIf temp4 = "d" Or temp4 = "D" Then
                    keynum = 3
                ElseIf temp4 = "e" Or temp4 = "E" Then
                    keynum = 4
                ElseIf temp4 = "f" Or temp4 = "F" Then
                    keynum = 5
                ElseIf temp4 = "g" Or temp4 = "G" Then
                    keynum = 6
                ElseIf temp4 = "h" Or temp4 = "H" Then
                    keynum = 7
                ElseIf temp4 = "i" Or temp4 = "I" Then
                    keynum = 8
                ElseIf temp4 = "j" Or temp4 = "J" Then
                    keynum = 9
                ElseIf temp4 = "k" Or temp4 = "K" Then
                    keynum = 10
                ElseIf temp4 = "l" Or temp4 = "L" Then
                    keynum = 11
                ElseIf temp4 = "m" Or temp4 = "M" Then
                    keynum = 12
                ElseIf temp4 = "n" Or temp4 = "N" Then
                    keynum = 13
                ElseIf temp4 = "o" Or temp4 = "O" Then
                    keynum = 14
                ElseIf temp4 = "p" Or temp4 = "P" Then
                    keynum = 15
                ElseIf temp4 = "q" Or temp4 = "Q" Then
                    keynum = 16
                ElseIf temp4 = "r" Or temp4 = "R" Then
                    keynum = 17
                ElseIf temp4 = "s" Or temp4 = "S" Then
                    keynum = 18
                ElseIf temp4 = "t" Or temp4 = "T" Then
                    keynum = 19
                ElseIf temp4 = "u" Or temp4 = "U" Then
                    keynum = 20
                ElseIf temp4 = "v" Or temp4 = "V" Then
                    keynum = 21
                ElseIf temp4 = "w" Or temp4 = "W" Then
                    keynum = 22
                ElseIf temp4 = "x" Or temp4 = "X" Then
                    keynum = 23
                ElseIf temp4 = "y" Or temp4 = "Y" Then
                    keynum = 24
                ElseIf temp4 = "z" Or temp4 = "Z" Then
                    keynum = 25
                End If

                ' The difference ranges from −25 to 25, so adding 26 once when it is negative
                ' brings it into 0–25.
                nmodnum = charnum - keynum

                ' Worked example reversing the encrypt case: cipher E (4) with key X (23) gives
                ' −19, and −19 + 26 = 7, which is h. So decrypting with the same key returns the
                ' original letters.
                If nmodnum < 0 Then
                    modnum = nmodnum + 26
                Else
                    modnum = nmodnum
                End If

                ' Decrypted letters are written in lowercase, unlike the capitals that encryption
                ' writes.
                If modnum = 0 Then
                    temp5 = "a"
                ElseIf modnum = 1 Then
                    temp5 = "b"
                ElseIf modnum = 2 Then
                    temp5 = "c"
                ElseIf modnum = 3 Then
                    temp5 = "d"
                ElseIf modnum = 4 Then
                    temp5 = "e"
                ElseIf modnum = 5 Then
                    temp5 = "f"
                ElseIf modnum = 6 Then
                    temp5 = "g"
                ElseIf modnum = 7 Then
                    temp5 = "h"
                ElseIf modnum = 8 Then
                    temp5 = "i"
                ElseIf modnum = 9 Then
                    temp5 = "j"
                ElseIf modnum = 10 Then
                    temp5 = "k"
                ElseIf modnum = 11 Then
                    temp5 = "l"
                ElseIf modnum = 12 Then
                    temp5 = "m"
                ElseIf modnum = 13 Then
                    temp5 = "n"
                ElseIf modnum = 14 Then
                    temp5 = "o"
                ElseIf modnum = 15 Then
                    temp5 = "p"
                ElseIf modnum = 16 Then
                    temp5 = "q"
                ElseIf modnum = 17 Then
                    temp5 = "r"
                ElseIf modnum = 18 Then
                    temp5 = "s"
                ElseIf modnum = 19 Then
                    temp5 = "t"
                ElseIf modnum = 20 Then
                    temp5 = "u"
                ElseIf modnum = 21 Then
                    temp5 = "v"
                ElseIf modnum = 22 Then
                    temp5 = "w"
                ElseIf modnum = 23 Then
                    temp5 = "x"
                ElseIf modnum = 24 Then
                    temp5 = "y"
                ElseIf modnum = 25 Then
                    temp5 = "z"
                End If

                ' As in encryption, each letter is appended to RichTextBox3's existing text.
                RichTextBox3.Text = RichTextBox3.Text + temp5
            Next

        End If
    End Sub

    ''' <summary>
    ''' Clears only the text box; the key and output are kept.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        RichTextBox1.Text = ""
    End Sub

    ''' <summary>
    ''' Clears only the key box.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        RichTextBox2.Text = ""
    End Sub

    ''' <summary>
    ''' Clears only the output box. This is needed before a fresh run, because Button1_Click appends
    ''' to it.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        RichTextBox3.Text = ""
    End Sub

    ''' <summary>
    ''' Relabels the form for the chosen mode. Button1_Click reads the radio buttons itself, so
    ''' these captions change only what the user sees.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked = True Then
            Label4.Text = "Text To Be Encrypted:"
            Label2.Text = "Key To Encrypt With:"
            Label3.Text = "Encrypted Text:"
            Button1.Text = "Encrypt"


        Else
            ' Runs whenever RadioButton1 becomes unchecked.
            Label4.Text = "Text To Be Decrypted:"
            Label2.Text = "Key To Decrypt With:"
            Label3.Text = "Decrypted Text:"
            Button1.Text = "Decrypt"


        End If
    End Sub

    ''' <summary>
    ''' Clears the text, key and output boxes together.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        RichTextBox1.Text = ""
        RichTextBox2.Text = ""
        RichTextBox3.Text = ""
    End Sub

    ''' <summary>
    ''' Fills the key box with one random capital letter per character of the text box, appended
    ''' after any key already there.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Randomize()

        Dim i As Long
        ' TextLength counts every character, spaces and punctuation included, so the key made here
        ' is at least as long as the stripped text Button1_Click uses. For "Hi, 42!" it adds seven
        ' letters where two are needed.
        For i = 1 To RichTextBox1.TextLength
            ' SecureLetterIndex returns 0–25, so one branch of the table below always matches.
            modnum = SecureLetterIndex()

            If modnum = 0 Then
                temp5 = "A"
            ElseIf modnum = 1 Then
                temp5 = "B"
            ElseIf modnum = 2 Then
                temp5 = "C"
            ElseIf modnum = 3 Then
                temp5 = "D"
            ElseIf modnum = 4 Then
                temp5 = "E"
            ElseIf modnum = 5 Then
                temp5 = "F"
            ElseIf modnum = 6 Then
                temp5 = "G"
            ElseIf modnum = 7 Then
                temp5 = "H"
            ElseIf modnum = 8 Then
                temp5 = "I"
            ElseIf modnum = 9 Then
                temp5 = "J"
            ElseIf modnum = 10 Then
                temp5 = "K"
            ElseIf modnum = 11 Then
                temp5 = "L"
            ElseIf modnum = 12 Then
                temp5 = "M"
            ElseIf modnum = 13 Then
                temp5 = "N"
            ElseIf modnum = 14 Then
                temp5 = "O"
            ElseIf modnum = 15 Then
                temp5 = "P"
            ElseIf modnum = 16 Then
                temp5 = "Q"
            ElseIf modnum = 17 Then
                temp5 = "R"
            ElseIf modnum = 18 Then
                temp5 = "S"
            ElseIf modnum = 19 Then
                temp5 = "T"
            ElseIf modnum = 20 Then
                temp5 = "U"
            ElseIf modnum = 21 Then
                temp5 = "V"
            ElseIf modnum = 22 Then
                temp5 = "W"
            ElseIf modnum = 23 Then
                temp5 = "X"
            ElseIf modnum = 24 Then
                temp5 = "Y"
            ElseIf modnum = 25 Then
                temp5 = "Z"
            End If

            ' Appending keeps any existing key, so the key box may end up longer than the text,
            ' which Button1_Click accepts.
            RichTextBox2.Text = RichTextBox2.Text + temp5
        Next
    End Sub

    ''' <summary>
    ''' Loads a whole file into the text box, replacing its content.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim OpenFileDialog1 As New OpenFileDialog
        OpenFileDialog1.Filter = "Text Files [*.txt] |*.txt|All Files [*.*]|*.*"
        OpenFileDialog1.CheckFileExists = True
        OpenFileDialog1.Title = "Open Input File"
        OpenFileDialog1.ShowDialog(Me)

        Try
            ' OpenFile opens and closes the chosen file so that a cancelled or unreadable choice
            ' fails here. A cancelled dialog leaves FileName empty, the call fails, and the empty
            ' Catch leaves the box as it was.
            OpenFileDialog1.OpenFile().Close()

            Dim read As System.IO.StreamReader
            ' File.OpenText reads the file as UTF-8. Characters outside A–Z stay in the box and
            ' are only removed when Button1_Click strips them.
            read = System.IO.File.OpenText(OpenFileDialog1.FileName)
            RichTextBox1.Text = read.ReadToEnd()
            read.Close()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Works like Button6_Click but fills the key box, with key files listed first in the filter.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim OpenFileDialog1 As New OpenFileDialog
        OpenFileDialog1.Filter = "Key Files [*.key]|*.key|Text Files [*.txt]|*.txt|All Files [*.*]|*.*"
        OpenFileDialog1.CheckFileExists = True
        OpenFileDialog1.Title = "Open Key File"
        OpenFileDialog1.ShowDialog(Me)

        Try
            OpenFileDialog1.OpenFile().Close()

            Dim read As System.IO.StreamReader
            read = System.IO.File.OpenText(OpenFileDialog1.FileName)
            RichTextBox2.Text = read.ReadToEnd()
            read.Close()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Saves the output box to a file the user picks.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim SaveFileDialog1 As New SaveFileDialog
        SaveFileDialog1.Filter = "Text (*.txt)|*.txt|All Files (*.*)|*.*"
        SaveFileDialog1.CheckPathExists = True
        SaveFileDialog1.Title = "Save Output To File"
        SaveFileDialog1.ShowDialog(Me)
        Try
            Dim write As System.IO.StreamWriter
            ' AppendText creates the file if it does not exist; otherwise it writes after the
            ' existing content. A cancelled dialog makes this call fail, and nothing is written;
            ' any other failure is reported.
            write = System.IO.File.AppendText(SaveFileDialog1.FileName)
            write.Write(RichTextBox3.Text)
            ' Flush and then Close write out the buffered text and release the file.
            write.Flush()
            write.Close()
        Catch ex As Exception
            ' A cancelled dialog leaves FileName empty, so a message appears only when saving to a
            ' real chosen path fails.
            If SaveFileDialog1.FileName <> "" Then MsgBox("The file could not be saved. " & ex.Message, vbExclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Menu entry that behaves exactly like Button6_Click.
    ''' </summary>
    Private Sub OpenFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenFileToolStripMenuItem.Click
        Dim OpenFileDialog1 As New OpenFileDialog
        OpenFileDialog1.Filter = "Text Files [*.txt] |*.txt|All Files [*.*]|*.*"
        OpenFileDialog1.CheckFileExists = True
        OpenFileDialog1.Title = "Open Input File"
        OpenFileDialog1.ShowDialog(Me)

        Try
            OpenFileDialog1.OpenFile().Close()

            Dim read As System.IO.StreamReader
            read = System.IO.File.OpenText(OpenFileDialog1.FileName)
            RichTextBox1.Text = read.ReadToEnd()
            read.Close()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Menu entry that behaves exactly like Button7_Click.
    ''' </summary>
    Private Sub OpenKeyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenKeyToolStripMenuItem.Click
        Dim OpenFileDialog1 As New OpenFileDialog
        OpenFileDialog1.Filter = "Key Files [*.key]|*.key|Text Files [*.txt]|*.txt|All Files [*.*]|*.*"
        OpenFileDialog1.CheckFileExists = True
        OpenFileDialog1.Title = "Open Key File"
        OpenFileDialog1.ShowDialog(Me)

        Try
            OpenFileDialog1.OpenFile().Close()

            Dim read As System.IO.StreamReader
            read = System.IO.File.OpenText(OpenFileDialog1.FileName)
            RichTextBox2.Text = read.ReadToEnd()
            read.Close()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Menu entry that behaves like Button5_Click: it appends RichTextBox3 to the chosen file.
    ''' </summary>
    Private Sub SaveFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveFileToolStripMenuItem.Click
        Dim SaveFileDialog1 As New SaveFileDialog
        SaveFileDialog1.Filter = "Text (*.txt)|*.txt|All Files (*.*)|*.*"
        SaveFileDialog1.CheckPathExists = True
        SaveFileDialog1.Title = "Save Output To File"
        SaveFileDialog1.ShowDialog(Me)
        Try
            Dim write As System.IO.StreamWriter
            write = System.IO.File.AppendText(SaveFileDialog1.FileName)
            write.Write(RichTextBox3.Text)
            write.Flush()
            write.Close()
        Catch ex As Exception
            If SaveFileDialog1.FileName <> "" Then MsgBox("The file could not be saved. " & ex.Message, vbExclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Appends to the key box a random key whose length the user picks in Dialog1.
    ''' </summary>
    Private Sub GenerateKeyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GenerateKeyToolStripMenuItem.Click
        Dialog1.ShowDialog()
        ' Only an OK result generates letters; any other result leaves the key box unchanged.
        If Dialog1.DialogResult = Windows.Forms.DialogResult.OK Then

            Randomize()

            Dim i As Long
            ' The count is the NumericUpDown value converted to Long. A value of 0 runs no
            ' iterations and adds nothing.
            For i = 1 To CLng(Dialog1.NumericUpDown1.Value)
                modnum = SecureLetterIndex()

                If modnum = 0 Then
                    temp5 = "A"
                ElseIf modnum = 1 Then
                    temp5 = "B"
                ElseIf modnum = 2 Then
                    temp5 = "C"
                ElseIf modnum = 3 Then
                    temp5 = "D"
                ElseIf modnum = 4 Then
                    temp5 = "E"
                ElseIf modnum = 5 Then
                    temp5 = "F"
                ElseIf modnum = 6 Then
                    temp5 = "G"
                ElseIf modnum = 7 Then
                    temp5 = "H"
                ElseIf modnum = 8 Then
                    temp5 = "I"
                ElseIf modnum = 9 Then
                    temp5 = "J"
                ElseIf modnum = 10 Then
                    temp5 = "K"
                ElseIf modnum = 11 Then
                    temp5 = "L"
                ElseIf modnum = 12 Then
                    temp5 = "M"
                ElseIf modnum = 13 Then
                    temp5 = "N"
                ElseIf modnum = 14 Then
                    temp5 = "O"
                ElseIf modnum = 15 Then
                    temp5 = "P"
                ElseIf modnum = 16 Then
                    temp5 = "Q"
                ElseIf modnum = 17 Then
                    temp5 = "R"
                ElseIf modnum = 18 Then
                    temp5 = "S"
                ElseIf modnum = 19 Then
                    temp5 = "T"
                ElseIf modnum = 20 Then
                    temp5 = "U"
                ElseIf modnum = 21 Then
                    temp5 = "V"
                ElseIf modnum = 22 Then
                    temp5 = "W"
                ElseIf modnum = 23 Then
                    temp5 = "X"
                ElseIf modnum = 24 Then
                    temp5 = "Y"
                ElseIf modnum = 25 Then
                    temp5 = "Z"
                End If

                ' Letters go after any key already in the box, as in Button9_Click.
                RichTextBox2.Text = RichTextBox2.Text + temp5
            Next
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Saves the key box instead of the output and appends like Button5_Click, so saving the same
    ''' key twice to one file leaves it there twice in a row.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Dim SaveFileDialog1 As New SaveFileDialog
        SaveFileDialog1.Filter = "Key Files [*.key]|*.key|Text Files [*.txt]|*.txt|All Files [*.*]|*.*"
        SaveFileDialog1.CheckPathExists = True
        SaveFileDialog1.Title = "Save Key To File"
        SaveFileDialog1.ShowDialog(Me)
        Try
            Dim write As System.IO.StreamWriter
            write = System.IO.File.AppendText(SaveFileDialog1.FileName)
            write.Write(RichTextBox2.Text)
            write.Flush()
            write.Close()
        Catch ex As Exception
            If SaveFileDialog1.FileName <> "" Then MsgBox("The file could not be saved. " & ex.Message, vbExclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Menu entry that behaves exactly like Button10_Click.
    ''' </summary>
    Private Sub SaveKeyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveKeyToolStripMenuItem.Click
        Dim SaveFileDialog1 As New SaveFileDialog
        SaveFileDialog1.Filter = "Key Files [*.key]|*.key|Text Files [*.txt]|*.txt|All Files [*.*]|*.*"
        SaveFileDialog1.CheckPathExists = True
        SaveFileDialog1.Title = "Save Key To File"
        SaveFileDialog1.ShowDialog(Me)
        Try
            Dim write As System.IO.StreamWriter
            write = System.IO.File.AppendText(SaveFileDialog1.FileName)
            write.Write(RichTextBox2.Text)
            write.Flush()
            write.Close()
        Catch ex As Exception
            If SaveFileDialog1.FileName <> "" Then MsgBox("The file could not be saved. " & ex.Message, vbExclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Loads any file, strips it the same way Button1 does, and puts the result in the key box. If
    ''' the dialog is cancelled or reading fails, the key box is left as it was.
    ''' </summary>
    Private Sub NewKeyFromFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewKeyFromFileToolStripMenuItem.Click
        Dim OpenFileDialog1 As New OpenFileDialog
        OpenFileDialog1.Filter = "Text Files [*.txt]|*.txt|Key Files [*.key]|*.key|All Files [*.*]|*.*"
        OpenFileDialog1.CheckFileExists = True
        OpenFileDialog1.Title = "Open File For Conversion To Key"
        OpenFileDialog1.ShowDialog(Me)

        Try
            OpenFileDialog1.OpenFile().Close()

            Dim read As System.IO.StreamReader
            read = System.IO.File.OpenText(OpenFileDialog1.FileName)
            ' temp3 holds the raw file text only until the stripping below has run.
            temp3 = read.ReadToEnd()
            read.Close()
        Catch ex As Exception
            ' Leaving here matters because temp3 is a shared field: without the exit, text left in
            ' temp3 by an earlier run would be stripped and placed in the key box.
            Exit Sub
        End Try

        ' There is no final regex pass here, so line breaks, tabs, accented letters and other
        ' symbols stay in the key box. Button1_Click removes them when the key is used, and only
        ' then checks the key's letter count.
        temp3 = Replace(temp3, " ", "")

        temp3 = Replace(temp3, ".", "")
        temp3 = Replace(temp3, ",", "")
        temp3 = Replace(temp3, "?", "")
        temp3 = Replace(temp3, "!", "")
        temp3 = Replace(temp3, "'", "")
        temp3 = Replace(temp3, "1", "")
        temp3 = Replace(temp3, "2", "")
        temp3 = Replace(temp3, "3", "")
        temp3 = Replace(temp3, "4", "")
        temp3 = Replace(temp3, "5", "")
        temp3 = Replace(temp3, "6", "")
        temp3 = Replace(temp3, "7", "")
        temp3 = Replace(temp3, "8", "")
        temp3 = Replace(temp3, "9", "")
        temp3 = Replace(temp3, "0", "")
        temp3 = Replace(temp3, "-", "")
        temp3 = Replace(temp3, "_", "")
        temp3 = Replace(temp3, "=", "")
        temp3 = Replace(temp3, "+", "")

        ' Replaces the whole key box instead of appending, unlike the key generators.
        RichTextBox2.Text = temp3
    End Sub

    ''' <summary>
    ''' Closes the form, like the Exit menu item.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The same Dialog1 key generator as GenerateKeyToolStripMenuItem_Click, reached from another
    ''' menu item.
    ''' </summary>
    Private Sub GenerateNewKeyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GenerateNewKeyToolStripMenuItem.Click
        Dialog1.ShowDialog()
        If Dialog1.DialogResult = Windows.Forms.DialogResult.OK Then

            Randomize()

            Dim i As Long
            For i = 1 To CLng(Dialog1.NumericUpDown1.Value)
                modnum = SecureLetterIndex()

                If modnum = 0 Then
                    temp5 = "A"
                ElseIf modnum = 1 Then
                    temp5 = "B"
                ElseIf modnum = 2 Then
                    temp5 = "C"
                ElseIf modnum = 3 Then
                    temp5 = "D"
                ElseIf modnum = 4 Then
                    temp5 = "E"
                ElseIf modnum = 5 Then
                    temp5 = "F"
                ElseIf modnum = 6 Then
                    temp5 = "G"
                ElseIf modnum = 7 Then
                    temp5 = "H"
                ElseIf modnum = 8 Then
                    temp5 = "I"
                ElseIf modnum = 9 Then
                    temp5 = "J"
                ElseIf modnum = 10 Then
                    temp5 = "K"
                ElseIf modnum = 11 Then
                    temp5 = "L"
                ElseIf modnum = 12 Then
                    temp5 = "M"
                ElseIf modnum = 13 Then
                    temp5 = "N"
                ElseIf modnum = 14 Then
                    temp5 = "O"
                ElseIf modnum = 15 Then
                    temp5 = "P"
                ElseIf modnum = 16 Then
                    temp5 = "Q"
                ElseIf modnum = 17 Then
                    temp5 = "R"
                ElseIf modnum = 18 Then
                    temp5 = "S"
                ElseIf modnum = 19 Then
                    temp5 = "T"
                ElseIf modnum = 20 Then
                    temp5 = "U"
                ElseIf modnum = 21 Then
                    temp5 = "V"
                ElseIf modnum = 22 Then
                    temp5 = "W"
                ElseIf modnum = 23 Then
                    temp5 = "X"
                ElseIf modnum = 24 Then
                    temp5 = "Y"
                ElseIf modnum = 25 Then
                    temp5 = "Z"
                End If

                RichTextBox2.Text = RichTextBox2.Text + temp5
            Next
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Show opens AboutBox1 without blocking, so the main form stays usable while it is open.
    ''' </summary>
    Private Sub AboutTextEncryptionatorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutTextEncryptionatorToolStripMenuItem.Click
        AboutBox1.Show()
    End Sub

    Private Sub InformationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InformationToolStripMenuItem.Click
        MsgBox("This software encrypts only text, and only letters. All numbers, spaces and punctuation are removed. It encrypts with One Time Pad encryption.")
    End Sub

    ''' <summary>
    ''' Reuses Button9_Click by calling it directly with empty EventArgs; that handler does not use
    ''' its arguments.
    ''' </summary>
    Private Sub GenerateKeyForInputToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GenerateKeyForInputToolStripMenuItem.Click
        Button9_Click(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Replaces the text box with the content of the first dropped file. Other dropped files are
    ''' ignored, and a read failure leaves the box as it was.
    ''' </summary>
    Private Sub RichTextBox1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles RichTextBox1.DragDrop
        ' RichTextBox1_DragEnter accepts only file drops, so the FileDrop data here is an array of
        ' file paths.
        Dim files() As String = CType(e.Data.GetData(DataFormats.FileDrop), String())
        Dim read As System.IO.StreamReader
        Try
            read = System.IO.File.OpenText(files(0))
            RichTextBox1.Text = read.ReadToEnd()
            read.Close()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shows the copy cursor for dropped files and refuses anything else, so DragDrop only fires
    ''' for file drops.
    ''' </summary>
    Private Sub RichTextBox1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles RichTextBox1.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Button version of the Dialog1 key generator, with the same behaviour as the menu entries.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Dialog1.ShowDialog()
        If Dialog1.DialogResult = Windows.Forms.DialogResult.OK Then

            Randomize()

            Dim i As Long
            For i = 1 To CLng(Dialog1.NumericUpDown1.Value)
                modnum = SecureLetterIndex()

                If modnum = 0 Then
                    temp5 = "A"
                ElseIf modnum = 1 Then
                    temp5 = "B"
                ElseIf modnum = 2 Then
                    temp5 = "C"
                ElseIf modnum = 3 Then
                    temp5 = "D"
                ElseIf modnum = 4 Then
                    temp5 = "E"
                ElseIf modnum = 5 Then
                    temp5 = "F"
                ElseIf modnum = 6 Then
                    temp5 = "G"
                ElseIf modnum = 7 Then
                    temp5 = "H"
                ElseIf modnum = 8 Then
                    temp5 = "I"
                ElseIf modnum = 9 Then
                    temp5 = "J"
                ElseIf modnum = 10 Then
                    temp5 = "K"
                ElseIf modnum = 11 Then
                    temp5 = "L"
                ElseIf modnum = 12 Then
                    temp5 = "M"
                ElseIf modnum = 13 Then
                    temp5 = "N"
                ElseIf modnum = 14 Then
                    temp5 = "O"
                ElseIf modnum = 15 Then
                    temp5 = "P"
                ElseIf modnum = 16 Then
                    temp5 = "Q"
                ElseIf modnum = 17 Then
                    temp5 = "R"
                ElseIf modnum = 18 Then
                    temp5 = "S"
                ElseIf modnum = 19 Then
                    temp5 = "T"
                ElseIf modnum = 20 Then
                    temp5 = "U"
                ElseIf modnum = 21 Then
                    temp5 = "V"
                ElseIf modnum = 22 Then
                    temp5 = "W"
                ElseIf modnum = 23 Then
                    temp5 = "X"
                ElseIf modnum = 24 Then
                    temp5 = "Y"
                ElseIf modnum = 25 Then
                    temp5 = "Z"
                End If

                RichTextBox2.Text = RichTextBox2.Text + temp5
            Next
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Works like RichTextBox1_DragDrop but loads the key box.
    ''' </summary>
    Private Sub RichTextBox2_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles RichTextBox2.DragDrop
        Dim files() As String = CType(e.Data.GetData(DataFormats.FileDrop), String())
        Dim read As System.IO.StreamReader
        Try
            read = System.IO.File.OpenText(files(0))
            RichTextBox2.Text = read.ReadToEnd()
            read.Close()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Accepts only file drops, like RichTextBox1_DragEnter.
    ''' </summary>
    Private Sub RichTextBox2_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles RichTextBox2.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Opens the support page in the default browser. If the shell cannot start it, the address is
    ''' shown in a message instead.
    ''' </summary>
    Private Sub OnlineHelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OnlineHelpToolStripMenuItem.Click
        Try
            System.Diagnostics.Process.Start("http://www.lantetia.example/support/encryptionator")
        Catch ex As Exception
            MsgBox("Your web browser could not be started. Please navigate to 'http://www.lantetia.example/support/encryptionator'.")
        End Try
    End Sub

    ''' <summary>
    ''' Returns a uniformly random letter index 0–25 taken from a cryptographic random byte. Bytes
    ''' 234–255 are redrawn because 234 is 9 × 26, so accepting only 0–233 gives each index exactly
    ''' nine byte values. Taking all 256 would give indices 0–21 ten values each and 22–25 only
    ''' nine.
    ''' </summary>
    Private Function SecureLetterIndex() As Long
        Dim buffer(0) As Byte
        ' A new provider is created for each call, and the Using block disposes of it even if
        ' GetBytes throws.
        Using rng As New System.Security.Cryptography.RNGCryptoServiceProvider()
            ' Each draw has a 22 in 256 chance of being rejected, so the loop almost always ends
            ' after one or two draws.
            Do
                rng.GetBytes(buffer)
            Loop While buffer(0) >= 234
        End Using
        ' The byte is at most 233 here, so the result is 0–25. For example, byte 100 gives 100 Mod
        ' 26 = 22, which the callers turn into W.
        Return buffer(0) Mod 26
    End Function
End Class
