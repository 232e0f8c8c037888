''' <summary>
''' Fills the about dialog's caption and labels from the application's assembly information each
''' time the form loads.
''' </summary>
Public NotInheritable Class AboutBox1

    Private Sub AboutBox1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Info su " + My.Application.Info.ProductName
        lblNomeProdotto.Text = My.Application.Info.ProductName
        lblVersione.Text = "Versione " + My.Application.Info.Version.ToString
        lblCopyright.Text = My.Application.Info.Copyright
    End Sub

End Class
