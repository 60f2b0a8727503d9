' Stand-in for GrapeCity.Win.Spread.InputMan.CellType.ShortcutDictionaryEntry: a key and the action name it runs.
Namespace GrapeCity.Win.Spread.InputMan.CellType
    Public Class ShortcutDictionaryEntry
        Public Property Keys As System.Windows.Forms.Keys
        Public Property Action As String

        Public Sub New()
        End Sub

        Public Sub New(keys As System.Windows.Forms.Keys, action As String)
            Me.Keys = keys
            Me.Action = action
        End Sub
    End Class
End Namespace
