' Stand-in for FarPoint.Win.Spread.DialogKeyEventArgs: what the grid tells about a dialog key (Enter, Tab, arrows) pressed in it.
Namespace FarPoint.Win.Spread
    Public Class DialogKeyEventArgs
        Inherits EventArgs
        Public ReadOnly Property KeyCode As Keys
        Public ReadOnly Property KeyData As Keys
        Public Property Handled As Boolean

        Public Sub New(keyData As Keys)
            Me.KeyData = keyData : KeyCode = keyData And Keys.KeyCode
        End Sub

        Public Sub New(keyData As Keys, handled As Boolean)
            Me.New(keyData)
            Me.Handled = handled
        End Sub
    End Class
End Namespace
