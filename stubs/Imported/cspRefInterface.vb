' Stand-in for the maker's cspRefInterface assembly: the files import the namespace and use nothing from it, so it holds
' one empty module that lets the Imports resolve.
Namespace cspRefInterface
    Friend Module cspRefInterfaceMarker
    End Module
End Namespace
