' Stand-in for the maker's cspDraw assembly: the files import the namespace and use nothing from it, so it holds
' one empty module that lets the Imports resolve.
Namespace cspDraw
    Friend Module cspDrawMarker
    End Module
End Namespace
