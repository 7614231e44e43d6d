Public Class Frm9010VER

    Private Sub Frm9010VER_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Lbl名称.Text = My.Application.Info.Title
        ' Version.ToString prints all four parts, so version 1.2 displays as 1.2.0.0.
        Lblバージョン.Text = "バージョン " & My.Application.Info.Version.ToString
        Lbl著作権.Text = My.Application.Info.Copyright
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.Close()
    End Sub

End Class
