Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Drives the forms the way Windows Forms does and answers their message boxes.
Module UI
    Private Sub Raise(target As Control, handler As String, e As EventArgs)
        GetType(Control).GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {e})
    End Sub

    Sub Click(target As Control)
        Raise(target, "OnClick", EventArgs.Empty)
    End Sub

    Sub Drop(target As Form, file As String)
        Dim data As New DataObject(DataFormats.FileDrop, {file})
        Raise(target, "OnDragDrop", New DragEventArgs(data, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
    End Sub

    ' The one window that action opens.
    Function Opened(action As Action) As Form
        Dim before = Application.OpenForms.Cast(Of Form)().ToList()
        action()
        Return Application.OpenForms.Cast(Of Form)().Except(before).Single()
    End Function

    ' Runs action, closing each message box that it shows; returns their captions.
    Function Answered(action As Action) As List(Of String)
        Dim captions As New List(Of String)
        Using timer As New Timer With {.Interval = 200}
            AddHandler timer.Tick,
                Sub()
                    For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                        captions.Add(box.Text)
                        box.Close()
                    Next
                End Sub
            timer.Start()
            action()
        End Using
        Return captions
    End Function
End Module
