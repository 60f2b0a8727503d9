' Handles infectious-disease report entries in infectlist for a visit. Check is the entry point:
' it skips hanbang and by-entry calls and runs only when WSREC.YoungsuPrtProg starts with Y. It
' then either offers the management screen or marks the visit's active rows as cancelled. Save
' builds a report record from the visit, patient and diagnosis records and hands it to
' InfectListRepository. Visits are matched on saup, weibgu, chart, yuhyung, jinchal and ymd, and
' rows with il_dc '1' count as removed.
Imports cspModCommon
Imports cspVarSetup
Imports MySql.Data.MySqlClient

Friend Class InfectList

    Private Shared Function SqlText(ByVal value As Object) As String
        If value Is Nothing Then Return ""
        Return MySqlHelper.EscapeString(value.ToString())
    End Function

    Private Shared Sub Show(ByVal mUsrR As clsVarSetup.userRecord)

        ' The management screen is loaded from cspInfectManagement.dll by reflection, and its
        ' infectionManagement method is called late-bound with the connection, settings, user and
        ' base path.
        Dim obj As Object = modCommon.DllReflection("cspInfectManagement.dll", "clsInfectManagement")
        obj.infectionManagement(DbConnection, WSREC, mUsrR, BasePath)

    End Sub

    Private Shared Function ExistFromChart(
                                             ByVal Saup As String,
                                             ByVal Weibgu As String,
                                             ByVal Chart As String,
                                             ByVal Yuhyung As String,
                                             ByVal Jinchal As String,
                                             ByVal Ymd As String
                                             ) As Boolean

        ' Matches only active rows of exactly this visit, using the same six keys that TableUpdate
        ' filters on.
        Dim Query As String = $"
SELECT * FROM infectlist 
WHERE il_saup = '{SqlText(Saup)}' 
AND il_weibgu = '{SqlText(Weibgu)}' 
AND il_chart = '{SqlText(Chart)}' 
AND il_yuhyung = '{SqlText(Yuhyung)}' 
AND il_jinchal = '{SqlText(Jinchal)}' 
AND il_ymd = '{SqlText(Ymd)}' 
AND il_dc <> '1' "
        Dim dt As DataTable = My_SELECT(DbConnection, Query, WSREC.DBDir)
        Dim Yes As Boolean = dt.Rows.Count > 0
        dt.Dispose()
        Return Yes
    End Function

    Private Shared Sub TableUpdate(ByVal jr As cspCalculateStructure.clsCalculateStructure.jrRecord, ByVal userId As String)

        ' The existence check keeps the update from running when no active row matches.
        If ExistFromChart(jr.Saup, jr.Weibgu, jr.Chart, jr.Yuhyung, jr.Jinchal, jr.Ymd) Then
            Dim Query As String

            ' Rows are marked with il_dc '1' rather than deleted, recording the user in il_etc1
            ' and the current time as yyyyMMddHHmmss text in il_etc2.
            Query = $"
UPDATE infectlist SET 
  il_dc = '1'
, il_etc1 = '{SqlText(userId)}'
, il_etc2 = DATE_FORMAT(now(),'%Y%m%d%H%i%s') 
WHERE il_saup = '{SqlText(jr.Saup)}'
AND il_weibgu = '{SqlText(jr.Weibgu)}' 
AND il_chart = '{SqlText(jr.Chart)}' 
AND il_yuhyung = '{SqlText(jr.Yuhyung)}' 
AND il_jinchal = '{SqlText(jr.Jinchal)}' 
AND il_ymd = '{SqlText(jr.Ymd)}' 
AND il_dc <> '1' "
            My_EXECUTE(DbConnection, Query, WSREC.DBDir)

        End If

    End Sub

    Private Shared Function infectListRecordSetting(ByVal mUsrR As clsVarSetup.userRecord, ByVal jr As cspCalculateStructure.clsCalculateStructure.jrRecord, ByVal wj As cspCalculateStructure.clsCalculateStructure.wjtRecord, ByVal js As cspCalculateStructure.clsCalculateStructure.jsRecord) As cspCalculateStructure.clsCalculateStructure.infectListRecord

        Dim ilR As New cspCalculateStructure.clsCalculateStructure.infectListRecord

        With ilR
            .Initialize()
            .Auto = 0
            .Saup = CStr(jr.Saup)
            .Weibgu = jr.Weibgu
            .Chart = jr.Chart
            .Yuhyung = jr.Yuhyung
            .Jinchal = jr.Jinchal
            .Ymd = jr.Ymd
            .Index = ""

            ' The infection group, code and name come from the js fields Js8, Js9 and Js10.
            .infectGubun = js.Js8
            .infectCode = js.Js9
            .infectName = js.Js10

            .Check1 = "0"
            .Check2 = "0"
            .Check3 = "0"
            .Status = "0"

            .Suname = jr.Suname
            .Sex = jr.Sex
            .birthDay = jr.birthDay
            ' Keeps the first seven characters and appends six zeros, so a 13-character value
            ' keeps its length with the tail zeroed; a value shorter than seven characters is kept
            ' whole.
            .Jumin = Left(wj.Jumin, 7) + "000000"
            .Piboname = wj.Piboname
            .Tel = wj.Tel
            .hpTel = wj.hpTel
            .Post = wj.Post
            .Juso = wj.juso
            .Bunji = wj.Bunji
            .Wekuk = wj.Wekuk
            ' doctorMeonheoSeek receives jr.Jinchal, js.Symd and the record's docMeonheo field,
            ' and its return value becomes docName.
            .docName = doctorMeonheoSeek(jr.Jinchal, js.Symd, .docMeonheo)
            ' Yoyangkiho takes the Yoyangno of the PatientSetupRecords entry for jr.Saup.
            .Yoyangkiho = PatientSetupRecords(jr.Saup).Yoyangno
            .Dc = "0"
            .inUser = mUsrR.ID

            .OGCR = ""
            .Etc1 = ""
            .Etc2 = ""
            .Etc3 = ""
            .Etc4 = ""
            .Etc5 = ""

        End With

        Return ilR
    End Function

    Private Function infectListExist(ByVal Saup As String, Chart As String, infectGubun As String, infectCode As String, Ymd As String) As Boolean
        '해당 등록번호로 최근 2개월(치료기간)내에 신고된 내역이 있으면 True, 없으면 False
        Dim strQuery As String
        Dim dt As DataTable
        Dim MyDate As Date
        Dim BeforeDate As String
        ' Ymd is read as yyyyMMdd digits, formatted with dashes into a date, moved back two months
        ' and formatted as yyyyMMdd again; only rows with il_ymd strictly after it count.
        MyDate = DateAdd("m", -2, Format(Val(Ymd), "0000-00-00"))
        BeforeDate = Format(MyDate, "yyyyMMdd")

        strQuery = " SELECT 1 FROM infectlist "
        strQuery &= " WHERE il_saup = '" & SqlText(Saup) & "' "
        strQuery &= " AND il_chart = '" & SqlText(Chart) & "' "
        strQuery &= " AND il_infectgubun = '" & SqlText(infectGubun) & "' "
        strQuery &= " AND il_infectcode = '" & SqlText(infectCode) & "' "
        strQuery &= " AND il_ymd > '" & BeforeDate & "' "
        strQuery &= " AND il_dc <> '1' "
        dt = My_SELECT(DbConnection, strQuery, WSREC.DBDir)

        If dt.Rows.Count = 0 Then
            Return False
        Else
            Return True
        End If
    End Function

    Public Shared Sub Check(
                              ByVal hanbang As Boolean,
                              ByVal callFromByEntry As Boolean,
                              ByVal jr As cspCalculateStructure.clsCalculateStructure.jrRecord,
                              ByVal mUsrR As clsVarSetup.userRecord
                              )
        If hanbang Then Return
        If callFromByEntry Then Return

        If UCase(Microsoft.VisualBasic.Left(WSREC.YoungsuPrtProg, 1)) <> "Y" Then Return

        ' With jrEtc10 'Y' the user is asked before the screen opens and nothing is marked; any
        ' other value cancels the visit's existing active rows.
        If Trim(jr.jrEtc10) = "Y" Then
            '수진자 정보 전송기능 체크(Y)
            If Msg("감염병 자동신고 상병이 존재합니다.!!" & vbCrLf & vbCrLf &
                   "감염병자동신고 화면으로 이동하시겠습니까?" _
                   , MessageBoxButtons.YesNo, 1, "") = Windows.Forms.DialogResult.Yes Then
                InfectList.Show(mUsrR)
            End If
        Else
            InfectList.TableUpdate(jr, mUsrR.ID)
        End If

        Return
    End Sub

    Public Shared Function Save(
                                  ByVal mUsrR As clsVarSetup.userRecord,
                                  ByVal jr As cspCalculateStructure.clsCalculateStructure.jrRecord,
                                  ByVal wj As cspCalculateStructure.clsCalculateStructure.wjtRecord,
                                  ByVal js As cspCalculateStructure.clsCalculateStructure.jsRecord
                              ) As Long

        Dim ilR As cspCalculateStructure.clsCalculateStructure.infectListRecord = InfectList.infectListRecordSetting(mUsrR, jr, wj, js)

        ' An existing row with the same Saup, Chart, infectGubun, infectCode and Ymd supplies its
        ' Auto, so the save targets that row.
        ilR.Auto = InfectListRepository.GetAuto(ilR.Saup, ilR.Chart, ilR.infectGubun, ilR.infectCode, ilR.Ymd)

        ' A new report is skipped, returning 0, when InfectListExist finds a matching report; a
        ' report that already has an Auto is always saved.
        If ilR.Auto = 0 AndAlso InfectListRepository.InfectListExist(ilR.Saup, ilR.Chart, ilR.infectGubun, ilR.infectCode, ilR.Ymd) Then
            Return 0
        End If

        Return InfectListRepository.Save(ilR)

    End Function


End Class
