' Stand-in for the maker's ComPlugInSet assembly: the files import the namespace and use nothing from it, so it holds
' one empty module that lets the Imports resolve.
Namespace ComPlugInSet
    Friend Module ComPlugInSetMarker
    End Module
End Namespace
