<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs code that may show modal dialogs (message boxes) and closes each one as it opens,
''' keeping their titles and texts, and the forms themselves in closed when it is given.
''' </summary>
Public Module Dialogs
    Public Function CloseDialogs(ByVal action As Action, Optional ByVal closed As List(Of Form) = Nothing) As List(Of String)
        Dim shown As New List(Of String)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                    If f.Modal Then
                        Dim field = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                        shown.Add(f.Text & ": " & If(field Is Nothing, "", CStr(field.GetValue(f))))
                        f.Close()
                        If closed IsNot Nothing Then closed.Add(f)
                    End If
                Next
            End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Stop()
            timer.Dispose()
        End Try
        Return shown
    End Function
End Module
