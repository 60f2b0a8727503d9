' Stand-in for the maker's oraVariable assembly: the files import the namespace and use nothing from it, so it holds
' one empty module that lets the Imports resolve.
Namespace oraVariable
    Friend Module oraVariableMarker
    End Module
End Namespace
Namespace oraVariable.clsCalculateStructure
    ''' <summary>The record class as named through this namespace: the same records as cspCalculateStructure's.</summary>
    Public Class clsCalculateStructure
        Inherits cspCalculateStructure.clsCalculateStructure
    End Class
End Namespace
