Imports cspCalculateStructure
Imports cspCalculateStructure.clsCalculateStructure
Imports cspModCommon
Imports cspModCommon.modCommon
Imports cspModCommon.TableManagement

Public Class ChRepository

    ''' <summary>
    ''' 지원사업자 수납 조회 체크
    ''' </summary>
    ''' <param name="jr">진료 데이터</param>
    ''' <param name="jy">진료 수납 데이터</param>
    ''' <returns>ch_auto, ch_chk</returns>
    Shared Function GetValueOfJiwonCheck(jr As jrRecord, jy As jyRecord) As (Long, String)
        ' The ch table is chosen per month: its name is "ch" plus the first six characters of
        ' jr.Ymd. If that table is absent, the result is (0, Nothing).
        Dim mChTbl As String = "ch" & Strings.Left(jr.Ymd, 6)
        If Not TableManagement.Instance.Exists(WSREC.DBDir, mChTbl) Then Return (0, Nothing)
        ' Finds the row whose ch_dc is not '1' and that points at jy.OldJyAuto. Only the first row
        ' read is returned.
        Dim query As String = $" 
SELECT ch_auto, ch_chk FROM {mChTbl}
WHERE ch_gubun = '{jy.bCode}' 
AND ch_ymd = '{jr.Ymd}' 
AND ch_chart = '{jr.Chart}' 
AND ch_yscode = '{jy.ysCode}' 
AND ch_jyauto = {jy.OldJyAuto} 
AND ch_dc <> '1' "
        Using reader = MyReader(DbConnection, query, WSREC.DBDir)
            If reader.Read() Then
                ' Val turns an empty or non-numeric ch_chk into "0".
                Return (reader!ch_auto, Val(reader!ch_chk & "").ToString())
            End If
        End Using
        Return (0, Nothing)
    End Function

    ''' <summary>
    ''' Sets ch_dc to '1' on the gubun '20' rows for the given jr and jy auto numbers rather than
    ''' removing them. The caller supplies the table name, and the update runs against cs2002.
    ''' </summary>
    Shared Sub UpdateToosukDc(chTbl As String, jrauto As Double, jyAuto As Double)
        Dim query As String = $"
    UPDATE {chTbl} SET 
    ch_dc = '1' 
    WHERE ch_jrauto = @jrauto 
    And ch_jyauto = @jyAuto
    And ch_gubun = '20' "
        DpExecute(DbConnection, query, New With {jrauto, jyAuto}, "cs2002")
    End Sub
End Class
