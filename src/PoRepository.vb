' Reads operation dates from po. GetDataTable loads them once for a day, SetPoDataToJdIb picks the
' most recent one for a patient stay, and GetSusulYmd reads one stay directly.
Imports cspModCommon
Imports cspModCommon.modCommon

Public Class PoRepository
    Public Shared Function GetDataTable(Ymd As String) As DataTable
        ' When the ward setting for showing operation dates is off, Nothing is returned, and
        ' SetPoDataToJdIb then leaves the model untouched.
        If Not BaseListR.병동.수술일자표시 Then Return Nothing

        ' Grouping by chart, ibymd and ymd gives one row per key, which the primary key set below
        ' requires.
        Dim sql = $"
            SELECT po_chart, po_ibymd, po_ymd, po_susulymd FROM cs2002.po
            WHERE po_ymd <> ''
            AND po_susulymd <> ''
            AND po_ymd <= '{SqlText(Ymd)}'
            AND po_ibymd <= '{SqlText(Ymd)}'
            GROUP BY po_chart, po_ibymd, po_ymd"

        Dim dt = My_SELECT(DbConnection, sql, WSREC.DBDir)
        dt.PrimaryKey = New DataColumn() {dt.Columns("po_chart"), dt.Columns("po_ibymd"), dt.Columns("po_ymd")}
        Return dt
    End Function

    Public Shared Sub SetPoDataToJdIb(dt As DataTable, jdib As JdIbModel)
        If dt IsNot Nothing Then
            ' The row with the latest po_ymd on or before the stay's date is used; its po_susulymd
            ' is passed to getDate with Date.MinValue as the fallback argument.
            Dim select1 = $"po_chart = '{jdib.Chart}' AND po_ibymd = '{jdib.AdmissionDate}' AND po_ymd <= '{jdib.Date}'"
            Dim order = "po_ymd DESC"
            Dim rows = dt.Select(select1, order)
            If rows.Length > 0 Then jdib.PoSusulDate = getDate(Trim(rows(0)!po_susulymd & ""), Date.MinValue)
        End If
    End Sub

    Public Shared Function GetSusulYmd(chart As String, ibymd As String) As String
        Dim sql = $"
SELECT po_susulymd FROM po 
WHERE po_chart = '{SqlText(chart)}' 
AND po_ibymd = '{SqlText(ibymd)}' "

        Using reader = MyReader(DbConnection, sql, WSREC.DBDir)
            ' Only the first row is read, and an empty string is returned when no row exists.
            Return If(reader.Read, Trim(reader!po_susulymd & ""), "")
        End Using
    End Function

    Private Shared Function SqlText(value As String) As String
        Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(value, ""))
    End Function
End Class
