' Saves, logs and soft-deletes the first-visit chart of the patient in CalculationRecord, using
' the form's seven history text boxes and its date and time pickers. FirstChartSave writes an
' upsert to firstchart, works out the row key, then calls Loginsert, which copies the stored row
' into firstchartlog unless nothing changed. A successful certificate request then stamps the row
' through FirstChartCertUpdate. DeleteRoute flags the row as deleted and always logs it with the
' "D" kind. Both paths run only when PGName ends with the consultation-room suffix and the user
' has permission.
Imports cspCalculateStructure
Imports cspVarSetup
Imports cspModCommon
Imports cspModCommon.modCommon
Imports cspModComSpread.modComSpread

Partial Public Class frmFirstChart_
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Starts False and becomes True once the Load event fires.
    ''' </summary>
    Private FormLoadChk As Boolean = False
    Private _progressNoteSubject As IProgressNoteSubject = Bootstrapper.Services.GetService(GetType(IProgressNoteSubject))

    Public Sub New()
        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()

        SpreadSetCursor(Me)

        '초기화
        LoadSettings()

        ' Creating both tables up front means the upsert and the log copy below have a target on
        ' first use.
        TableCreate(DbConnection, "", WSREC.DBDir, "firstchart")
        TableCreate(DbConnection, "", WSREC.DBDir, "firstchartlog")

        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.

    End Sub

    ''' <summary>
    ''' Compares the loaded _firstChartRecord with the seven text boxes; when no chart number is
    ''' set, nothing is compared and the result stays at the default False.
    ''' </summary>
    Friend Function ValueChanged() As Boolean
        With _firstChartRecord
            If CalculationRecord.Chart <> "" Then
                If .cc <> txtCC.Text Or .Pi <> txtPI.Text Or .phx <> txtPHx.Text Or
                   .shx <> txtSHx.Text Or .fhx <> txtFHx.Text Or .ros <> txtROS.Text Or
                   .plan <> txtPlan.Text Then
                    ValueChanged = True
                Else
                    ValueChanged = False
                End If
            End If
        End With
    End Function

    Friend Sub FirstChartSave()
        Dim Jinymd As String
        Dim Jintime As String
        Dim sFc As fcRecord
        Dim mStr As String
        Dim qq As Integer
        Dim Gbn As String

        ' The checked three-character suffix of PGName limits saving to the consultation-room
        ' program; any other caller only gets the message.
        If Strings.Right(PGName, 3) <> "진료실" Then
            Msg("진료실에서 불러올 경우 초진차트 저장이 가능합니다.", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        '자격 체크
        If Trim(CalculationRecord.Chart) = "" OrElse clsCert.Permission(UserRecord) = False Then Exit Sub

        Jinymd = Format(dtpFirstYmd.Value, "yyyyMMdd")
        ' Time is stored as a four-digit 24-hour string, so 2:05 PM becomes "1405".
        Jintime = Format(dtpTime.Value, "HHmm")

        sFc = New fcRecord
        sFc.cc = txtCC.Text
        sFc.Pi = txtPI.Text
        sFc.phx = txtPHx.Text
        sFc.shx = txtSHx.Text
        sFc.fhx = txtFHx.Text
        sFc.ros = txtROS.Text
        sFc.plan = txtPlan.Text

        mStr = " INSERT firstchart SET "
        ' With no loaded record (auto of zero or less), null is sent so the row is inserted fresh;
        ' a known key makes the statement collide with that row and take the ON DUPLICATE KEY
        ' branch.
        mStr = mStr & " fc_auto = " & If(_firstChartRecord.auto <= 0, "null", _firstChartRecord.auto) & ", "
        mStr = mStr & " fc_saup = '" & modCommon.SqlStr(CalculationRecord.Saup, 0) & "', "
        mStr = mStr & " fc_chart = '" & modCommon.SqlStr(CalculationRecord.Chart, 0) & "', "
        mStr = mStr & " fc_suname = '" & modCommon.SqlStr(CalculationRecord.Suname, 0) & "', "
        mStr = mStr & " fc_weibgu = '" & modCommon.SqlStr(CalculationRecord.Weibgu, 0) & "', "
        mStr = mStr & " fc_yuhyung = '" & modCommon.SqlStr(CalculationRecord.Yuhyung, 0) & "', "
        mStr = mStr & " fc_fymd = '" & Jinymd & "', "
        mStr = mStr & " fc_time = '" & Jintime & "', "
        mStr = mStr & " fc_jinchal = '" & modCommon.SqlStr(CalculationRecord.Jinchal, 0) & "', "
        mStr = mStr & " fc_sex = '" & modCommon.SqlStr(CalculationRecord.Sex, 0) & "', "
        mStr = mStr & " fc_age = '" & CalculationRecord.Age & "', "

        mStr = mStr & " fc_cc = '" & modCommon.SqlStr(sFc.cc, 0) & "', "
        mStr = mStr & " fc_pi = '" & modCommon.SqlStr(sFc.Pi, 0) & "', "
        mStr = mStr & " fc_phx = '" & modCommon.SqlStr(sFc.phx, 0) & "', "
        mStr = mStr & " fc_shx = '" & modCommon.SqlStr(sFc.shx, 0) & "', "
        mStr = mStr & " fc_fhx = '" & modCommon.SqlStr(sFc.fhx, 0) & "', "
        mStr = mStr & " fc_ros = '" & modCommon.SqlStr(sFc.ros, 0) & "', "
        mStr = mStr & " fc_plan = '" & modCommon.SqlStr(sFc.plan, 0) & "', "

        mStr = mStr & " fc_inuser = '" & modCommon.SqlStr(UserRecord.ID, 0) & "', "
        mStr = mStr & " fc_indate = DATE_FORMAT(now(), '%Y%m%d%H%i%s'), "
        mStr = mStr & " fc_insign = '" & modCommon.SqlStr(EMRSignAuto, 0) & "', "

        ' The extra columns are cleared on every save, so the '2' stamp from FirstChartCertUpdate
        ' is wiped and is only set again if the certificate request below succeeds.
        mStr = mStr & " fc_etc1 = '', "
        mStr = mStr & " fc_etc2 = '', "
        mStr = mStr & " fc_etc3 = '', "
        mStr = mStr & " fc_etc4 = '', "
        mStr = mStr & " fc_etc5 = '' "

        ' The update branch leaves fc_inuser, fc_indate and fc_insign alone, so the creator stays
        ' recorded and only the up* columns track the latest editor.
        mStr = mStr & " ON DUPLICATE KEY UPDATE "

        mStr = mStr & " fc_saup = VALUES(fc_saup), "
        mStr = mStr & " fc_chart = VALUES(fc_chart), "
        mStr = mStr & " fc_suname = VALUES(fc_suname), "
        mStr = mStr & " fc_weibgu = VALUES(fc_weibgu), "
        mStr = mStr & " fc_yuhyung = VALUES(fc_yuhyung), "
        mStr = mStr & " fc_fymd = VALUES(fc_fymd), "
        mStr = mStr & " fc_time =  VALUES(fc_time), "
        mStr = mStr & " fc_jinchal = VALUES(fc_jinchal), "
        mStr = mStr & " fc_sex = VALUES(fc_sex), "
        mStr = mStr & " fc_age = VALUES(fc_age), "

        mStr = mStr & " fc_cc = VALUES(fc_cc), "
        mStr = mStr & " fc_pi = VALUES(fc_pi), "
        mStr = mStr & " fc_phx = VALUES(fc_phx), "
        mStr = mStr & " fc_shx = VALUES(fc_shx), "
        mStr = mStr & " fc_fhx = VALUES(fc_fhx), "
        mStr = mStr & " fc_ros = VALUES(fc_ros), "
        mStr = mStr & " fc_plan = VALUES(fc_plan), "

        mStr = mStr & " fc_upuser = '" & modCommon.SqlStr(UserRecord.ID, 0) & "', "
        mStr = mStr & " fc_update = DATE_FORMAT(now(), '%Y%m%d%H%i%s'), "
        mStr = mStr & " fc_upsign = '" & modCommon.SqlStr(EMRSignAuto, 0) & "', "

        mStr = mStr & " fc_etc1 = VALUES(fc_etc1), "
        mStr = mStr & " fc_etc2 = VALUES(fc_etc2), "
        mStr = mStr & " fc_etc3 = VALUES(fc_etc3), "
        mStr = mStr & " fc_etc4 = VALUES(fc_etc4), "
        mStr = mStr & " fc_etc5 = VALUES(fc_etc5) "

        modCommon.My_EXECUTE(DbConnection, mStr, WSREC.DBDir)

        If _firstChartRecord.auto <= 0 Then
            ' A new row's key is not known to this code, so it is searched by the same patient,
            ' date and visit fields; zero comes back if nothing matches, and Loginsert then skips.
            qq = Get_fcAuto(Jinymd)
            Gbn = "A"
        Else
            qq = _firstChartRecord.auto
            Gbn = "U"
        End If

        ' Logging happens before DataLoad, so ValueChanged still compares the text boxes with
        ' _firstChartRecord as it stood when this save began.
        Loginsert(qq, Gbn)

        If clsCert.RequestE(
            UserRecord,
            If(Gbn = "A", SaveLogKind.Insert, SaveLogKind.Update),
            RequestKind.Chart,
            New Cert.RequestKey(qq),
            Nothing,
            Nothing
        ) Then
            ' Runs only when RequestE returns True; a failed request leaves fc_etc1 empty from the
            ' upsert.
            FirstChartCertUpdate(qq)
        End If

        DataLoad(True, 0)
    End Sub

    ''' <summary>
    ''' Marks the row by its key; it has no effect if fcAuto matches no row.
    ''' </summary>
    Private Sub FirstChartCertUpdate(fcAuto As Long)
        Dim mStr = $"
UPDATE firstchart SET
  fc_etc1 = '2'
WHERE fc_auto = {fcAuto}"

        modCommon.My_EXECUTE(DbConnection, mStr, WSREC.DBDir)
    End Sub

    ''' <summary>
    ''' Gubun is written to fc_loggubun; this file passes "A" for add, "U" for update and "D" for
    ''' delete.
    ''' </summary>
    Private Sub Loginsert(ByVal fcAuto As Integer, ByVal Gubun As String)
        Dim mStr As String
        Dim mFld As String

        '변경된 내용이 없으면 Exit
        If Gubun <> "D" AndAlso ValueChanged() = False Then Exit Sub

        If fcAuto <= 0 Then Exit Sub

        ' The same column list is used for both the INSERT target and the SELECT source, so each
        ' value lands in its matching log column.
        mFld = " fc_auto, fc_saup, fc_chart, fc_suname, fc_weibgu, fc_yuhyung, fc_fymd, fc_time, fc_jinchal, fc_sex, fc_age, fc_cc, fc_pi, fc_phx, fc_shx, fc_fhx, fc_ros, fc_plan, fc_inuser, fc_indate, fc_insign, fc_upuser, fc_update, fc_upsign, fc_dcuser, fc_dcdate, fc_dcsign, fc_etc1, fc_etc2, fc_etc3, fc_etc4, fc_etc5"

        mStr = " INSERT INTO firstchartlog ("
        mStr = mStr & " fc_loggubun, fc_loguser, fc_logcomputer, fc_logsign, "
        mStr = mStr & mFld
        mStr = mStr & " ) "
        ' The four log columns come first as literals, followed by a copy of the row as it is now
        ' stored, so the log holds the state after the save or delete.
        mStr = mStr & " SELECT '" & modCommon.SqlStr(Gubun, 0) & "', '" & modCommon.SqlStr(UserRecord.ID, 0) & "', '" & modCommon.SqlStr(My.Computer.Name, 0) & "', '" & modCommon.SqlStr(EMRSignAuto, 0) & "', "
        mStr = mStr & mFld
        mStr = mStr & " FROM firstchart "
        mStr = mStr & " WHERE fc_auto = " & fcAuto

        My_EXECUTE(DbConnection, mStr, WSREC.DBDir)
    End Sub

    Private Function Get_fcAuto(Fymd As String) As Integer
        Dim mRowCnt As Integer
        Dim mDt As DataTable
        Dim mStr As String

        Get_fcAuto = 0

        mStr = " SELECT fc_auto FROM firstchart "
        mStr = mStr & vbLf & " WHERE fc_saup = '" & modCommon.SqlStr(CalculationRecord.Saup, 0) & "' "
        mStr = mStr & vbLf & " AND fc_chart = '" & modCommon.SqlStr(CalculationRecord.Chart, 0) & "' "
        mStr = mStr & vbLf & " AND fc_fymd = '" & modCommon.SqlStr(Fymd, 0) & "' "
        mStr = mStr & vbLf & " AND fc_jinchal = '" & modCommon.SqlStr(CalculationRecord.Jinchal, 0) & "' "
        mStr = mStr & vbLf & " AND fc_yuhyung = '" & modCommon.SqlStr(CalculationRecord.Yuhyung, 0) & "' "
        mStr = mStr & vbLf & " AND fc_weibgu = '" & modCommon.SqlStr(CalculationRecord.Weibgu, 0) & "' "
        ' Rows flagged as deleted are ignored, so a new chart on the same date does not pick up an
        ' earlier deleted one.
        mStr = mStr & vbLf & " AND fc_dc <> '1' "
        mDt = My_SELECT(DbConnection, mStr, "")
        mRowCnt = mDt.Rows.Count

        If mRowCnt > 0 Then
            ' When several rows match, the first one returned is taken.
            Get_fcAuto = mDt.Rows(0)!fc_auto
            mDt.Dispose()
        End If
        mDt = Nothing
    End Function

    Private Function DeleteRoute(fcAuto As Integer) As Boolean
        Dim Jinymd As String
        Dim mStr As String
        Dim mDr As DialogResult

        If Strings.Right(PGName, 3) <> "진료실" Then
            Msg("진료실에서 불러올 경우 초진차트 삭제가 가능합니다.", MessageBoxButtons.OK, 1, "")
            DeleteRoute = False
            Exit Function
        End If

        ' Any answer other than No goes ahead with the delete.
        mDr = Msg("해당 초진차트를 삭제하시겠습니까?", MessageBoxButtons.YesNo, 1, "")
        If mDr = DialogResult.No Then
            DeleteRoute = False
            Exit Function
        End If

        '자격 체크
        If clsCert.Permission(UserRecord) = False Then
            DeleteRoute = False
            Exit Function
        End If

        Jinymd = Format(dtpFirstYmd.Value, "yyyyMMdd")

        ' The delete is a soft delete: the row stays in firstchart with fc_dc set to '1' and the
        ' delete user, time and sign recorded.
        mStr = " UPDATE firstchart SET "
        mStr = mStr & vbLf & " fc_dc ='1', "
        mStr = mStr & vbLf & " fc_dcuser = '" & modCommon.SqlStr(UserRecord.ID, 0) & "', "
        mStr = mStr & vbLf & " fc_dcdate = DATE_FORMAT(now(), '%Y%m%d%H%i%s'), "
        mStr = mStr & vbLf & " fc_dcsign = '" & modCommon.SqlStr(EMRSignAuto, 0) & "' "
        mStr = mStr & vbLf & " WHERE fc_auto = " & fcAuto
        ' A row that is already deleted is not matched, so its first delete stamp is kept.
        mStr = mStr & vbLf & " AND fc_dc <> '1' "
        My_EXECUTE(DbConnection, mStr, "")

        Loginsert(fcAuto, "D")

        ' The result of the certificate request is not checked; the function returns True once the
        ' user has confirmed and has permission.
        clsCert.RequestE(UserRecord, SaveLogKind.Delete, RequestKind.Chart, New Cert.RequestKey(fcAuto), Nothing, Nothing)

        DeleteRoute = True
    End Function

    Private Sub frmFirstChart_Load(sender As Object, e As EventArgs) Handles Me.Load
        FormLoadChk = True
    End Sub

End Class
