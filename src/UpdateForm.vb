' Shows the version string from GetLocalVersion in Label1. On load, it points the WebView2 control
' at the update page, passing that version as the update query value. Button1 opens the same
' address in the default browser.
Imports System.Diagnostics
Imports Microsoft.Web.WebView2.WinForms
Imports Microsoft.Web.WebView2.Core
Public Class UpdateForm

    Public Sub New()
        InitializeComponent()
        Label1.Text = $"当前版本: {GetLocalVersion()}"
    End Sub

    Private Function GetLocalVersion() As String
        Return "20250727"
    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Process.Start(New ProcessStartInfo($"http://update-pc.example/?update={GetLocalVersion()}") With {
            .UseShellExecute = True
        })
    End Sub

    ''' <summary>
    ''' Exceptions from an Async Sub cannot reach a caller, so initialization and navigation
    ''' failures are caught and shown here.
    ''' </summary>
    Private Async Sub InitializeWebView2Async() Handles MyBase.Load
        Try
            ' 初始化WebView2环境
            Await WebView21.EnsureCoreWebView2Async(Nothing)

            ' 动态加载更新页面（可替换为更新检测逻辑，传递当前版本）
            WebView21.Source = New Uri($"http://update-pc.example/?update={GetLocalVersion()}")

        Catch ex As Exception
            MessageBox.Show($"WebView2初始化失败: {ex.Message}", "错误", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
