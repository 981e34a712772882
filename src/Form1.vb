''' <summary>
''' Acts as a launcher whose click handlers each open another form or a web address, sharing no
''' state, and because every form is shown modelessly, repeated clicks open further independent
''' windows.
''' </summary>
Public Class Form1
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click

        Dim imageForm = New DragDropForm()
        imageForm.Show()

    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        Dim pdfForm = New PPTtoPDFForm()
        pdfForm.Show()
    End Sub

    Private Sub PictureBox5_Click(sender As Object, e As EventArgs) Handles PictureBox5.Click
        ' Shows the page inside the application's own window, whereas PictureBox4 hands the same
        ' address to the default browser.
        Dim web_form = New my_web_vis("http://ppt.vendor.example/")
        web_form.Show()
    End Sub

    Private Sub PictureBox4_Click(sender As Object, e As EventArgs) Handles PictureBox4.Click
        ' 使用默认浏览器打开PPT网页
        Try
            Dim url As String = "http://ppt.vendor.example/"
            ' UseShellExecute must be True so the shell opens the URL with the default browser;
            ' otherwise Process.Start treats the address as an executable and fails.
            Dim processStartInfo As New ProcessStartInfo(url) With {.UseShellExecute = True}
            Process.Start(processStartInfo)
        Catch ex As Exception
            ' Any launch failure is reported in a dialog instead of escaping the click handler.
            MessageBox.Show("打开网页时出错: " & ex.Message, "错误", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub PictureBox3_Click(sender As Object, e As EventArgs) Handles PictureBox3.Click
        Dim web_form = New my_web_vis("http://aisou.chat-ppt.cn/")
        web_form.Show()

    End Sub

    Private Sub PictureBox6_Click(sender As Object, e As EventArgs) Handles PictureBox6.Click
        Dim web_form = New my_web_vis("http://ppt-to-text.vendor.example/")
        web_form.Show()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim update_form = New UpdateForm()
        update_form.Show()
    End Sub
End Class
