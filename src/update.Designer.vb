<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class update
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Me.WebView21 = New Microsoft.Web.WebView2.WinForms.WebView2()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.Button1 = New System.Windows.Forms.Button()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.Label3 = New System.Windows.Forms.Label()
    CType(Me.WebView21, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'WebView21
    '
    Me.WebView21.AllowExternalDrop = True
    Me.WebView21.CreationProperties = Nothing
    Me.WebView21.DefaultBackgroundColor = System.Drawing.Color.White
    Me.WebView21.Location = New System.Drawing.Point(26, 173)
    Me.WebView21.Name = "WebView21"
    Me.WebView21.Size = New System.Drawing.Size(1226, 459)
    Me.WebView21.TabIndex = 0
    Me.WebView21.ZoomFactor = 1R
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Location = New System.Drawing.Point(208, 69)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(98, 24)
    Me.Label1.TabIndex = 1
    Me.Label1.Text = "20250813"
    '
    'Button1
    '
    Me.Button1.Location = New System.Drawing.Point(26, 117)
    Me.Button1.Name = "Button1"
    Me.Button1.Size = New System.Drawing.Size(112, 34)
    Me.Button1.TabIndex = 2
    Me.Button1.Text = "浏览器打开"
    Me.Button1.UseVisualStyleBackColor = True
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Location = New System.Drawing.Point(36, 69)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(118, 24)
    Me.Label2.TabIndex = 3
    Me.Label2.Text = "当前版本号："
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.ForeColor = System.Drawing.Color.Red
    Me.Label3.Location = New System.Drawing.Point(481, 69)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(118, 24)
    Me.Label3.TabIndex = 4
    Me.Label3.Text = "正在检测更新"
    '
    'update
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(11.0!, 24.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(1291, 628)
    Me.Controls.Add(Me.Label3)
    Me.Controls.Add(Me.Label2)
    Me.Controls.Add(Me.Button1)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.WebView21)
    Me.Name = "update"
    Me.Text = "更新程序"
    CType(Me.WebView21, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

End Sub

    Friend WithEvents WebView21 As Microsoft.Web.WebView2.WinForms.WebView2
    Friend WithEvents Label1 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
End Class
