' Stand-in for the maker's cspAI.Contracts.DiseaseRecommander, a client of an outside AI service that suggests
' diseases. That service is not here: this plain stand-in keeps the program name and oriental-medicine flag it is
' given and recommends nothing.
Namespace cspAI.Contracts
    Public Class DiseaseRecommander
        Implements IDisposable
        Private ReadOnly _programName As Func(Of String)
        Private ReadOnly _hanbang As Func(Of Boolean)
        Public Sub New(programName As Func(Of String), hanbang As Func(Of Boolean))
            _programName = programName : _hanbang = hanbang
        End Sub
        ''' <summary>Whether recommendations are offered: never, with no service here.</summary>
        Public ReadOnly Property Use As Boolean = False
        ''' <summary>Asks for diseases that fit the given codes; with no service, nothing matches and nothing is sent.</summary>
        Public Function Recommand(codes As List(Of String), send As Features.PredictDisease.SendEventHandler) As Task(Of RecommandResult)
            Return Task.FromResult(RecommandResult.NoMatching)
        End Function
        ''' <summary>Closes the recommendation window; none is shown here.</summary>
        Public Sub HideForm()
        End Sub
        ''' <summary>Ends the client: its form is hidden.</summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            HideForm()
        End Sub
    End Class
End Namespace
