<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Modal

    ''' <summary>
    ''' Runs open, which shows a modal window or message box, hands that window to inspect while it
    ''' is open, closes it, and returns its caption.
    ''' </summary>
    Function closeModal(ByVal open As Action, Optional ByVal inspect As Action(Of Form) = Nothing) As String
        Dim caption As String = Nothing
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick, _
            Sub()
                For Each window As Form In Application.OpenForms
                    If window.Modal Then
                        timer.Stop()
                        caption = window.Text
                        If inspect IsNot Nothing Then inspect(window)
                        window.Close()
                        Exit For
                    End If
                Next
            End Sub
        timer.Start()
        open()
        timer.Dispose()
        Return caption
    End Function
End Module
