' Stand-in for the maker's cspAI.Features.PredictDisease: names the handler that receives recommended disease codes.
Namespace cspAI.Features
    Public Class PredictDisease
        Public Delegate Sub SendEventHandler(items As List(Of Models.SendItem))
    End Class
End Namespace
