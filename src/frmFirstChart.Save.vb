' Saves, soft-deletes and reloads the current patient's first-visit chart in the firstchart table,
' and writes an audit row into firstchartlog after each change. FirstChartSave upserts the ten
' text sections and their RTF, then logs the change. If a certification request succeeds it marks
' the row, and it finishes by calling DataLoad, which reads the stored row back through
' fcReadFromDR and firstChartDataLoad. SavedFirstChart is the shared state: firstChartDataLoad
' sets it when a row is loaded, and its auto value decides whether the next save inserts or
' updates. DeleteRoute follows the same order of guard, write, log and certification request.
Imports cspModels
Imports cspModCommon

Partial Public Class frmFirstChart
    Inherits System.Windows.Forms.Form


    '저장후 메모리 다시업로드 필요.
    Friend Sub FirstChartSave()

        ' Saving is allowed only when PGName ends in a fixed three-character suffix. Otherwise a
        ' message is shown and nothing is written.
        If Microsoft.VisualBasic.Right(PGName, 3) <> "진료실" Then
            modCommon.Msg("진료실에서 불러올 경우 초진차트 저장이 가능합니다.")
            Exit Sub
        End If

        ' Without a chart number there is no patient to attach the record to, so the save stops
        ' here. The permission check after it also ends the save when it is refused.
        If Trim(ChartRecord.Chart) = "" Then Exit Sub
        If Not clsCert.Permission(mUsrR) Then Exit Sub

        ' The date is written as eight digits and the time as four 24-hour digits; for example, a
        ' picker at 2:05 PM gives "1405". Get_fcAuto and DataLoad match on this same date string.
        Dim FDate As String = Format(dtpFirstYmd.Value, "yyyyMMdd")
        Dim FTime As String = Format(dtpTime.Value, "HHmm")

        ' fcr gathers the plain text of the ten sections, and only its fields feed the escaped
        ' values below.
        Dim fcr As New fcRecord
        fcr.cc = txtCC.Text
        fcr.Pi = txtPI.Text
        fcr.phx = txtPHX.Text
        fcr.shx = txtSHX.Text
        fcr.fhx = txtFHX.Text
        fcr.ros = txtROS.Text
        fcr.plan = txtPLAN.Text
        fcr.Se = txtSE.Text
        fcr.Lab = txtLAB.Text
        fcr.Diag = txtDIAG.Text

        Dim Sql As String

        '--firstchart
        Dim fcM = New Cs2002.Firstchart
        ' Identity and demographic fields are copied from ChartRecord. Auto comes from the row
        ' last loaded into SavedFirstChart.
        fcM.Auto = SavedFirstChart.auto
        fcM.Saup = ChartRecord.Saup
        fcM.Chart = ChartRecord.Chart
        fcM.Suname = ChartRecord.Suname
        fcM.Weibgu = ChartRecord.Weibgu
        fcM.Yuhyung = ChartRecord.Yuhyung
        fcM.Fymd = FDate
        fcM.Time = FTime
        fcM.Jinchal = ChartRecord.Jinchal
        fcM.Sex = ChartRecord.Sex
        fcM.Age = ChartRecord.Age

        fcM.Cc = modCommon.SqlStr(fcr.cc, 0)
        fcM.Pi = modCommon.SqlStr(fcr.Pi, 0)
        fcM.Phx = modCommon.SqlStr(fcr.phx, 0)
        fcM.Shx = modCommon.SqlStr(fcr.shx, 0)
        fcM.Fhx = modCommon.SqlStr(fcr.fhx, 0)
        fcM.Ros = modCommon.SqlStr(fcr.ros, 0)
        fcM.Plan = modCommon.SqlStr(fcr.plan, 0)
        fcM.Se = modCommon.SqlStr(fcr.Se, 0)
        fcM.Lab = modCommon.SqlStr(fcr.Lab, 0)
        fcM.Diag = modCommon.SqlStr(fcr.Diag, 0)

        ' RTF is taken straight from each box, so the stored RTF and plain text describe the same
        ' content at the moment of saving.
        fcM.Ccrtf = txtCC.Rtf
        fcM.Pirtf = txtPI.Rtf
        fcM.Phxrtf = txtPHX.Rtf
        fcM.Shxrtf = txtSHX.Rtf
        fcM.Fhxrtf = txtFHX.Rtf
        fcM.Rosrtf = txtROS.Rtf
        fcM.Planrtf = txtPLAN.Rtf
        fcM.Sertf = txtSE.Rtf
        fcM.Labrtf = txtLAB.Rtf
        fcM.Diagrtf = txtDIAG.Rtf

        fcM.Inuser = mUsrR.ID
        ' Indate is set on the model, but the SQL below writes fc_indate (and fc_update on the
        ' update path) from the server's now() as a 14-digit string instead.
        fcM.Indate = Date.Now
        fcM.Insign = EMRSignAuto
        ' The Etc fields are sent blank. On an existing row the update clause copies them too, so
        ' a '2' left in fc_etc1 by FirstChartCertUpdate is cleared on every save until it is set
        ' again below.
        fcM.Etc1 = ""
        fcM.Etc2 = ""
        fcM.Etc3 = ""
        fcM.Etc4 = ""
        fcM.Etc5 = ""

        ' fc_auto is written in as a literal rather than a parameter. An auto of 0 or less becomes
        ' null, so the database assigns a new key and the insert path runs. An auto of 57 becomes
        ' "fc_auto = 57", collides with the existing key and takes the ON DUPLICATE KEY UPDATE
        ' path, which leaves fc_inuser and fc_indate alone and stamps the up-user, up-date and
        ' up-sign instead.
        Sql = String.Format("INSERT firstchart SET fc_auto = {0}, fc_saup = @Saup, fc_chart = @Chart, 
            fc_suname = @Suname, fc_weibgu = @Weibgu, fc_yuhyung = @Yuhyung, fc_fymd = @Fymd, fc_time = @Time, 
            fc_jinchal = @Jinchal, fc_sex = @Sex, fc_age = @Age, 
            fc_cc = @Cc, fc_pi = @Pi, fc_phx = @Phx, fc_shx = @Shx, fc_fhx = @Fhx, 
            fc_ros = @Ros, fc_plan = @Plan, fc_se = @Se, fc_lab = @Lab, fc_diag = @Diag,
            fc_ccrtf = @Ccrtf, fc_pirtf = @Pirtf, fc_phxrtf = @Phxrtf, fc_shxrtf = @Shxrtf, fc_fhxrtf = @Fhxrtf,
            fc_rosrtf = @Rosrtf, fc_planrtf = @Planrtf, fc_sertf = @Sertf, fc_labrtf = @Labrtf, fc_diagrtf = @Diagrtf,
            fc_inuser = @InUser, fc_indate = DATE_FORMAT(now(), '%Y%m%d%H%i%s'), fc_insign = @Insign, 
            fc_etc1 = @Etc1, fc_etc2 = @Etc2, fc_etc3 = @Etc3, fc_etc4 = @Etc4, fc_etc5 = @Etc5 
            ON DUPLICATE KEY UPDATE fc_saup = VALUES(fc_saup), fc_chart = VALUES(fc_chart), fc_suname = VALUES(fc_suname), fc_weibgu = VALUES(fc_weibgu), 
            fc_yuhyung = VALUES(fc_yuhyung), fc_fymd = VALUES(fc_fymd), fc_time = VALUES(fc_time), fc_jinchal = VALUES(fc_jinchal), fc_sex = VALUES(fc_sex), 
            fc_age = VALUES(fc_age), fc_cc = VALUES(fc_cc), fc_pi = VALUES(fc_pi), fc_phx = VALUES(fc_phx), fc_shx = VALUES(fc_shx), fc_fhx = VALUES(fc_fhx), 
            fc_ros = VALUES(fc_ros), fc_plan = VALUES(fc_plan), fc_se = VALUES(fc_se), fc_lab = VALUES(fc_lab), fc_diag = VALUES(fc_diag),
            fc_ccrtf = VALUES(fc_ccrtf), fc_pirtf = VALUES(fc_pirtf), fc_phxrtf = VALUES(fc_phxrtf), fc_shxrtf = VALUES(fc_shxrtf), fc_fhxrtf = VALUES(fc_fhxrtf),
            fc_rosrtf = VALUES(fc_rosrtf), fc_planrtf = VALUES(fc_planrtf), fc_sertf = VALUES(fc_sertf), fc_labrtf = VALUES(fc_labrtf), fc_diagrtf = VALUES(fc_diagrtf),
            fc_upuser = @InUser, fc_update = DATE_FORMAT(now(), '%Y%m%d%H%i%s'), fc_upsign = @Insign, 
            fc_etc1 = VALUES(fc_etc1), fc_etc2 = VALUES(fc_etc2), fc_etc3 = VALUES(fc_etc3), fc_etc4 = VALUES(fc_etc4), fc_etc5 = VALUES(fc_etc5) ",
            If(SavedFirstChart.auto <= 0, "null", CObj(SavedFirstChart.auto)))
        ' The @ placeholders are filled from fcM through DpExecute.
        modCommon.DpExecute(DbConnection, Sql, fcM, "cs2002")

        '--loginsert 
        Dim Gubun As String
        ' A non-positive auto means this save inserted a row. The new key is looked up by the same
        ' identifying fields and date, and the log kind is "A"; otherwise the kind is "U".
        Dim fcAuto As Integer = SavedFirstChart.auto
        If fcAuto <= 0 Then
            fcAuto = Get_fcAuto(FDate)
            Gubun = "A"
        Else
            Gubun = "U"
        End If
        ' Logging must happen before DataLoad below, because the log copies the row as just saved
        ' and the change check in Loginsert runs before SavedFirstChart is replaced.
        Loginsert(fcAuto, Gubun)

        '인증 설정시
        If clsCert.RequestE(mUsrR, If(Gubun = "A", SaveLogKind.Insert, SaveLogKind.Update), RequestKind.FirstChart, New Cert.RequestKey(fcAuto)) Then
            ' The row is marked only when the certification request reports success.
            FirstChartCertUpdate(fcAuto)
        End If

        '--다시로드
        DataLoad(True)
    End Sub

    ''' <summary>
    ''' Sets fc_etc1 to '2' on the given row. fcAuto is numeric, so it is placed in the SQL
    ''' directly.
    ''' </summary>
    Private Sub FirstChartCertUpdate(fcAuto As Long)
        Dim Sql As String = String.Format("
UPDATE firstchart SET
  fc_etc1 = '2'
WHERE fc_auto = {0}", fcAuto)

        My_EXECUTE(DbConnection, Sql, WSREC.DBDir)
    End Sub


    ''' <summary>
    ''' Writes one firstchartlog row per call: the kind ("A", "U" or "D"), user, computer name and
    ''' sign, followed by a copy of the stored row. Nothing is written when fcAuto is not positive,
    ''' nor for a save ("A", "U") when ValueChanged() is False.
    ''' </summary>
    Private Sub Loginsert(fcAuto As Integer, Gubun As String)
        Dim Sql As String

        If Gubun <> "D" AndAlso ValueChanged() = False Then Exit Sub
        If fcAuto <= 0 Then Exit Sub

        Dim Cols As String
        Cols = " fc_auto, fc_saup, fc_chart, fc_suname, fc_weibgu, fc_yuhyung, fc_fymd, fc_time, fc_jinchal, fc_sex, fc_age, 
                                 fc_cc, fc_pi, fc_phx, fc_shx, fc_fhx, fc_ros, fc_plan, fc_se, fc_lab, fc_diag, 
                                 fc_ccrtf, fc_pirtf, fc_phxrtf, fc_shxrtf, fc_fhxrtf, fc_rosrtf, fc_planrtf, fc_sertf, fc_labrtf, fc_diagrtf,
                                 fc_inuser, fc_indate, fc_insign, fc_upuser, fc_update, fc_upsign, fc_dcuser, fc_dcdate, fc_dcsign, 
                                 fc_etc1, fc_etc2, fc_etc3, fc_etc4, fc_etc5"

        Sql = " INSERT INTO firstchartlog ("
        Sql = Sql & " fc_loggubun, fc_loguser, fc_logcomputer, fc_logsign, "
        Sql = Sql & Cols
        Sql = Sql & " ) "

        ' The four log columns are literals escaped by SqlText. The remaining columns are copied
        ' by INSERT ... SELECT from the stored row, so the log holds the row's state after the
        ' write, not the form's.
        Sql = Sql & " SELECT '" & SqlText(Gubun) & "', '" & SqlText(mUsrR.ID) & "', '" & SqlText(My.Computer.Name) & "', '" & SqlText(EMRSignAuto) & "', "
        Sql = Sql & Cols

        Sql = Sql & " FROM firstchart "
        Sql = Sql & " WHERE fc_auto = " & fcAuto
        My_EXECUTE(DbConnection, Sql, WSREC.DBDir)
    End Sub

    ''' <summary>
    ''' Escapes a value for a MySQL string literal and treats Nothing as empty, so the
    ''' concatenations never fail on a missing value.
    ''' </summary>
    Private Shared Function SqlText(Value As String) As String
        Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(Value, ""))
    End Function

    ''' <summary>
    ''' Returns the fc_auto of a non-deleted row matching ChartRecord's Saup, Chart, Jinchal,
    ''' Yuhyung and Weibgu and the given date, or 0 when nothing matches. With several matches it
    ''' takes the first row the server returns, as the query has no ORDER BY.
    ''' </summary>
    Private Function Get_fcAuto(Fymd As String) As Integer
        Dim Rs As DataTable
        Dim Sql As String
        Get_fcAuto = 0

        Sql = " SELECT fc_auto FROM firstchart "
        Sql = Sql & vbLf & " WHERE fc_saup = '" & SqlText(ChartRecord.Saup) & "' "
        Sql = Sql & vbLf & " AND fc_chart = '" & SqlText(ChartRecord.Chart) & "' "
        Sql = Sql & vbLf & " AND fc_fymd = '" & SqlText(Fymd) & "' "
        Sql = Sql & vbLf & " AND fc_jinchal = '" & SqlText(ChartRecord.Jinchal) & "' "
        Sql = Sql & vbLf & " AND fc_yuhyung = '" & SqlText(ChartRecord.Yuhyung) & "' "
        Sql = Sql & vbLf & " AND fc_weibgu = '" & SqlText(ChartRecord.Weibgu) & "' "
        ' Rows soft-deleted by DeleteRoute (fc_dc = '1') are never returned.
        Sql = Sql & vbLf & " AND fc_dc <> '1' "
        Rs = My_SELECT(DbConnection, Sql, "")
        If Rs.Rows.Count > 0 Then
            Get_fcAuto = Rs.Rows(0).Item("fc_auto")
            Rs.Dispose()
        End If
        Rs = Nothing
    End Function

    Private Function DeleteRoute(fcAuto As Integer) As Boolean
        Dim Sql As String
        ' Returns False when the program check fails. Declining the confirmation or failing the
        ' permission check leaves through Exit Function, which also returns False.
        If Microsoft.VisualBasic.Right(PGName, 3) <> "진료실" Then
            modCommon.Msg("진료실에서 불러올 경우 초진차트 삭제가 가능합니다.")
            Return False
        End If

        If modCommon.Msg("해당 초진차트를 삭제하시겠습니까?", MessageBoxButtons.YesNo) = DialogResult.No Then Exit Function
        If Not clsCert.Permission(mUsrR) Then Exit Function

        Dim FDate As String = Format(dtpFirstYmd.Value, "yyyyMMdd")

        ' Deletion is soft: the row stays in the table, is flagged with fc_dc = '1', and records
        ' who deleted it, when, and with what sign.
        Sql = " UPDATE firstchart SET "
        Sql = Sql & vbLf & " fc_dc ='1', "
        Sql = Sql & vbLf & " fc_dcuser = '" & SqlText(mUsrR.ID) & "', "
        Sql = Sql & vbLf & " fc_dcdate = DATE_FORMAT(now(), '%Y%m%d%H%i%s'), "
        Sql = Sql & vbLf & " fc_dcsign = '" & SqlText(EMRSignAuto) & "' "
        Sql = Sql & vbLf & " WHERE fc_auto = " & fcAuto
        ' The fc_dc guard keeps a second delete of the same row from overwriting the first
        ' deletion's stamps.
        Sql = Sql & vbLf & " AND fc_dc <> '1' "
        My_EXECUTE(DbConnection, Sql)

        ' "D" bypasses the change check in Loginsert, so a log row is written for any positive
        ' fcAuto, copying the row together with its deletion stamps.
        Loginsert(fcAuto, "D")

        '인증 설정시
        clsCert.RequestE(mUsrR, SaveLogKind.Delete, RequestKind.FirstChart, New Cert.RequestKey(fcAuto))

        ' The certification request's result is not checked, so True is returned once the update
        ' has been issued.
        Return True

    End Function


    Private Sub frmFirstChart_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Flags that the form's Load event has run.
        FormLoadChk = True
    End Sub

    ''' <summary>
    ''' Builds an fcRecord from a firstchart row. Appending "" turns DBNull into an empty string and
    ''' Trim strips surrounding spaces, so every text field, RTF included, comes back non-null.
    ''' fc_auto is read unconverted.
    ''' </summary>
    Private Function fcReadFromDR(dRc As DataRow) As fcRecord
        Dim GetColumnValue = Function(Col As String) dRc.Item(Col)
        Return New fcRecord With {.auto = GetColumnValue("fc_auto"), .Saup = Trim(GetColumnValue("fc_saup") & ""), .Chart = Trim(GetColumnValue("fc_chart") & ""), .Suname = Trim(GetColumnValue("fc_suname") & ""), .Weibgu = Trim(GetColumnValue("fc_weibgu") & ""), .Yuhyung = Trim(GetColumnValue("fc_yuhyung") & ""),
                .fymd = Trim(GetColumnValue("fc_fymd") & ""), .Time = Trim(GetColumnValue("fc_time") & ""), .Jinchal = Trim(GetColumnValue("fc_jinchal") & ""), .Sex = Trim(GetColumnValue("fc_sex") & ""), .Age = Trim(GetColumnValue("fc_age") & ""),
                .cc = Trim(GetColumnValue("fc_cc") & ""), .Pi = Trim(GetColumnValue("fc_pi") & ""), .phx = Trim(GetColumnValue("fc_phx") & ""), .shx = Trim(GetColumnValue("fc_shx") & ""), .fhx = Trim(GetColumnValue("fc_fhx") & ""),
                .ros = Trim(GetColumnValue("fc_ros") & ""), .plan = Trim(GetColumnValue("fc_plan") & ""), .Se = Trim(GetColumnValue("fc_se") & ""), .Lab = Trim(GetColumnValue("fc_lab") & ""), .Diag = Trim(GetColumnValue("fc_diag") & ""),
                .ccRtf = Trim(GetColumnValue("fc_ccrtf") & ""), .PiRtf = Trim(GetColumnValue("fc_pirtf") & ""), .phxRtf = Trim(GetColumnValue("fc_phxrtf") & ""), .shxRtf = Trim(GetColumnValue("fc_shxrtf") & ""), .fhxRtf = Trim(GetColumnValue("fc_fhxrtf") & ""),
                .rosRtf = Trim(GetColumnValue("fc_rosrtf") & ""), .planRtf = Trim(GetColumnValue("fc_planrtf") & ""), .SeRtf = Trim(GetColumnValue("fc_sertf") & ""), .LabRtf = Trim(GetColumnValue("fc_labrtf") & ""), .DiagRtf = Trim(GetColumnValue("fc_diagrtf") & ""),
                .InUser = Trim(GetColumnValue("fc_inuser") & ""), .InDate = Trim(GetColumnValue("fc_indate") & ""), .InSign = Trim(GetColumnValue("fc_insign") & ""), .UpUser = Trim(GetColumnValue("fc_upuser") & ""), .UpDate = Trim(GetColumnValue("fc_update") & ""),
                .UpSign = Trim(GetColumnValue("fc_upsign") & ""), .DcUser = Trim(GetColumnValue("fc_dcuser") & ""), .DcDate = Trim(GetColumnValue("fc_dcdate") & ""), .DcSign = Trim(GetColumnValue("fc_dcsign") & ""),
                .Etc1 = Trim(GetColumnValue("fc_etc1") & ""), .Etc2 = Trim(GetColumnValue("fc_etc2") & ""), .Etc3 = Trim(GetColumnValue("fc_etc3") & ""), .Etc4 = Trim(GetColumnValue("fc_etc4") & ""), .Etc5 = Trim(GetColumnValue("fc_etc5") & "")}
    End Function

    Friend Sub DataLoad(Optional YmdClear As Boolean = True, Optional fcAuto As Integer = 0)
        Dim Sql As String
        ' Init always runs. InitText clears the section boxes only when YmdClear is True, so False
        ' keeps unsaved text on screen for the prompt below.
        Init(YmdClear)
        If YmdClear Then InitText()

        Dim FDate As String = Format(dtpFirstYmd.Value, "yyyyMMdd")

        If ChartRecord.Chart <> "" Then
            Dim Rs As DataTable
            Sql = " SELECT * FROM firstchart "
            ' A positive fcAuto loads that exact row. Otherwise the row is found by the chart's
            ' identifying fields and the date currently in dtpFirstYmd.
            If fcAuto > 0 Then
                Sql = Sql & vbLf & " WHERE fc_auto = " & fcAuto
            Else
                Sql = Sql & vbLf & " WHERE fc_saup = '" & SqlText(ChartRecord.Saup) & "' "
                Sql = Sql & vbLf & " AND fc_chart = '" & SqlText(ChartRecord.Chart) & "' "
                Sql = Sql & vbLf & " AND fc_yuhyung = '" & SqlText(ChartRecord.Yuhyung) & "' "
                Sql = Sql & vbLf & " AND fc_jinchal = '" & SqlText(ChartRecord.Jinchal) & "' "
                Sql = Sql & vbLf & " AND fc_weibgu = '" & SqlText(ChartRecord.Weibgu) & "' "
                Sql = Sql & vbLf & " AND fc_fymd = '" & SqlText(FDate) & "' "
            End If
            ' Deleted rows are excluded in both cases. With LIMIT 1, the newest first-visit date
            ' wins if several rows match.
            Sql = Sql & vbLf & " AND fc_dc <> '1' "
            Sql = Sql & vbLf & " ORDER BY fc_fymd DESC "
            Sql = Sql & vbLf & " LIMIT 1"

            Rs = My_SELECT(DbConnection, Sql)

            ' If no row matches, no section is loaded and SavedFirstChart keeps its previous
            ' value.
            If Rs.Rows.Count > 0 Then
                Dim DataSet = Sub()
                                  firstChartDataLoad(fcReadFromDR(Rs.Rows(0)), True)
                              End Sub
                ' When the search is by date and the form holds edits, the user chooses. Yes keeps
                ' the edits and leaves SavedFirstChart unchanged; No loads the stored row over
                ' them. A load by fcAuto never asks.
                If fcAuto = 0 AndAlso ValueChanged() Then
                    Dim mRes = modCommon.Msg($"작성중인 항목이 있습니다.{vbCrLf}{vbCrLf}" &
                                            $"작성중인 항목으로 유지하려면 `예`{vbCrLf}" &
                                            "선택한 일자의 내용으로 덮어씌우려면 `아니오`를 선택하세요.", MessageBoxButtons.YesNo)
                    If mRes = DialogResult.No Then
                        DataSet()
                    End If
                Else
                    DataSet()
                End If
            End If

            Rs.Dispose()
        Else
            ' With no chart number there is nothing to query, so only the section boxes are
            ' cleared.
            InitText()
        End If

        ' History is reloaded on every path, whether or not a row was found.
        HistoryLoad()
    End Sub

    Private Sub firstChartDataLoad(fcR As fcRecord, Optional TagSet As Boolean = False)
        ' Plain text is assigned to each of the ten boxes before the RTF step.
        txtCC.Text = fcR.cc
        txtPI.Text = fcR.Pi
        txtPHX.Text = fcR.phx
        txtSHX.Text = fcR.shx
        txtFHX.Text = fcR.fhx
        txtROS.Text = fcR.ros
        txtPLAN.Text = fcR.plan
        txtSE.Text = fcR.Se
        txtLAB.Text = fcR.Lab
        txtDIAG.Text = fcR.Diag

        ' Plain text is set first, and RTF replaces it only when RTF was stored. A row with empty
        ' RTF still shows its text. Its closing paragraph mark is dropped so that the box ends where the text does
        ' (Mono's RichTextBox reads it as one more, empty line).
        If fcR.ccRtf <> "" Then txtCC.Rtf = modCommon.GetRTF_RemoveLastVbCrLf(fcR.ccRtf)
        If fcR.PiRtf <> "" Then txtPI.Rtf = modCommon.GetRTF_RemoveLastVbCrLf(fcR.PiRtf)
        If fcR.phxRtf <> "" Then txtPHX.Rtf = modCommon.GetRTF_RemoveLastVbCrLf(fcR.phxRtf)
        If fcR.shxRtf <> "" Then txtSHX.Rtf = modCommon.GetRTF_RemoveLastVbCrLf(fcR.shxRtf)
        If fcR.fhxRtf <> "" Then txtFHX.Rtf = modCommon.GetRTF_RemoveLastVbCrLf(fcR.fhxRtf)
        If fcR.rosRtf <> "" Then txtROS.Rtf = modCommon.GetRTF_RemoveLastVbCrLf(fcR.rosRtf)
        If fcR.planRtf <> "" Then txtPLAN.Rtf = modCommon.GetRTF_RemoveLastVbCrLf(fcR.planRtf)
        If fcR.SeRtf <> "" Then txtSE.Rtf = modCommon.GetRTF_RemoveLastVbCrLf(fcR.SeRtf)
        If fcR.LabRtf <> "" Then txtLAB.Rtf = modCommon.GetRTF_RemoveLastVbCrLf(fcR.LabRtf)
        If fcR.DiagRtf <> "" Then txtDIAG.Rtf = modCommon.GetRTF_RemoveLastVbCrLf(fcR.DiagRtf)

        ' fcR becomes the saved baseline only on loads that pass TagSet. Its auto is what the next
        ' FirstChartSave uses to choose between insert and update.
        If TagSet Then
            SavedFirstChart = fcR
        End If

    End Sub

End Class
