''' <summary>
''' Fills the About window's caption and four labels once, when the form loads.
''' </summary>
Public NotInheritable Class AboutBox1

    'Product name, version, company and copyright, from the assembly's attributes
    Private Sub AboutBox1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "About " & My.Application.Info.ProductName
        LabelProductName.Text = My.Application.Info.ProductName
        LabelVersion.Text = "Version " & My.Application.Info.Version.ToString
        LabelCompanyName.Text = My.Application.Info.CompanyName
        LabelCopyright.Text = My.Application.Info.Copyright
    End Sub

End Class
