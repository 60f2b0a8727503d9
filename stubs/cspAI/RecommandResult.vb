' Stand-in for the maker's cspAI.Contracts.RecommandResult: the outcomes of a disease recommendation.
Namespace cspAI.Contracts
    Public Enum RecommandResult
        Success
        NoMatching
        WindowsVerionLow
        Failed
    End Enum
End Namespace
