' Stand-in for the maker's cspAI.Models.SendItem: one recommended disease code handed back to the screen.
Namespace cspAI.Models
    Public Class SendItem
        Public Property Code As String = ""
    End Class
End Namespace
