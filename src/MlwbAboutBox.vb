Public Class MlwbAboutBox

    ''' <summary>
    ''' Shows the program's title and version from the assembly information on each opening.
    ''' </summary>
    Private Sub MlwbAboutBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "About " & My.Application.Info.Title
        Me.LabelProductName.Text = My.Application.Info.Title
        Me.LabelVersion.Text = "Version " & My.Application.Info.Version.ToString
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        'close the box and return to the browser
        Me.Close()
    End Sub

End Class
