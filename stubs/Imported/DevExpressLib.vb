' Stand-in for the maker's DevExpressLib assembly: the files import the namespace and use nothing from it, so it holds
' one empty module that lets the Imports resolve.
Namespace DevExpressLib
    Friend Module DevExpressLibMarker
    End Module
End Namespace
