''' <summary>
''' Fills the About dialog's title and labels from the application's assembly information when it
''' loads, and closes it when OK is clicked.
''' </summary>
Public Class AboutBox

    Private Sub AboutBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Text = "About " & My.Application.Info.Title
        LabelProductName.Text = My.Application.Info.ProductName
        LabelVersion.Text = "Version " & My.Application.Info.Version.ToString
        LabelCopyright.Text = My.Application.Info.Copyright
        TextBoxDescription.Text = My.Application.Info.Description
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub

End Class
