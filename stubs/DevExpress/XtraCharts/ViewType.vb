' Stand-in for DevExpress.XtraCharts.ViewType: the kind of series drawing.
Namespace DevExpress.XtraCharts
    Public Enum ViewType
        Line = 0
        Point = 1
        Bar = 2
    End Enum
End Namespace
