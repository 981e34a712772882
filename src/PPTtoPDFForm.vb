' Converts a dropped PowerPoint file to a PDF. It drives PowerPoint through late-bound COM
' automation and builds the PDF with iTextSharp. On a drop, the first file's path is passed to
' ConvertPPTtoImagesAndMergeToPDF if it ends in .ppt or .pptx. That method exports each slide as a
' PNG into a new timestamped folder beside the source, then calls MergeImagesToPDF to place the
' images one per landscape A4 page. Both steps share ProgressBar1, and drops stay disabled until
' the run ends.
Imports System.Windows.Forms
Imports System.IO
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.Drawing.Imaging
Imports System.Text.RegularExpressions

Public Class PPTtoPDFForm
    ' 窗口加载事件，初始化设置
    Private Sub PPTtoPDFForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.AllowDrop = True
        ProgressBar1.Visible = False ' 默认隐藏进度条
    End Sub

    ' 处理拖拽进入事件，检查是否为文件
    Private Sub PPTtoPDFForm_DragEnter(sender As Object, e As DragEventArgs) Handles MyBase.DragEnter
        ' Any other data format leaves Effect at its default, so the form refuses the drop.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy ' 允许复制效果
        End If
    End Sub

    ' 处理文件拖入事件，筛选 PPT/PPTX 文件并转换
    Private Sub PPTtoPDFForm_DragDrop(sender As Object, e As DragEventArgs) Handles MyBase.DragDrop
        Dim files() As String = e.Data.GetData(DataFormats.FileDrop)
        If files IsNot Nothing AndAlso files.Length > 0 Then
            ' Only the first dropped path is converted and extra files are ignored; the extension
            ' check is case-insensitive, so "deck.PPTX" qualifies.
            Dim filePath As String = files(0)
            ' 检查文件类型是否为 PPT 或 PPTX
            If Path.GetExtension(filePath).ToLower() = ".ppt" OrElse Path.GetExtension(filePath).ToLower() = ".pptx" Then
                ConvertPPTtoImagesAndMergeToPDF(filePath)
            Else
                MessageBox.Show("请拖放 PPT 或 PPTX 文件！", "错误", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub

    ' 将 PPT/PPTX 转换为图片并合并为 PDF
    Private Sub ConvertPPTtoImagesAndMergeToPDF(pptPath As String)
        Dim pdfPath As String = ""
        Dim outputFolder As String = ""
        Dim pptApplication As Object = Nothing
        Dim presentation As Object = Nothing

        Try
            ' 获取 PPT 文件名（不包含扩展名），截取前5个字符
            Dim pptNameNoExt As String = Path.GetFileNameWithoutExtension(pptPath)
            ' Keeps at most five characters of the name, e.g. "QuarterlyReview" gives "Quart",
            ' while shorter names are used whole. The same 14-digit timestamp names both the
            ' folder and the PDF, so two runs started within one second share a folder.
            Dim shortName As String = If(pptNameNoExt.Length > 5, pptNameNoExt.Substring(0, 5), pptNameNoExt)
            Dim timestamp As String = DateTime.Now.ToString("yyyyMMddHHmmss") ' 生成时间戳
            outputFolder = Path.Combine(Path.GetDirectoryName(pptPath), $"PDF-{timestamp}") ' 输出文件夹
            Directory.CreateDirectory(outputFolder) ' 创建输出文件夹
            pdfPath = Path.Combine(outputFolder, $"{shortName}_{timestamp}.pdf") ' PDF 输出路径
            ProgressBar1.Visible = True ' 显示进度条
            ' Application.DoEvents in both loops lets queued UI messages run, so without this a
            ' second drop could start a nested conversion mid-run.
            Me.AllowDrop = False ' 转换期间不接受新的拖放
            ProgressBar1.Minimum = 0

            ' 启动 PowerPoint 应用
            pptApplication = CreateObject("PowerPoint.Application")
            pptApplication.Visible = True
            ' 将 PowerPoint 窗口调至底部（最小化）
            pptApplication.WindowState = 2

            ' 打开 PPT 文件
            presentation = pptApplication.Presentations.Open(pptPath)
            Dim slideCount As Integer = presentation.Slides.Count
            ' Two units per slide: the export loop fills the first half, one unit per slide, and
            ' MergeImagesToPDF fills the second.
            ProgressBar1.Maximum = slideCount * 2 ' 进度条最大值为幻灯片数 x 2（导出 + 合并 PDF）

            ' 遍历每一页幻灯片，导出为图片
            For i As Integer = 1 To slideCount
                Dim slide = presentation.Slides(i)
                ' The D3 format pads the index, e.g. slide 7 becomes Slide_007.png;
                ' MergeImagesToPDF reads this number back to order the pages.
                Dim imagePath As String = Path.Combine(outputFolder, $"Slide_{i:D3}.png") ' 图片输出路径
                ' 导出当前幻灯片为 PNG 图片，宽度 1920，高度 1080
                slide.Export(imagePath, "PNG", 1920, 1080)
                ProgressBar1.Value = i ' 更新进度条
                Application.DoEvents() ' 处理 UI 事件
            Next

            ' 将导出的图片合并为 PDF
            MergeImagesToPDF(outputFolder, pdfPath, slideCount)
            ProgressBar1.Value = ProgressBar1.Maximum ' 设置进度条为最大值

            ' 显示成功提示并打开输出文件夹
            MessageBox.Show($"PDF 生成成功！路径：{pdfPath}", "成功", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Reached only when every step above succeeded; any exception jumps to the error box,
            ' which shows the intended PDF path, or an empty path if the failure came before it
            ' was set.
            Process.Start("explorer.exe", outputFolder)

        Catch ex As Exception
            ' 捕获异常并显示错误信息
            MessageBox.Show($"转换失败：{ex.Message}{Environment.NewLine}路径：{pdfPath}", "错误", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' 关闭 PPT 和 PowerPoint 应用，释放资源
            If presentation IsNot Nothing Then
                ' Close errors are swallowed so the COM reference is still released and PowerPoint
                ' is still asked to quit; the presentation is released before the application that
                ' owns it.
                Try
                    presentation.Close()
                Catch : End Try
                If System.Runtime.InteropServices.Marshal.IsComObject(presentation) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(presentation)
            End If
            If pptApplication IsNot Nothing Then
                Try
                    pptApplication.Quit()
                Catch : End Try
                If System.Runtime.InteropServices.Marshal.IsComObject(pptApplication) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(pptApplication)
            End If

            ' Runs on success and failure alike, so drops are re-enabled after every run.
            ProgressBar1.Visible = False ' 隐藏进度条
            Me.AllowDrop = True
        End Try
    End Sub

    ' 将图片合并为 PDF
    Private Sub MergeImagesToPDF(imageFolder As String, pdfPath As String, slideCount As Integer)
        Dim pdfDoc As iTextSharp.text.Document = Nothing
        Dim pdfWriter As iTextSharp.text.pdf.PdfWriter = Nothing
        Dim pdfStream As FileStream = Nothing

        Try
            ' 创建 PDF 文档（A4 横向）
            pdfDoc = New iTextSharp.text.Document(PageSize.A4.Rotate(), 10, 10, 10, 10)
            ' FileMode.Create overwrites an existing file of the same name.
            pdfStream = New FileStream(pdfPath, FileMode.Create)
            pdfWriter = iTextSharp.text.pdf.PdfWriter.GetInstance(pdfDoc, pdfStream)
            pdfDoc.Open()

            ' 获取所有导出的图片并排序
            Dim imageFiles As String() = Directory.GetFiles(imageFolder, "*.png")
            ' Sorts by the first run of digits in each file name, so Slide_010 follows Slide_009
            ' numerically; a name with no digits sorts as 0, ahead of the slides.
            Dim sortedFiles As List(Of String) = imageFiles.OrderBy(
        Function(f)
            Dim numberMatch As Match = Regex.Match(Path.GetFileNameWithoutExtension(f), "\d+")
            Return If(numberMatch.Success, Integer.Parse(numberMatch.Value), 0)
        End Function
    ).ToList()

            ' 遍历图片，添加到 PDF 文档
            For i As Integer = 0 To sortedFiles.Count - 1
                Dim img As iTextSharp.text.Image = iTextSharp.text.Image.GetInstance(sortedFiles(i))
                ' 计算宽高缩放比例，保证图片适应 PDF 页面
                Dim scaleWidth As Single = (pdfDoc.PageSize.Width - pdfDoc.LeftMargin - pdfDoc.RightMargin) / img.Width
                Dim scaleHeight As Single = (pdfDoc.PageSize.Height - pdfDoc.TopMargin - pdfDoc.BottomMargin) / img.Height
                Dim scale As Single = Math.Min(scaleWidth, scaleHeight)
                ' 调整图片大小并设置对齐方式（居中）
                img.ScalePercent(scale * 100)
                img.Alignment = iTextSharp.text.Image.ALIGN_CENTER
                pdfDoc.Add(img) ' 添加图片到 PDF
                If i < sortedFiles.Count - 1 Then
                    pdfDoc.NewPage() ' 除最后一页外，每页新建页面
                End If
                ' 更新进度条（后一半进度表示合并 PDF）
                ProgressBar1.Value = CInt(ProgressBar1.Maximum / 2 + i * (ProgressBar1.Maximum / 2) / slideCount)
                Application.DoEvents() ' 处理 UI 事件
            Next
            ' Closing writes out the PDF, so its failure (no image added, say) is reported.
            pdfDoc.Close()

        Catch ex As Exception
            ' 捕获异常并抛出带详细信息的异常
            Throw New Exception($"合并图片到 PDF 失败：{ex.Message}")
        Finally
            ' 关闭 PDF 文档，释放资源
            If pdfDoc IsNot Nothing Then
                ' After a failure the document is closed before the writer, close errors are
                ' ignored, and the file is released.
                Try
                    pdfDoc.Close()
                Catch : End Try
            End If
            If pdfWriter IsNot Nothing Then
                Try
                    pdfWriter.Close()
                Catch : End Try
            End If
            If pdfStream IsNot Nothing Then pdfStream.Dispose()
        End Try
    End Sub

End Class
