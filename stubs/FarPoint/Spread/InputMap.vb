' Stand-in for FarPoint.Win.Spread.InputMap: which action a keystroke starts in the grid, with a parent map
' asked when this one has no entry. Kept as set.
Namespace FarPoint.Win.Spread
    Public Class InputMap
        Private ReadOnly _map As New Dictionary(Of Keystroke, Object)

        Public Property Parent As InputMap

        Public Sub Put(keystroke As Keystroke, actionMapKey As Object)
            _map(keystroke) = actionMapKey
        End Sub

        Public Sub Remove(keystroke As Keystroke)
            _map.Remove(keystroke)
        End Sub

        ''' <summary>The action bound to the keystroke here or in a parent map; Nothing when none.</summary>
        Public Function [Get](keystroke As Keystroke) As Object
            Dim v As Object = Nothing
            If _map.TryGetValue(keystroke, v) Then Return v
            Return Parent?.Get(keystroke)
        End Function

        Public Sub Clear()
            _map.Clear()
        End Sub
    End Class
End Namespace
