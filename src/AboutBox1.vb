Public Class AboutBox1
    Private Sub AboutBox1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Read from this program's own assembly information.
        Dim info As New ApplicationServices.AssemblyInfo(GetType(AboutBox1).Assembly)
        Me.Text = "About " & info.ProductName
        LabelProductName.Text = info.ProductName
        LabelVersion.Text = "Version " & info.Version.ToString
        LabelCopyright.Text = info.Copyright
        TextBoxDescription.Text = info.Description
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub
End Class
