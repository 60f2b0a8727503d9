' Stand-in for the maker's cspAI.Contracts.DiseaseRecommander, a client of an outside AI service that suggests
' diseases. That service is not here: this plain stand-in keeps the program name and oriental-medicine flag it is
' given and recommends nothing.
Namespace cspAI.Contracts
    Public Class DiseaseRecommander
        Private ReadOnly _programName As Func(Of String)
        Private ReadOnly _hanbang As Func(Of Boolean)
        Public Sub New(programName As Func(Of String), hanbang As Func(Of Boolean))
            _programName = programName : _hanbang = hanbang
        End Sub
    End Class
End Namespace
