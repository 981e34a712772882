' Stand-in for the WebView2 browser control, whose runtime is Windows-only: a plain control that
' fetches the page at Source with WebClient and shows its address and text, or the error's message.
Imports System.ComponentModel
Imports System.Net

Namespace Microsoft.Web.WebView2.Core
    Public Class CoreWebView2Environment
    End Class
End Namespace

Namespace Microsoft.Web.WebView2.WinForms
    Public Class WebView2
        Inherits Control
        Implements ISupportInitialize

        Private _source As Uri

        Public Property AllowExternalDrop As Boolean
        Public Property CreationProperties As Object
        Public Property ZoomFactor As Double = 1

        Public Property DefaultBackgroundColor As Color
            Get
                Return BackColor
            End Get
            Set(value As Color)
                BackColor = value
            End Set
        End Property

        Public Property Source As Uri
            Get
                Return _source
            End Get
            Set(value As Uri)
                _source = value
                Navigate(value)
            End Set
        End Property

        ''' <summary>
        ''' Completes at once and ignores environment, unlike WebView2, which creates and
        ''' initializes its CoreWebView2, with the given environment or a default one, before the
        ''' task finishes.
        ''' </summary>
        Public Function EnsureCoreWebView2Async(Optional environment As Core.CoreWebView2Environment = Nothing) As Task
            Return Task.CompletedTask
        End Function

        Private Async Sub Navigate(address As Uri)
            Dim shown As String
            Try
                Using client As New WebClient With {.Encoding = System.Text.Encoding.UTF8}
                    shown = Await client.DownloadStringTaskAsync(address)
                End Using
            Catch ex As Exception
                shown = ex.Message
            End Try
            If address Is _source Then
                Text = address.ToString() & Environment.NewLine & shown
                Invalidate()
            End If
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            TextRenderer.DrawText(e.Graphics, Text, Font, ClientRectangle, ForeColor, TextFormatFlags.WordBreak)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
