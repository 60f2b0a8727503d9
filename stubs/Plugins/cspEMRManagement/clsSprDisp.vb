' Stand-in for the plug-in cspEMRManagement.dll, class clsSprDisp: the printed chart forms of one admission (nursing
' treatment plan ntp, intake/output nsiosheet, vital signs vs, nursing records ns/nso). Each shows that table's rows
' of the patient for the dates asked, with a button that prints them.
Imports Plugins.PluginDialogs

Namespace cspEMRManagement
    Public Class clsSprDisp
        Private ReadOnly _chart, _ymd, _ibymd As String

        Public Sub New(chart As String, ymd As String, ibymd As String)
            _chart = chart : _ymd = ymd : _ibymd = ibymd
        End Sub

        Public Sub ntpFormDisplay(fromYmd As String, toYmd As String, preview As Boolean)
            ntpFormDisplay(_chart, fromYmd, toYmd, preview)
        End Sub

        Public Sub ntpFormDisplay(chart As String, fromYmd As String, toYmd As String, preview As Boolean)
            Display("간호처치계획", "ntp", "ntp", If(chart, _chart), fromYmd, toYmd, False)
        End Sub

        Public Sub IOSheetFormDisplay(fromYmd As String, toYmd As String)
            Display("섭취배설량", "nsiosheet", "io", _chart, fromYmd, toYmd, True)
        End Sub

        Public Sub vsFormDisplay(Optional chart As String = Nothing, Optional fromYmd As String = Nothing, Optional toYmd As String = Nothing, Optional printBigo As Boolean = False)
            Display("활력징후", "vs", "vs", If(chart, _chart), fromYmd, toYmd, True)
        End Sub

        ''' <summary>Nursing records of table ns (outpatients) or nso (others).</summary>
        Public Sub nsFormDisplay(fromYmd As String, toYmd As String, Optional table As String = "ns")
            Display("간호기록", If(table = "nso", "nso", "ns"), "ns", _chart, fromYmd, toYmd, True)
        End Sub

        ''' <summary>Rows of the chart in the date range (the whole admission when none is given), live rows only where
        ''' the table marks discontinued ones.</summary>
        Private Sub Display(title As String, table As String, p As String, chart As String, fromYmd As String, toYmd As String, hasDc As Boolean)
            Dim sql = $"SELECT * FROM {table} WHERE {p}_chart = @chart AND {p}_ymd BETWEEN @f AND @t" & If(hasDc, $" AND IFNULL({p}_dc, '') <> '1'", "") & $" ORDER BY {p}_ymd"
            Dim f = If(String.IsNullOrEmpty(fromYmd), _ibymd, fromYmd)
            Dim t = If(String.IsNullOrEmpty(toYmd), "99999999", toYmd)
            ShowRows($"{title} {chart}", Query(Nothing, Nothing, sql, New With {chart, f, t}))
        End Sub
    End Class
End Namespace
