' Stand-in for the maker's oraConnector assembly: the files import the namespace and use nothing from it, so it holds
' one empty module that lets the Imports resolve.
Namespace oraConnector
    Friend Module oraConnectorMarker
    End Module
End Namespace
