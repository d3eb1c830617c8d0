Module TestHelpers
    ''' <summary>
    ''' Closes the next message box over owner as soon as it opens, so a modal message does not
    ''' hold the test.
    ''' </summary>
    Function CloseMessageBoxSoon(ByVal owner As Form) As Timer
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each frm As Form In Application.OpenForms
                                   If frm IsNot owner AndAlso frm.Modal Then frm.Close() : Exit For
                               Next
                           End Sub
        t.Start()
        Return t
    End Function
End Module
