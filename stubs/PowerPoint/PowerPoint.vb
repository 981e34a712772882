' Stand-in for PowerPoint's automation object (CreateObject("PowerPoint.Application")), which can't be
' had off Windows: it reads the slides of a .pptx (a zip) and exports each as a white PNG with the
' slide's text drawn on it. A binary .ppt is not read: Open throws.
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO
Imports System.IO.Compression
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions

<ProgId("PowerPoint.Application")>
Public Class Application
    Public Property Visible As Boolean
    Public Property WindowState As Integer
    Public ReadOnly Property Presentations As New Presentations

    ''' <summary>
    ''' Does nothing in this stub, unlike PowerPoint, which closes the application.
    ''' </summary>
    Public Sub Quit()
    End Sub
End Class

Public Class Presentations
    Public Function Open(fileName As String) As Presentation
        Dim drawing As XNamespace = "http://schemas.openxmlformats.org/drawingml/2006/main"
        Dim slides As New List(Of Slide)
        Using deck = ZipFile.OpenRead(fileName)
            Dim slideEntries = deck.Entries.
                Where(Function(entry) Regex.IsMatch(entry.FullName, "^ppt/slides/slide\d+\.xml$")).
                OrderBy(Function(entry) Integer.Parse(Regex.Match(entry.FullName, "\d+").Value))
            For Each entry In slideEntries
                Using stream = entry.Open()
                    Dim runs = XDocument.Load(stream).Descendants(drawing + "t").Select(Function(run) run.Value)
                    slides.Add(New Slide(String.Join(Environment.NewLine, runs)))
                End Using
            Next
        End Using
        Return New Presentation(slides)
    End Function
End Class

Public Class Presentation
    Public ReadOnly Property Slides As Slides

    Friend Sub New(slides As List(Of Slide))
        Me.Slides = New Slides(slides)
    End Sub

    ''' <summary>
    ''' Does nothing in this stub, unlike PowerPoint, which closes the presentation.
    ''' </summary>
    Public Sub Close()
    End Sub
End Class

Public Class Slides
    Private ReadOnly items As List(Of Slide)

    Friend Sub New(items As List(Of Slide))
        Me.items = items
    End Sub

    Public ReadOnly Property Count As Integer
        Get
            Return items.Count
        End Get
    End Property

    ' Counted from 1, as in PowerPoint.
    Default Public ReadOnly Property Item(index As Integer) As Slide
        Get
            Return items(index - 1)
        End Get
    End Property
End Class

Public Class Slide
    Private ReadOnly text As String

    Friend Sub New(text As String)
        Me.text = text
    End Sub

    ''' <summary>
    ''' filterName is ignored and a PNG is always written, unlike PowerPoint, which exports in the
    ''' graphic format that filterName names, such as "JPG".
    ''' </summary>
    Public Sub Export(fileName As String, filterName As String, scaleWidth As Integer, scaleHeight As Integer)
        Using image As New Bitmap(scaleWidth, scaleHeight), canvas = Graphics.FromImage(image), font As New Font(FontFamily.GenericSansSerif, scaleHeight / 20.0F, GraphicsUnit.Pixel)
            canvas.Clear(Color.White)
            canvas.DrawString(text, font, Brushes.Black, New RectangleF(scaleWidth / 20.0F, scaleHeight / 20.0F, scaleWidth * 0.9F, scaleHeight * 0.9F))
            image.Save(fileName, ImageFormat.Png)
        End Using
    End Sub
End Class
