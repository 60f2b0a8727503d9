''' <summary>Answers the modal windows (message boxes, dialogs) that a screen opens while a test runs one of its actions.</summary>
Public Module Dialogs
    ''' <summary>Runs action, handing each modal window that comes up (once) to answer; returns the windows' types in order.</summary>
    Public Function Answering(action As Action, answer As Action(Of Form)) As List(Of String)
        Dim seen As New List(Of Form)
        Dim t As New Windows.Forms.Timer With {.Interval = 150}
        AddHandler t.Tick, Sub()
                               For Each d In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal AndAlso x.Visible AndAlso Not seen.Contains(x)).ToList()
                                   seen.Add(d) : answer(d)
                               Next
                           End Sub
        t.Start()
        Try
            action()
        Finally
            t.Stop() : t.Dispose()
        End Try
        Return seen.Select(Function(x) x.GetType().Name).ToList()
    End Function

    ''' <summary>Presses the window's first button whose text is one of texts (a message box's Yes/No, a dialog's 확인...).</summary>
    Public Function Press(ParamArray texts As String()) As Action(Of Form)
        Return Sub(d) Buttons(d).FirstOrDefault(Function(b) texts.Contains(b.Text))?.PerformClick()
    End Function

    Private Function Buttons(c As Control) As IEnumerable(Of Button)
        Return c.Controls.OfType(Of Button).Concat(c.Controls.Cast(Of Control).SelectMany(Function(x) Buttons(x)))
    End Function
End Module
