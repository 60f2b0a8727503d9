' Stand-in for the maker's cspAI.SendItem: one recommended disease code handed back to the screen.
Namespace cspAI
    Public Class SendItem
        Public Property Code As String = ""
    End Class
End Namespace
