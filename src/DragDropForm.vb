' Drops a PowerPoint file on the form and exports each of its slides as a PNG through PowerPoint
' automation. The drag-enter handler accepts only file drops. The drop handler checks the first
' file's extension and passes it to the converter. The converter creates a timestamped folder
' beside the source, exports the slides in order while advancing ProgressBar1, and then opens that
' folder.
Imports System.IO

Public Class DragDropForm
    Private Sub DragDropForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The form refuses drops until this is set; the converter switches it off and back on.
        AllowDrop = True
    End Sub

    Private Sub DragDropForm_DragEnter(sender As Object, e As DragEventArgs) Handles MyBase.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            ' For other data the Effect stays None, so the cursor shows no-drop and DragDrop does
            ' not fire.
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    Private Sub DragDropForm_DragDrop(sender As Object, e As DragEventArgs) Handles MyBase.DragDrop
        Dim files As String() = CType(e.Data.GetData(DataFormats.FileDrop), String())
        If files IsNot Nothing AndAlso files.Length > 0 Then
            ' Only the first file is converted; any other dropped files are ignored.
            Dim file As String = files(0)
            If Path.GetExtension(file).ToLower() = ".ppt" OrElse Path.GetExtension(file).ToLower() = ".pptx" Then
                ConvertPPTToImages(file)
            Else
                MessageBox.Show("请拖放 PPT 或 PPTX 文件！", "错误", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub

    Private Sub ConvertPPTToImages(pptPath As String)
        Dim pptFileName As String = Path.GetFileNameWithoutExtension(pptPath)
        ' A file named "Quarterly" gives the prefix "Quart"; names of five characters or fewer are
        ' kept whole.
        Dim prefix As String = If(pptFileName.Length > 5, pptFileName.Substring(0, 5), pptFileName)
        Dim timestamp As String = DateTime.Now.ToString("yyyyMMddHHmmss")
        ' The timestamp is accurate to the second, so two runs on the same file within one second
        ' share a folder.
        Dim outputDir As String = Path.Combine(Path.GetDirectoryName(pptPath), $"{prefix}_{timestamp}")

        ' 创建输出文件夹
        Directory.CreateDirectory(outputDir)

        ' 初始化 PowerPoint 应用程序
        Dim pptApp As Object = CreateObject("PowerPoint.Application")
        Dim presentation As Object = Nothing

        Try
            AllowDrop = False ' 转换期间不接受新的拖放
            presentation = pptApp.Presentations.Open(pptPath)
            Dim slideCount As Integer = presentation.Slides.Count
            ' Slides are numbered from 1, so Value i reaches Maximum on the last slide.
            ProgressBar1.Maximum = slideCount
            ProgressBar1.Value = 0

            ' 遍历每一页幻灯片
            For i As Integer = 1 To slideCount
                Dim slide As Object = presentation.Slides(i)
                Dim imagePath As String = Path.Combine(outputDir, $"Slide_{i}.png")

                ' 导出幻灯片为高清图片（PNG 格式，宽度 1920px，高度 1080px）
                slide.Export(imagePath, "PNG", 1920, 1080)

                ' 更新进度条
                ProgressBar1.Value = i
                ' This pumps messages so the bar repaints during the blocking export loop.
                Application.DoEvents()
            Next

            MessageBox.Show($"成功导出 {slideCount} 张图片！", "完成", MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' 打开输出目录
            Process.Start("explorer.exe", outputDir)

        Catch ex As Exception
            MessageBox.Show($"转换失败：{ex.Message}", "错误", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' This runs on both success and failure, so drops are accepted again.
            AllowDrop = True
            ' 关闭 PowerPoint
            If Not IsNothing(pptApp) Then
                pptApp.Quit()
                If System.Runtime.InteropServices.Marshal.IsComObject(pptApp) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(pptApp)
                pptApp = Nothing
            End If
        End Try
    End Sub
End Class
