' Stand-in for the maker's cspARS assembly: the files import the namespace and use nothing from it, so it holds
' one empty module that lets the Imports resolve.
Namespace cspARS
    Friend Module cspARSMarker
    End Module
End Namespace
