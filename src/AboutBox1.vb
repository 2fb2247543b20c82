Public NotInheritable Class AboutBox1

    Private Sub AboutBox1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The name and version come from the program's own assembly.
        Me.Text = My.Application.Info.ProductName & " のバージョン情報"
        LabelProductName.Text = My.Application.Info.ProductName
        LabelVersion.Text = "バージョン " & My.Application.Info.Version.ToString
    End Sub
End Class
