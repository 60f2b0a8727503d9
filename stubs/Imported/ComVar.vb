' Stand-in for the maker's ComVar assembly: the files import the namespace and use nothing from it, so it holds
' one empty module that lets the Imports resolve.
Namespace ComVar
    Friend Module ComVarMarker
    End Module
End Namespace
