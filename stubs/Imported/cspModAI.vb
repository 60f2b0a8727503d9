' Stand-in for the maker's cspModAI assembly: the files import the namespace and use nothing from it, so it holds
' one empty module that lets the Imports resolve.
Namespace cspModAI
    Friend Module cspModAIMarker
    End Module
End Namespace
