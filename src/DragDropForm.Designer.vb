<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class DragDropForm
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DragDropForm))
        Label1 = New Label()
        ProgressBar1 = New ProgressBar()
        SuspendLayout()
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.BackColor = Color.FromArgb(CByte(128), CByte(128), CByte(255))
        Label1.ForeColor = SystemColors.HighlightText
        Label1.Location = New Point(186, 129)
        Label1.Name = "Label1"
        Label1.Size = New Size(178, 24)
        Label1.TabIndex = 0
        Label1.Text = "拖拽 PPT 文件到此处"
        ' 
        ' ProgressBar1
        ' 
        ProgressBar1.Location = New Point(186, 175)
        ProgressBar1.Name = "ProgressBar1"
        ProgressBar1.Size = New Size(178, 34)
        ProgressBar1.TabIndex = 1
        ' 
        ' DragDropForm
        ' 
        AutoScaleDimensions = New SizeF(11F, 24F)
        AutoScaleMode = AutoScaleMode.Font
        BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), Image)
        ClientSize = New Size(533, 331)
        Controls.Add(ProgressBar1)
        Controls.Add(Label1)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        Name = "DragDropForm"
        ShowIcon = False
        Text = "PPT转高清图片"
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents ProgressBar1 As ProgressBar
End Class
