<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PPTtoPDFForm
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PPTtoPDFForm))
    Me.Label1 = New System.Windows.Forms.Label()
    Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
    Me.Panel1 = New System.Windows.Forms.Panel()
    Me.SuspendLayout()
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Location = New System.Drawing.Point(205, 126)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(132, 24)
    Me.Label1.TabIndex = 0
    Me.Label1.Text = "拖拽PPT到此处"
    '
    'ProgressBar1
    '
    Me.ProgressBar1.Location = New System.Drawing.Point(-1, -1)
    Me.ProgressBar1.Name = "ProgressBar1"
    Me.ProgressBar1.Size = New System.Drawing.Size(534, 17)
    Me.ProgressBar1.TabIndex = 1
    '
    'Panel1
    '
    Me.Panel1.BackColor = System.Drawing.Color.BlueViolet
    Me.Panel1.Location = New System.Drawing.Point(259, 302)
    Me.Panel1.Name = "Panel1"
    Me.Panel1.Size = New System.Drawing.Size(37, 21)
    Me.Panel1.TabIndex = 2
    '
    'PPTtoPDFForm
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(11.0!, 24.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
    Me.ClientSize = New System.Drawing.Size(531, 335)
    Me.Controls.Add(Me.Panel1)
    Me.Controls.Add(Me.ProgressBar1)
    Me.Controls.Add(Me.Label1)
    Me.Name = "PPTtoPDFForm"
    Me.Text = "PPT转PDF——示例工作室（www.pdf-tools.example)"
    Me.ResumeLayout(False)
    Me.PerformLayout()

End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents Panel1 As Panel
End Class
