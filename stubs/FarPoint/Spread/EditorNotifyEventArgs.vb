' Stand-in for FarPoint.Win.Spread.EditorNotifyEventArgs: what the grid tells about its cell editor (a change, a button, a combo list).
Namespace FarPoint.Win.Spread
    Public Class EditorNotifyEventArgs
        Inherits EventArgs
        Public ReadOnly Property View As SpreadView
        Public ReadOnly Property EditingControl As Control
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Column As Integer

        Public Sub New(view As SpreadView, editingControl As Control, row As Integer, column As Integer)
            Me.View = view : Me.EditingControl = editingControl : Me.Row = row : Me.Column = column
        End Sub
    End Class
End Namespace
