' Loads one month of ltcdrglist rows into a DataTable keyed on six columns, then copies the grade
' and ADL values from it onto each JdIbModel. GetDataTable must run first, and its table is then
' passed to SetLtcdrgDataToJdIb once for each patient stay.
Imports cspModCommon
Imports cspModCommon.modCommon

Public Class LtcdrglistRepository
    Public Shared Function GetDataTable(ymd As String) As DataTable
        Dim sql = $"
SELECT ldl_auto, ldl_saup, ldl_chart, ldl_ibymd, ldl_yuhyung, ldl_startymd, ldl_etc4, ldl_etc11 
FROM ltcdrglist
WHERE ldl_startymd LIKE '{MySql.Data.MySqlClient.MySqlHelper.EscapeString(Strings.Left(If(ymd, ""), 6))}%'
AND ldl_dc <> '1' "
        Dim result = My_SELECT(DbConnection, sql, WSREC.DBDir)
        result.PrimaryKey = New DataColumn() {
            result.Columns("ldl_saup"),
            result.Columns("ldl_chart"),
            result.Columns("ldl_ibymd"),
            result.Columns("ldl_yuhyung"),
            result.Columns("ldl_startymd"),
            result.Columns("ldl_auto")}
        Return result
    End Function

    Public Shared Sub SetLtcdrgDataToJdIb(dt As DataTable, jdib As JdIbModel)
        Dim select1 = $"
ldl_saup = '{jdib.Saup}'
AND ldl_chart = '{jdib.Chart}' 
AND ldl_ibymd = '{jdib.AdmissionDate}'
AND ldl_yuhyung = '{jdib.Yuhyung}'"
        Dim order = "ldl_startymd DESC"
        ' Several rows can match one stay, so sorting by ldl_startymd DESC and taking rows(0)
        ' keeps the latest; with no match the model is left unchanged.
        Dim rows = dt.Select(select1, order)
        If rows.Length > 0 Then
            jdib.LtcGrade = Trim(rows(0)!ldl_etc4 & "")
            jdib.ADL = Trim(rows(0)!ldl_etc11 & "")
        End If
    End Sub
End Class
