Partial Class my_web_vis
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        WebView21 = New Microsoft.Web.WebView2.WinForms.WebView2()

        ' WebView21
        WebView21.Dock = DockStyle.Fill
        WebView21.Name = "WebView21"

        ' my_web_vis
        Me.ClientSize = New Size(1280, 800)
        Me.Controls.Add(WebView21)
        Me.Name = "my_web_vis"
    End Sub

    Friend WithEvents WebView21 As Microsoft.Web.WebView2.WinForms.WebView2
End Class
