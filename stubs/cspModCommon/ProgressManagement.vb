' Stand-in for the maker's cspModCommon.ProgressManagement: counts the steps of a long task and reports Begin, each step and Complete to a handler.
Namespace cspModCommon
    Public Class ProgressManagement
        Implements IDisposable
        Private ReadOnly _total As Integer
        Private ReadOnly _handler As EventHandler(Of ProgressManagementEventArgs)
        Private _current, _percent As Integer
        Private _done As Boolean
        Public Sub New(total As Integer, handler As Action(Of Object, ProgressManagementEventArgs))
            _total = Math.Max(total, 0)
            _handler = Sub(s, e) handler(s, e)
            Raise(ProgressState.Begin, True)
        End Sub
        ''' <summary>One step done.</summary>
        Public Sub Progress()
            _current = Math.Min(_current + 1, _total)
            Dim p = If(_total = 0, 100, CInt(_current * 100L \ _total))
            Dim moved = p <> _percent
            _percent = p
            Raise(ProgressState.Running, moved)
        End Sub
        Private Sub Raise(state As ProgressState, moved As Boolean)
            _handler(Me, New ProgressManagementEventArgs With {.State = state, .Current = _current, .Total = _total, .Percent = _percent, .IsPercentChanged = moved})
        End Sub
        Public Sub Dispose() Implements IDisposable.Dispose
            If _done Then Return
            _done = True
            Raise(ProgressState.Complete, False)
        End Sub
    End Class
End Namespace
