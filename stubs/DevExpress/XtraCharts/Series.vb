' Stand-in for DevExpress.XtraCharts.Series: a named run of points read from a data source; the argument
' (category) and the value come from the members named in ArgumentDataMember and ValueDataMembers.
Imports System.ComponentModel

Namespace DevExpress.XtraCharts
    Public Class Series
        Public Sub New(name As String, viewType As ViewType)
            Me.Name = name
            Me.ViewType = viewType
            View = If(viewType = ViewType.Line, New LineSeriesView, New SeriesViewBase)
        End Sub

        Public Property Name As String
        Public ReadOnly Property ViewType As ViewType
        Public ReadOnly Property View As SeriesViewBase
        Public Property ArgumentDataMember As String = ""
        Public ReadOnly Property ValueDataMembers As New List(Of String)
        Public Property DataSource As Object

        ''' <summary>The (argument, value) pairs of the data source, in its order.</summary>
        Friend Function Points() As List(Of KeyValuePair(Of String, Double))
            Dim list As New List(Of KeyValuePair(Of String, Double))
            If DataSource Is Nothing OrElse ValueDataMembers.Count = 0 Then Return list
            Dim props = ListBindingHelper.GetListItemProperties(DataSource)
            Dim arg = props.Find(ArgumentDataMember, True), val = props.Find(ValueDataMembers(0), True)
            If val Is Nothing Then Return list
            For Each row In DirectCast(ListBindingHelper.GetList(DataSource), IEnumerable)
                Dim v = val.GetValue(row)
                If v Is Nothing OrElse IsDBNull(v) OrElse Not IsNumeric(v) Then Continue For
                Dim a = If(arg Is Nothing, "", Convert.ToString(arg.GetValue(row)))
                list.Add(New KeyValuePair(Of String, Double)(a, CDbl(v)))
            Next
            Return list
        End Function
    End Class
End Namespace
