' Stand-in for FarPoint.Win.IBorder: a border the grid draws round a cell.
Namespace FarPoint.Win
    Public Interface IBorder
        ''' <summary>Draws the border inside a cell's rectangle.</summary>
        Sub Paint(g As Graphics, bounds As Rectangle)
    End Interface
End Namespace
