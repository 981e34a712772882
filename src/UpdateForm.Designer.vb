Partial Class UpdateForm
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Button1 = New Button()
        Label1 = New Label()
        WebView21 = New Microsoft.Web.WebView2.WinForms.WebView2()

        ' Button1
        Button1.Location = New Point(12, 300)
        Button1.Name = "Button1"
        Button1.Size = New Size(120, 30)
        Button1.Text = "前往更新页面"

        ' Label1
        Label1.AutoSize = True
        Label1.Location = New Point(12, 9)
        Label1.Name = "Label1"
        Label1.Size = New Size(65, 15)
        Label1.Text = "当前版本: "

        ' WebView21
        WebView21.Location = New Point(12, 37)
        WebView21.Name = "WebView21"
        WebView21.Size = New Size(776, 257)
        WebView21.TabIndex = 0
        WebView21.Source = New Uri("about:blank", UriKind.Absolute)

        ' UpdateForm
        Me.ClientSize = New Size(800, 450)
        Me.Controls.Add(WebView21)
        Me.Controls.Add(Label1)
        Me.Controls.Add(Button1)
        Me.Name = "UpdateForm"
        Me.Text = "软件更新"
    End Sub

    Friend WithEvents Button1 As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents WebView21 As Microsoft.Web.WebView2.WinForms.WebView2
End Class
