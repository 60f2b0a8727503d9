' Stand-in for the maker's cspModCommon.ProgressManagementEventArgs: the progress of a long task: state, percent and whether the percent moved.
Namespace cspModCommon
    Public Class ProgressManagementEventArgs
        Inherits EventArgs
        Public Property State As ProgressState
        Public Property Current As Integer
        Public Property Total As Integer
        Public Property Percent As Integer
        Public Property IsPercentChanged As Boolean
    End Class
End Namespace
