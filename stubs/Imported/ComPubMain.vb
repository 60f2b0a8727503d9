' Stand-in for the maker's ComPubMain assembly: the files import the namespace and use nothing from it, so it holds
' one empty module that lets the Imports resolve.
Namespace ComPubMain
    Friend Module ComPubMainMarker
    End Module
End Namespace
