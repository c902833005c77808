''' <summary>
''' Help > About: the program's title, version, copyright, company and description, read from
''' My.Application.Info.
''' </summary>
Public NotInheritable Class AboutBox

    Private Sub AboutBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Info.Title is empty when the assembly has no title attribute; the assembly name is
        ' shown then.
        Dim strTitolo As String = My.Application.Info.Title
        If strTitolo = "" Then strTitolo = My.Application.Info.AssemblyName
        Me.Text = "Informazioni su " & strTitolo
        Me.LabelProductName.Text = strTitolo
        Me.LabelVersion.Text = "Versione " & My.Application.Info.Version.ToString
        Me.LabelCopyright.Text = My.Application.Info.Copyright
        Me.LabelCompanyName.Text = My.Application.Info.CompanyName
        Me.TextBoxDescription.Text = My.Application.Info.Description
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub

End Class
