''' <summary>
''' Runs code that opens modal windows in this process and answers each window that opens, in turn,
''' with the next handler; the window is closed after its handler if still open, and so is any
''' window that opens when no handler is left. A handler's failure is thrown once the code returns.
''' </summary>
Friend Module Dialogs

    Friend Sub Answer(action As Action, ParamArray handlers() As Action(Of Form))
        Dim known As New List(Of Form)(Application.OpenForms.Cast(Of Form))
        Dim running As Boolean = True
        Dim failures As New List(Of Exception)
        Watch(known, New Queue(Of Action(Of Form))(handlers), Function() running, failures)
        Try
            action()
        Finally
            running = False
        End Try
        If failures.Count > 0 Then Throw New AggregateException(failures)
    End Sub

    Private Sub Watch(known As List(Of Form), handlers As Queue(Of Action(Of Form)), running As Func(Of Boolean), failures As List(Of Exception))
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick,
            Sub()
                If Not running() Then timer.Dispose() : Return
                Dim opened As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible AndAlso Not known.Contains(f))
                If opened Is Nothing Then Return
                timer.Dispose()
                known.Add(opened)
                Dim handler As Action(Of Form) = If(handlers.Count > 0, handlers.Dequeue(), Nothing)
                Watch(known, handlers, running, failures)
                Try
                    handler?.Invoke(opened)
                Catch ex As Exception
                    failures.Add(ex)
                End Try
                If Not opened.IsDisposed AndAlso opened.Visible Then opened.Close()
            End Sub
        timer.Start()
    End Sub

    ''' <summary>The text of a message box, which Mono keeps in a field of its box.</summary>
    Friend Function MessageText(box As Form) As String
        Return CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box))
    End Function

End Module
