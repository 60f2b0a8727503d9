' Stand-in for FarPoint.Win.Spread.Keystroke: a key with its modifiers, or a typed character, that an
' InputMap binds to an action.
Namespace FarPoint.Win.Spread
    Public Class Keystroke
        Public ReadOnly Property KeyCode As Keys
        Public ReadOnly Property Modifiers As Keys
        Public ReadOnly Property KeyChar As Char
        Public ReadOnly Property OnKeyUp As Boolean

        Public Sub New(keyCode As Keys, modifiers As Keys)
            Me.KeyCode = keyCode : Me.Modifiers = modifiers
        End Sub

        Public Sub New(keyCode As Keys, modifiers As Keys, onKeyUp As Boolean)
            Me.New(keyCode, modifiers)
            Me.OnKeyUp = onKeyUp
        End Sub

        Public Sub New(keyChar As Char)
            Me.KeyChar = keyChar
        End Sub

        Public Overrides Function Equals(obj As Object) As Boolean
            Dim k = TryCast(obj, Keystroke)
            Return k IsNot Nothing AndAlso k.KeyCode = KeyCode AndAlso k.Modifiers = Modifiers AndAlso k.KeyChar = KeyChar AndAlso k.OnKeyUp = OnKeyUp
        End Function

        Public Overrides Function GetHashCode() As Integer
            Return (CInt(KeyCode) Xor CInt(Modifiers)) * 31 + AscW(KeyChar)
        End Function
    End Class
End Namespace
