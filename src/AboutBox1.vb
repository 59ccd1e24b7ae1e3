Public Class AboutBox1

    ''' <summary>
    ''' The version is set here, when the form is created, because Form1_Load reads LabelVersion
    ''' for the main window's title long before the box is shown.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        LabelVersion.Text = "Version " & My.Application.Info.Version.ToString
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub
End Class
