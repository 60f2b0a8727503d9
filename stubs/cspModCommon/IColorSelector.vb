' Stand-in for the maker's cspModCommon.IColorSelector: the row colour of a code for a user.
Namespace cspModCommon
    Public Delegate Function IColorSelector(code As String, id As String) As Color
End Namespace
