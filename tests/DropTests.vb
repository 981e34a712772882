Imports System.Drawing
Imports System.IO.Compression
Imports System.Text.RegularExpressions

Public Class DropTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets a fresh temp folder, because xUnit builds a new instance for every test and
    ''' calls Dispose after it; Dispose deletes the folder with all output.
    ''' </summary>
    Private ReadOnly folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())).FullName

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(folder, True)
    End Sub

    ' Drops a .pptx of three slides, each with one line of text, on form; returns the folder it made.
    Private Function DropDeck(form As Form, caption As String) As String
        ' The zip holds only three slide parts, each with a single drawingml text run naming its
        ' page.
        Dim deck = Path.Combine(folder, "Deck3slides.pptx")
        Using zip = ZipFile.Open(deck, ZipArchiveMode.Create)
            For i = 1 To 3
                Using writer As New StreamWriter(zip.CreateEntry($"ppt/slides/slide{i}.xml").Open())
                    writer.Write($"<p:sld xmlns:p=""http://schemas.openxmlformats.org/presentationml/2006/main"" xmlns:a=""http://schemas.openxmlformats.org/drawingml/2006/main""><a:p><a:r><a:t>第 {i} 页</a:t></a:r></a:p></p:sld>")
                End Using
            Next
        End Using
        Using form
            form.Show()
            ' The drop must raise exactly one message box, with the given caption; Using then
            ' disposes the form.
            Assert.Equal({caption}, Answered(Sub() Drop(form, deck)))
        End Using
        ' Single also checks that the drop made exactly one folder; GetDirectories skips the deck
        ' itself because it is a file.
        Return Directory.GetDirectories(folder).Single()
    End Function

    <Fact>
    Public Sub DeckDroppedOnTheImageWindowGivesOnePngPerSlide()
        Dim output = DropDeck(New DragDropForm(), "完成")
        Assert.Matches("^Deck3_\d{14}$", Path.GetFileName(output))
        For i = 1 To 3
            Using slide As New Bitmap(Path.Combine(output, $"Slide_{i}.png"))
                Assert.Equal(New Size(1920, 1080), slide.Size)
            End Using
        Next
        ' Nothing besides the three slide images may be written.
        Assert.Equal(3, Directory.GetFiles(output).Length)
    End Sub

    <Fact>
    Public Sub DeckDroppedOnThePdfWindowGivesImagesAndOnePdfPagePerSlide()
        Dim output = DropDeck(New PPTtoPDFForm(), "成功")
        Dim timestamp = Regex.Match(Path.GetFileName(output), "^PDF-(\d{14})$").Groups(1).Value
        Assert.NotEmpty(timestamp)
        ' This window pads slide numbers to three digits. Sorting the names keeps the check
        ' independent of the order GetFiles returns.
        Assert.Equal({"Slide_001.png", "Slide_002.png", "Slide_003.png"}, Directory.GetFiles(output, "*.png").Select(AddressOf Path.GetFileName).OrderBy(Function(f) f))
        ' The PDF's name reuses the 14-digit stamp taken from the folder name, so both must carry
        ' the same stamp.
        Dim pdf As New iTextSharp.text.pdf.PdfReader(Path.Combine(output, $"Deck3_{timestamp}.pdf"))
        Assert.Equal(3, pdf.NumberOfPages)
        Assert.True(pdf.GetPageSizeWithRotation(1).Width > pdf.GetPageSizeWithRotation(1).Height)
    End Sub

    <Fact>
    Public Sub OtherFilesAreRefusedWithTheErrorBox()
        Dim notes = Path.Combine(folder, "notes.txt")
        File.WriteAllText(notes, "not a deck")
        For Each form As Form In {New DragDropForm(), New PPTtoPDFForm()}
            Using form
                form.Show()
                ' Each window must answer the text file with exactly one error box.
                Assert.Equal({"错误"}, Answered(Sub() Drop(form, notes)))
            End Using
        Next
        ' Neither drop may create an output folder.
        Assert.Empty(Directory.GetDirectories(folder))
    End Sub
End Class
