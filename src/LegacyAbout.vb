Public NotInheritable Class LegacyAbout

    ''' <summary>
    ''' Replaces the designer placeholder texts with assembly attributes, so designer edits to these
    ''' three labels never appear.
    ''' </summary>
    Private Sub LegacyAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LabelVersion.Text = String.Format("Version {0}", My.Application.Info.Version.ToString)
        LabelCopyright.Text = My.Application.Info.Copyright
        LabelCompanyName.Text = My.Application.Info.CompanyName
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub

End Class
