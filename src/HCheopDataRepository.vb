' Stores prescription headers in hcheopdata and works with HCheopDataListRepository for their
' lines. Headers are found per user by cd_chcode through GetAutoInHCheopdata, which Delete and
' Copy both call to get the key before acting. Save upserts a header and returns the key it gets
' back, and Copy writes that key into each copied line so the lines follow the new header.
' GetRecordWithList and GetUsersCodes skip rows whose cd_dc is '1', and the per-user lookups
' require cd_index 0.
Imports ConvenientLib.Common.Sqls
Imports cspCalculateStructure
Imports cspModCommon
Imports MySql.Data.MySqlClient

Public Class HCheopDataRepository

    Private Shared Function SqlText(ByVal value As Object) As String
        If value Is Nothing Then Return ""
        Return MySqlHelper.EscapeString(value.ToString())
    End Function

    ''' <summary>
    ''' 사용자별 탕제 코드 목록 추출
    ''' </summary>
    Public Shared Function GetUsersRecords(id As String) As List(Of clsCalculateStructure.hCheopDataRecord)
        ' Only cd_index '0' rows of the given user are read, sorted by cd_myung, and the id is
        ' escaped before use.
        Dim Query As String = $"
SELECT * FROM hcheopdata
WHERE cd_index = '0'
AND cd_user = '{SqlText(id)}'
ORDER BY cd_myung "

        Using dr = modCommon.MyReader(DbConnection, Query, WSREC.DBDir)

            Dim list As New List(Of clsCalculateStructure.hCheopDataRecord)

            Do While dr.Read
                Dim r As clsCalculateStructure.hCheopDataRecord = Nothing
                DataReaderEx.SetFieldsFromStruct(r, dr)
                list.Add(r)
            Loop

            Return list
        End Using
    End Function

    ''' <summary>
    ''' 탕제 정보 + 리스트 조회
    ''' </summary>
    ''' <param name="auto">첩약 auto</param>
    Public Shared Function GetRecordWithList(auto As Long) As clsCalculateStructure.hCheopDataRecord
        Dim record As clsCalculateStructure.hCheopDataRecord = Nothing

        Dim Query As String = $"
SELECT * FROM hcheopdata
WHERE cd_auto = {auto} 
AND cd_dc <> '1' "

        Using rs = modCommon.MyReader(DbConnection, Query, WSREC.DBDir)
            If rs.Read Then
                DataReaderEx.SetFieldsFromStruct(record, rs)
            End If
        End Using

        ' Only a header read with a positive Auto gets the fixed YsCode, a Seq of -1 and its lines
        ' from HCheopDataListRepository; otherwise the record is returned without them.
        If record.Auto > 0 Then
            record.YsCode = "첩약-탕제실"
            record.Seq = -1
            record.cheopList = HCheopDataListRepository.GetRecords(record.Auto)
        End If

        Return record
    End Function


    ''' <summary>
    ''' Unlike the per-user reads, no user filter is applied, so headers of every user are returned
    ''' when jrauto, jyauto and index are all 0 and cd_dc is not '1'.
    ''' </summary>
    Public Shared Function GetUsersCodes() As List(Of HCheopDataModel)
        Dim list = HCheopDataData.GetList("cd_chcode, cd_myung, cd_user",
                                                  "
      AND cd_jrauto = 0 
      AND cd_jyauto = 0
      AND cd_index = 0      
      AND cd_dc <> '1' "
        )
        Return list
    End Function

    ''' <summary>
    ''' Returns 0 when nothing matches; when several rows match, the first one read wins.
    ''' </summary>
    Public Shared Function GetAutoInHCheopdata(chCode As String, id As String) As Long
        Dim Query As String = $" 
SELECT cd_auto FROM hcheopdata 
WHERE cd_index = 0 
AND cd_chcode = '{SqlText(chCode)}' 
AND cd_user = '{SqlText(id)}' "

        Using dr = MyReader(DbConnection, Query, WSREC.DBDir)
            If Not dr.Read Then Return 0
            Return dr("cd_auto")
        End Using
    End Function

    ''' <summary>
    ''' The key is looked up first, and the header and all of its lines are deleted in one batch
    ''' only when that key is positive. cdAuto reports the key found, or 0 when there is none, and
    ''' the result is True exactly when the delete ran.
    ''' </summary>
    Public Shared Function Delete(chCode As String, id As String, Optional ByRef cdAuto As Integer = 0)
        cdAuto = HCheopDataRepository.GetAutoInHCheopdata(chCode, id)
        If cdAuto > 0 Then
            Dim Query As String = $" 
DELETE FROM hcheopdata WHERE cd_auto = {cdAuto};
DELETE FROM hcheopdatalist WHERE cdl_cdauto = {cdAuto};"

            My_EXECUTE(DbConnection, Query, WSREC.DBDir)
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Copies fromID's prescription under toID as a new header, then re-points every line at the
    ''' new key. Returns False, copying nothing, when fromID has no such code; otherwise True.
    ''' </summary>
    Public Shared Function Copy(chCode As String, toID As String, fromID As String) As Boolean
        Dim fromAuto As Long = HCheopDataRepository.GetAutoInHCheopdata(chCode, fromID)
        If fromAuto <= 0 Then Return False

        ' The header and its lines are both read by the source key before anything is written.
        Dim head As cspModCommon.HCheopDataModel = cspModCommon.HCheopDataData.GetModel("*", $"AND cd_auto = {fromAuto}")
        Dim list = cspModCommon.HCheopDataListData.GetList("*", $"AND cdl_cdauto = {fromAuto}")

        ' With auto set to 0, the insert lets MySQL assign a new auto-increment key instead of
        ' overwriting the source header.
        head.auto = 0
        head.user = toID

        Dim newAuto As Long = HCheopDataRepository.Save(head)

        ' Each line keeps its other fields, including cdl_dup, and is saved under newAuto.
        For Each r In list
            r.Cdauto = newAuto
            HCheopDataListRepository.Save(r)
        Next

        Return True
    End Function


    ''' <summary>
    ''' Every column is written, with string columns escaped by SqlText and numeric ones inserted
    ''' directly; on a duplicate key the row is updated to the supplied values.
    ''' </summary>
    Public Shared Function Save(cd As cspModCommon.HCheopDataModel) As Long
        Dim Query As String = $"
INSERT hcheopdata SET 
 cd_auto = {cd.auto}
, cd_jrauto = {cd.jrauto}
, cd_jyauto = {cd.jyauto}
, cd_index = {cd.index}
, cd_ymd = '{SqlText(cd.ymd)}'
, cd_saup = '{SqlText(cd.saup)}'
, cd_chart = '{SqlText(cd.chart)}'
, cd_suname = '{SqlText(cd.suname)}'
, cd_yscode = '{SqlText(cd.yscode)}'
, cd_byscode = '{SqlText(cd.byscode)}'
, cd_syscode = '{SqlText(cd.syscode)}'
, cd_chcode = '{SqlText(cd.chcode)}'
, cd_gubun = '{SqlText(cd.gubun)}'
, cd_bunryu1 = '{SqlText(cd.bunryu1)}'
, cd_jujung = '{SqlText(cd.jujung)}'
, cd_myung = '{SqlText(cd.myung)}'
, cd_hanja = '{SqlText(cd.hanja)}'
, cd_chamgo = '{SqlText(cd.chamgo)}'
, cd_orderchamgo = '{SqlText(cd.orderchamgo)}'
, cd_haesu = {cd.haesu}
, cd_chongto = {cd.chongto}
, cd_cc = {cd.cc}
, cd_cheop = {cd.cheop}
, cd_pack = {cd.pack}
, cd_kumak = {cd.kumak}
, cd_seq = {cd.seq}
, cd_bseq = {cd.bseq}
, cd_user = '{SqlText(cd.user)}'
, cd_dc = '{SqlText(cd.dc)}'
ON DUPLICATE KEY UPDATE
cd_auto = VALUES(cd_auto)
,cd_jrauto = VALUES(cd_jrauto)
,cd_jyauto = VALUES(cd_jyauto)
,cd_index = VALUES(cd_index)
,cd_ymd = VALUES(cd_ymd)
,cd_saup = VALUES(cd_saup)
,cd_chart = VALUES(cd_chart)
,cd_suname = VALUES(cd_suname)
,cd_yscode = VALUES(cd_yscode)
,cd_byscode = VALUES(cd_byscode)
,cd_syscode = VALUES(cd_syscode)
,cd_chcode = VALUES(cd_chcode)
,cd_gubun = VALUES(cd_gubun)
,cd_bunryu1 = VALUES(cd_bunryu1)
,cd_jujung = VALUES(cd_jujung)
,cd_myung = VALUES(cd_myung)
,cd_hanja = VALUES(cd_hanja)
,cd_chamgo = VALUES(cd_chamgo)
,cd_orderchamgo = VALUES(cd_orderchamgo)
,cd_haesu = VALUES(cd_haesu)
,cd_chongto = VALUES(cd_chongto)
,cd_cc = VALUES(cd_cc)
,cd_cheop = VALUES(cd_cheop)
,cd_pack = VALUES(cd_pack)
,cd_kumak = VALUES(cd_kumak)
,cd_seq = VALUES(cd_seq)
,cd_bseq = VALUES(cd_bseq)
,cd_user = VALUES(cd_user)
,cd_dc = VALUES(cd_dc)"

        ' Auto starts at 0 and is passed to My_EXECUTE, and its value afterwards is returned as
        ' the header key for callers such as Copy.
        Dim Auto As Long = 0
        My_EXECUTE(DbConnection, Query, WSREC.DBDir, Auto)

        Return Auto
    End Function

End Class
