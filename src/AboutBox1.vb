Public NotInheritable Class AboutBox1

    Private Sub AboutBox1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The title and version are the program's own, read through My.Application.Info.
        Me.Text = String.Format("{0} のバージョン情報", My.Application.Info.Title)
        LabelProductName.Text = My.Application.Info.Title
        LabelVersion.Text = String.Format("バージョン {0}", My.Application.Info.Version.ToString)
    End Sub

End Class
