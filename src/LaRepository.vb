' Checks whether a patient has a lab record on the order's day that is linked to the given order,
' by querying a monthly la table named from the order date. It returns False early when that
' month's table does not exist.
Imports cspModCommon
Imports cspModCommon.modCommon

Public Class LaRepository
    ''' <summary>
    ''' 해당환자 해당일자에 진단관련 검사가 있는지 확인
    ''' </summary>
    ''' <param name="jr">의사</param>
    ''' <param name="jy">처방</param>
    ''' <returns>false:없음,true:있음</returns>
    Public Shared Function GetExistsOfLab(chAuto As Long, jr As cspCalculateStructure.clsCalculateStructure.jrRecord, jy As cspCalculateStructure.clsCalculateStructure.jyRecord) As Boolean
        Dim lb_dbname As String = "la" & Microsoft.VisualBasic.Left(jr.Ymd, 6) '검사투시는 년월로 구분

        If Not TableManagement.Instance.Exists(WSREC.DBDir, lb_dbname) Then Return False

        Dim sql As String
        ' MID is 1-based, so the chart is read from key characters 6 to 13 and the date from
        ' characters 21 to 28; Nothing values are compared as empty strings.
        sql = $"  
SELECT 1 FROM {lb_dbname} 
WHERE la_chauto = {chAuto} 
AND la_jyauto = {jy.OldJyAuto}
AND MID(la_key,6,8) = '{MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(jr.Chart, ""))}'
AND MID(la_key,21,8) = '{MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(jr.Ymd, ""))}'
AND la_etc4 = '1' 
AND la_dc <> '1'"

        Using reader = MyReader(DbConnection, sql, WSREC.DBDir)
            Return reader.Read
        End Using
    End Function
End Class
