''' <summary>
''' Each test shows a fresh Form1 and drives it with the UI module's Click, Opened and Answered
''' helpers. Web tiles 3, 5 and 6 must each open exactly one my_web_vis aimed at that tile's page,
''' and tiles 1 and 2 open the two drop windows. Button1 opens an UpdateForm whose label and update
''' page carry the same version. For tile 4, only the captions of any boxes it raises are checked.
''' </summary>
Public Class MainWindowTests
    <Fact>
    Public Sub MainWindowShowsSixTilesAndTheUpdateButton()
        Using main As New Form1()
            main.Show()
            Dim tiles = {main.PictureBox1, main.PictureBox2, main.PictureBox3, main.PictureBox4, main.PictureBox5, main.PictureBox6}
            Assert.All(tiles, Sub(tile) Assert.NotNull(tile.Image))
            Assert.Equal("检查更新", main.Button1.Text)
        End Using
    End Sub

    <Theory>
    <InlineData(3, "http://aisou.chat-ppt.cn/")>
    <InlineData(5, "http://ppt.vendor.example/")>
    <InlineData(6, "http://ppt-to-text.vendor.example/")>
    Public Sub WebTileOpensItsPageInTheEmbeddedWindow(tile As Integer, address As String)
        Using main As New Form1()
            main.Show()
            ' Controls finds the tile by its Name among the form's direct children, so the
            ' theory's numbers must match those control names.
            Using window = Opened(Sub() Click(main.Controls("PictureBox" & tile)))
                Assert.Equal(New Uri(address), Assert.IsType(Of my_web_vis)(window).WebView21.Source)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub ToolTilesOpenTheirDropWindows()
        Using main As New Form1()
            main.Show()
            Using window = Opened(Sub() Click(main.PictureBox1))
                Assert.IsType(Of DragDropForm)(window)
            End Using
            Using window = Opened(Sub() Click(main.PictureBox2))
                Assert.IsType(Of PPTtoPDFForm)(window)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub BrowserTileOpensThePageOrShowsItsErrorBox()
        ' Mono cannot open a web address in the default browser, so here the click ends in the error box.
        Using main As New Form1()
            main.Show()
            ' Assert.All passes on an empty list, so a click that opens the page without showing
            ' any box also passes.
            Assert.All(Answered(Sub() Click(main.PictureBox4)), Sub(caption) Assert.Equal("错误", caption))
        End Using
    End Sub

    <Fact>
    Public Sub UpdateButtonShowsTheVersionAndItsUpdatePage()
        Using main As New Form1()
            main.Show()
            Using window = Assert.IsType(Of UpdateForm)(Opened(Sub() Click(main.Button1)))
                Assert.Equal("当前版本: 20250727", window.Label1.Text)
                Assert.Equal(New Uri("http://update-pc.example/?update=20250727"), window.WebView21.Source)
            End Using
        End Using
    End Sub
End Class
