Public NotInheritable Class AboutBox1

    Private Sub AboutBox1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The title is the About menu item's caption without its dots; the rest comes from the assembly's information.
        Me.Text = lig(52).TrimEnd("."c)
        Me.LabelProductName.Text = My.Application.Info.Title
        Me.LabelVersion.Text = My.Application.Info.Version.ToString
        Me.LabelCompanyName.Text = My.Application.Info.CompanyName
        Me.TextBoxDescription.Text = My.Application.Info.Description
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub

End Class
