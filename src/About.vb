Public Class About

    Private Sub About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = My.Application.Info.Title & " のバージョン情報"
        Label1.Text = My.Application.Info.Title
        ' The assembly version prints all four parts, such as 1.0.0.0.
        Label2.Text = "バージョン " & My.Application.Info.Version.ToString
        Label3.Text = My.Application.Info.Copyright

    End Sub

End Class
