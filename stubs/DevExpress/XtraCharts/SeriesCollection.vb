' Stand-in for DevExpress.XtraCharts.SeriesCollection: the series of a chart; adding one redraws the chart.
Namespace DevExpress.XtraCharts
    Public Class SeriesCollection
        Inherits System.Collections.ObjectModel.Collection(Of Series)

        Private ReadOnly owner As ChartControl

        Friend Sub New(owner As ChartControl)
            Me.owner = owner
        End Sub

        Public Sub AddRange(items As Series())
            For Each s In items
                Add(s)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As Series)
            MyBase.InsertItem(index, item)
            owner.Invalidate()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            owner.Invalidate()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            owner.Invalidate()
        End Sub
    End Class
End Namespace
