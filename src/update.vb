''' <summary>
''' Form class whose Load handler is empty and does nothing.
''' </summary>
Class update

    Private Sub update_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
