' Test helper: closes the message boxes that a call opens, and returns each as "caption: text".
Module Caixas
    Function Fechando(acao As Action) As List(Of String)
        Dim vistas As New List(Of String)
        ' A WinForms timer keeps ticking inside a message box's modal loop, so it can close the
        ' boxes the action opens.
        Dim relogio As New Timer With {.Interval = 200}
        AddHandler relogio.Tick, Sub()
                                     ' Boxes are found by the private class and field names of the
                                     ' WinForms implementation in use.
                                     For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.GetType().Name = "MessageBoxForm").ToList()
                                         vistas.Add(f.Text & ": " & CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                                         f.Close()
                                     Next
                                 End Sub
        relogio.Start()
        Try
            acao()
        Finally
            relogio.Stop()
        End Try
        Return vistas
    End Function
End Module
