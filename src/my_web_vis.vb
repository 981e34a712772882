''' <summary>
''' On load, readies WebView21's core and then navigates it to the constructor's address. Any
''' failure there, such as a malformed address, shows its message in an error box.
''' </summary>
Public Class my_web_vis

    Private ReadOnly address As String

    Public Sub New(address As String)
        InitializeComponent()
        Me.address = address
    End Sub

    Private Async Sub InitializeWebView2Async() Handles MyBase.Load
        Try
            Await WebView21.EnsureCoreWebView2Async(Nothing)
            WebView21.Source = New Uri(address)
        Catch ex As Exception
            MessageBox.Show($"WebView2初始化失败: {ex.Message}", "错误", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
