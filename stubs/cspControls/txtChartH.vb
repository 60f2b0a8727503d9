' Stand-in for the maker's cspControls.txtChartH: a chart-number box. Enter (or the search button) announces the
' chart typed; the clear button empties the box. Text may hold "chart (name)" once a patient is shown.
Namespace cspControls
    Public Class txtChartH
        Inherits DevComponents.DotNetBar.Controls.TextBoxX

        ''' <summary>Raised with the chart number the user entered.</summary>
        Public Event Set_ChartLoaded(Chart As String)

        Public Sub New()
            AddHandler ButtonCustomClick, Sub(s, e) Text = ""
            AddHandler ButtonCustom2Click, Sub(s, e) LoadChart()
        End Sub

        ''' <summary>The chart number: the text before any " (name)" shown after it.</summary>
        Public Function GetChart() As String
            Dim t = If(Text, "").Trim()
            Dim i = t.IndexOf("("c)
            Return If(i >= 0, t.Substring(0, i), t).Trim()
        End Function

        Private Sub LoadChart()
            Dim c = GetChart()
            If c <> "" Then RaiseEvent Set_ChartLoaded(c)
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.KeyCode = Keys.Enter Then LoadChart()
        End Sub
    End Class
End Namespace
