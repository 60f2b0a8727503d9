' Edits and saves a duty record (table onduty) and the patient entries attached to it (table
' ondutylist). odR holds the record as last loaded. Save rebuilds a record from the editors and
' writes each part only when it is new or differs from odR, and DataLoad_Patient fills odR.odlR so
' a later save overwrites that entry instead of adding one. Deletes are soft: they set od_dc or
' odl_dc to '1'. Every save and delete is passed to clsOnDuty.LogSave with the user from mUsrR.
Imports ComPublic.clsOnDuty
Imports cspModCommon
Imports cspModCommon.modCommon
Imports FarPoint.Win.Spread
Imports MySql.Data.MySqlClient

Partial Public Class frm당직일지
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Supplies the ID, Name and Jinchal written into each onduty row and the user ID for every
    ''' LogSave call.
    ''' </summary>
    Friend mUsrR As cspVarSetup.clsVarSetup.userRecord
    ''' <summary>
    ''' Until this is True, selection changes in cmbStation and cmbJinchal do not call
    ''' ListLoad_ibwon.
    ''' </summary>
    Dim FormLoadChk As Boolean
    ''' <summary>
    ''' Baseline for save change-detection; auto and odlR.Auto are the row keys, where 0 means
    ''' nothing is loaded and the next REPLACE adds a row.
    ''' </summary>
    Dim odR As clsOnDuty.odRecord

    ''' <summary>
    ''' Source of the chart for a patient entry; its Set_ChartLoaded and ButtonCustomClick events
    ''' drive the patient panel.
    ''' </summary>
    Friend WithEvents txtChart As cspControls.txtChartH

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim strSql As String
        Dim ody As New odRecord
        Dim t As String

        ' Reusing the loaded key makes REPLACE overwrite the same onduty row; a 0 here means a new
        ' record.
        ody.auto = odR.auto
        ' Dates are stored as fixed-width yyyyMMdd and HHmm strings, so joining date and time
        ' gives a string that orders like the moment it encodes.
        ody.ymd = dtiYmd.Value.ToString("yyyyMMdd")
        ody.time = dtiTime.Value.ToString("HHmm")
        ody.eYmd = dtiEymd.Value.ToString("yyyyMMdd")
        ody.eTime = dtiEtime.Value.ToString("HHmm")
        ody.tki = txtTki.Text.Trim.TrimEnd(vbCrLf)
        ody.ingye = txtIngye.Text.Trim.TrimEnd(vbCrLf)

        t = ody.ymd & ody.time
        ' Text comparison of the 12-character strings: start 202403101800 against end 202403110800
        ' passes, while an end equal to or before the start shows a message and stops before
        ' anything is written.
        If t >= ody.eYmd & ody.eTime Then
            Msg("종료시간을 확인해주세요.", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        'odR
        If ody.auto = 0 OrElse (ody.auto > 0 AndAlso (odR.time <> ody.time OrElse
                               odR.eYmd <> ody.eYmd OrElse
                               odR.eTime <> ody.eTime OrElse
                               odR.tki <> ody.tki OrElse
                               odR.ingye <> ody.ingye)) Then
            ' Reached only for a new record or when time, end date, end time or either text field
            ' differs from odR; "A" or "U" is chosen from the key and passed to LogSave.
            Dim SaveType As String = If(ody.auto <= 0, "A", "U")
            ' Only the free-text fields tki and ingye go through SqlString; the rest are formatted
            ' straight into the statement.
            strSql = String.Format("REPLACE onduty SET
                  od_auto = '{0}'
                 ,od_id = '{1}'
                 ,od_name = '{2}'
                 ,od_ymd = '{3}'
                 ,od_time = '{4}'
                 ,od_eymd = '{5}'
                 ,od_etime = '{6}'
                 ,od_tki = '{7}'
                 ,od_ingye = '{8}'
                 ,od_etc1 = '{9}'", ody.auto, mUsrR.ID, mUsrR.Name, ody.ymd, ody.time, ody.eYmd, ody.eTime, SqlString(ody.tki), SqlString(ody.ingye), mUsrR.Jinchal)
            ' ody.auto is handed to My_EXECUTE and is then used below as the entry's parent key
            ' and as the log key.
            My_EXECUTE(DbConnection, strSql, WSREC.DBDir, ody.auto)
            clsOnDuty.LogSave(SaveType, "onduty", mUsrR.ID, ody.auto, False)
        End If

        'odlR
        Dim Chart As String = txtChart.GetChart
        Dim text As String = txtNeyong.Text.Trim.TrimEnd(vbCrLf)
        ' Links the patient entry to the duty record through odl_odauto.
        ody.odlR.odAuto = ody.auto
        ody.odlR.Gubun = csCombo.SelectedValue(cmbGubun, 0)
        ody.odlR.Chart = Chart
        ody.odlR.Ymd = dtiPYmd.Value.ToString("yyyyMMdd")
        ody.odlR.time = dtiPTime.Value.ToString("HHmm")
        ' "1" when the panel shows the admission caption set by DataLoad_Patient, otherwise "2".
        ody.odlR.Weibgu = If(txtWeibgu.Text = "입원", "1", "2")
        ' Undoes the 0000-00-00 display format applied in DataLoad_Patient, e.g. 2024-03-05
        ' becomes 20240305.
        ody.odlR.ibymd = txtIbymd.Text.Replace("-", "")
        ody.odlR.text = text

        'odR
        If odR.odlR.Auto = 0 OrElse (odR.odlR.Auto > 0 AndAlso (odR.odlR.Ymd <> ody.odlR.Ymd OrElse
                                  odR.odlR.Gubun <> ody.odlR.Gubun OrElse
                                  odR.odlR.time <> ody.odlR.time OrElse
                                  odR.odlR.text <> ody.odlR.text OrElse
                                  odR.odlR.Weibgu <> ody.odlR.Weibgu OrElse
                                  odR.odlR.ibymd <> ody.odlR.ibymd)) Then

            ' An entry is written only when both chart and text are filled; otherwise it is
            ' skipped silently, even though the onduty part above may already be saved.
            If Chart <> "" AndAlso text <> "" Then
                Dim SaveType As String = If(odR.odlR.Auto <= 0, "A", "U")
                ' odl_auto comes from odR.odlR.Auto, the entry loaded by a double-click, so an
                ' edited entry replaces its row and 0 adds a new one.
                strSql = String.Format("REPLACE ondutylist SET 
                      odl_auto = {0}  
                     ,odl_odauto = {1}
                     ,odl_gubun = '{2}'
                     ,odl_chart = '{3}'
                     ,odl_ymd = '{4}'
                     ,odl_time = '{5}'
                     ,odl_weibgu = '{6}'
                     ,odl_ibymd = '{7}'
                     ,odl_text = '{8}'", odR.odlR.Auto, ody.odlR.odAuto, ody.odlR.Gubun, SqlString(ody.odlR.Chart), ody.odlR.Ymd, ody.odlR.time, ody.odlR.Weibgu, ody.odlR.ibymd, SqlString(ody.odlR.text))
                My_EXECUTE(DbConnection, strSql, WSREC.DBDir, ody.odlR.Auto)
                clsOnDuty.LogSave(SaveType, "ondutylist", mUsrR.ID, ody.odlR.Auto, False)
            End If
        End If

        ' Runs after both writes, or after neither when nothing changed.
        ListLoad(Date.MinValue, Nothing)

    End Sub

    ''' <summary>
    ''' Column 0 of each history row carries its odRecord in Tag; the record's date string and id
    ''' are passed on to ListLoad.
    ''' </summary>
    Private Sub sprHis_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprHis.CellDoubleClick
        If e.ColumnHeader Then Exit Sub

        Dim ody As clsOnDuty.odRecord = sprHis.Sheets(0).Cells(e.Row, 0).Tag
        ListLoad(getDate(ody.ymd, Date.MinValue), ody.id)
    End Sub

    Private Sub txtChart_Set_ChartLoaded(Chart As String) Handles txtChart.Set_ChartLoaded
        DataLoad_Patient(Chart)
    End Sub

    Private Sub txtChart_ButtonCustomClick(sender As Object, e As EventArgs) Handles txtChart.ButtonCustomClick
        init_patientInfo()
    End Sub

    ''' <summary>
    ''' Fills the patient panel for a chart. When odlAuto is above 0, it also loads that entry into
    ''' odR.odlR and the entry editors and shows btnPDelete. It then lists the chart's recent
    ''' entries in sprChartList.
    ''' </summary>
    Private Sub DataLoad_Patient(Chart As String, Optional odlAuto As Double = 0)
        Dim strSql As String
        Dim MyData As MySqlDataReader
        Dim suName As String = Nothing
        Dim sex As String = Nothing
        Dim age As Integer = 0
        Dim ibwon As String = Nothing
        Dim BsCode As String = Nothing
        Dim Ypart As String
        Dim bd As String
        Const ForeCaption As String = "외래"
        Const ibwonCaption As String = "입원"
        ' Age and admission are judged at the duty date in dtiYmd, not today.
        Ypart = dtiYmd.Value.ToString("yyyyMMdd")
        init_patientInfo()

        strSql = $"SELECT wj_suname, wj_sex, wj_birthday FROM wj
                WHERE wj_chart = '{SqlString(Chart)}' "
        MyData = MyReader(DbConnection, strSql, WSREC.DBDir)
        If MyData.HasRows Then
            MyData.Read()
            suName = Trim(MyData.Item("wj_suname") & "")
            sex = Trim(MyData.Item("wj_sex") & "")
            bd = Trim(MyData.Item("wj_birthday") & "")
            ' Val reads the three characters after the first one in AgeCalculate's result; with no
            ' wj row, age stays 0.
            age = Val(AgeCalculate(Ypart, bd)?.Substring(1, 3))
        End If
        MyData.Close()
        MyData.Dispose()

        ' The bed code is looked up only when IbwonExists returns True for the chart on the duty
        ' date.
        If clsIt.IbwonExists(Chart, Ypart, ibwon, "") Then BsCode = clsIt.GetBsCode(Chart, Ypart, ibwon)

        txtChart.Text = $"{Chart} ({suName})"
        txtSex.Text = sex
        txtAge.Text = age
        ' An ibwon still Nothing equals "" in VB string comparison, so a chart with no admission
        ' shows the outpatient caption.
        txtWeibgu.Text = If(ibwon = "", ForeCaption, ibwonCaption)
        txtIbymd.Text = sFormat(ibwon, "0000-00-00")
        txtBsCode.Text = clsIt.GetBsCodeStr(BsCode)

        '초기화
        dtiPYmd.Value = Date.Now
        dtiPTime.Value = Date.Now

        ' The pickers just reset to now keep that value for a new entry and are overwritten only
        ' when an existing entry is found.
        If odlAuto > 0 Then
            strSql = $"SELECT odl_auto, odl_ymd, odl_time, odl_gubun, odl_weibgu, odl_ibymd, odl_text FROM ondutylist
                    WHERE odl_auto = '{odlAuto}' "
            MyData = MyReader(DbConnection, strSql, WSREC.DBDir)
            If MyData.HasRows Then
                MyData.Read()
                ' Storing the entry in odR.odlR gives btnSave its comparison baseline and the key
                ' its REPLACE will reuse.
                odR.odlR.Auto = MyData.Item("odl_auto")
                odR.odlR.Ymd = MyData.Item("odl_ymd")
                odR.odlR.time = MyData.Item("odl_time")
                odR.odlR.Gubun = MyData.Item("odl_gubun")
                odR.odlR.text = MyData.Item("odl_text")
                odR.odlR.Weibgu = MyData.Item("odl_weibgu")
                odR.odlR.ibymd = MyData.Item("odl_ibymd")

                dtiPYmd.Value = getDate(odR.odlR.Ymd, Date.MinValue)
                dtiPTime.Value = getDate(odR.odlR.time, Date.MinValue)
                csCombo.SelectedValue(cmbGubun, 0) = odR.odlR.Gubun
                txtNeyong.Text = odR.odlR.text
                btnPDelete.Visible = True
            End If
            MyData.Close()
            MyData.Dispose()
        End If
        odListLabelColor()

        ' The window starts 31 days before the duty date; for 2024-03-10 that is 20240208,
        ' compared as text against odl_ymd.
        Dim Ymd As String = dtiYmd.Value.AddDays(-31D).ToString("yyyyMMdd")
        strSql = $"SELECT odl_auto, odl_gubun, odl_chart, odl_ymd, odl_time, odl_weibgu, odl_ibymd, odl_text                      
                      ,(SELECT od_name FROM onduty WHERE od_auto = odl_odauto) docname
                FROM ondutylist
                WHERE odl_chart = '{SqlString(Chart)}'
                AND odl_ymd >= '{Ymd}'
                AND odl_dc = '0' "
        MyData = MyReader(DbConnection, strSql, WSREC.DBDir)
        If MyData.HasRows Then
            With sprChartList.Sheets(0)
                ' Starts at -1 so the first increment writes row 0.
                Dim kRow As Integer = -1
                Dim docName As String
                Dim odlR As clsOnDuty.odlRecord
                Do While MyData.Read
                    odlR = New clsOnDuty.odlRecord
                    odlR.Auto = MyData.Item("odl_auto")
                    odlR.Gubun = MyData.Item("odl_gubun")
                    odlR.Chart = MyData.Item("odl_chart")
                    odlR.Ymd = MyData.Item("odl_ymd")
                    odlR.time = MyData.Item("odl_time")
                    odlR.Weibgu = MyData.Item("odl_weibgu")
                    odlR.ibymd = MyData.Item("odl_ibymd")
                    odlR.text = MyData.Item("odl_text")

                    docName = Trim(MyData.Item("docname") & "")

                    kRow += 1
                    ' The sheet grows in blocks of 100 rows; the RowCount after the loop trims it
                    ' back to the last row holding data.
                    If kRow >= .RowCount Then
                        .RowCount += 100
                    End If
                    ' The record in Tag lets later handlers read the full entry behind a row.
                    .Cells(kRow, 0).Tag = odlR

                    .Cells(kRow, .Columns("작성일자").Index).Value = getDate(odlR.Ymd, Date.MinValue).ToString("yyyy-MM-dd")
                    .Cells(kRow, .Columns("시간").Index).Value = getDate(odlR.time, Date.MinValue).ToString("HH:mm")
                    ' Every row shows the same patient name because the query is limited to one
                    ' chart.
                    .Cells(kRow, .Columns("수진자명").Index).Value = suName
                    .Cells(kRow, .Columns("의사명").Index).Value = docName
                    .Cells(kRow, .Columns("구분").Index).Value = odlR.Gubun
                    .Cells(kRow, .Columns("처치내용").Index).Value = odlR.text

                    ' Each row is sized to fit its wrapped treatment text.
                    .Rows(kRow).Height = .GetPreferredRowHeight(kRow, True, True)

                Loop
                .RowCount = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
            End With
        End If
        MyData.Close()
        MyData.Dispose()

    End Sub
    ''' <summary>
    ''' Lists the non-deleted entries of one duty record in date and time order. The sheet is
    ''' emptied first, so an odAuto of 0 leaves it empty.
    ''' </summary>
    Private Sub ListLoad_odList(odAuto As Double)
        sprPList.Sheets(0).RowCount = 0
        If odAuto = 0 Then Exit Sub
        Dim strSql As String
        Dim MyData As MySqlDataReader
        strSql = $"SELECT odl_auto, odl_gubun, odl_chart, odl_ymd, odl_time, odl_weibgu, odl_ibymd, odl_text,
                       (SELECT wj_suname FROM wj WHERE wj_chart = odl_chart LIMIT 1) suname 
                FROM ondutylist
                WHERE odl_odauto = {odAuto}
                AND odl_dc <> '1' 
                ORDER BY odl_ymd, odl_time"
        MyData = MyReader(DbConnection, strSql, WSREC.DBDir)
        If MyData.HasRows Then
            With sprPList.Sheets(0)
                Dim kRow As Integer = -1
                Dim suName As String
                Dim odlR As clsOnDuty.odlRecord
                Do While MyData.Read
                    odlR = New clsOnDuty.odlRecord
                    odlR.Auto = MyData.Item("odl_auto")
                    odlR.Gubun = MyData.Item("odl_gubun")
                    odlR.Chart = MyData.Item("odl_chart")
                    odlR.Ymd = MyData.Item("odl_ymd")
                    odlR.time = MyData.Item("odl_time")
                    odlR.Weibgu = MyData.Item("odl_weibgu")
                    odlR.ibymd = MyData.Item("odl_ibymd")
                    odlR.text = MyData.Item("odl_text")

                    suName = Trim(MyData.Item("suname") & "")

                    kRow += 1
                    If kRow >= .RowCount Then
                        .RowCount += 100
                    End If
                    .Cells(kRow, 0).Tag = odlR

                    .Cells(kRow, .Columns("작성일자").Index).Value = getDate(odlR.Ymd, Date.MinValue).ToString("yyyy-MM-dd")
                    .Cells(kRow, .Columns("시간").Index).Value = getDate(odlR.time, Date.MinValue).ToString("HH:mm")
                    .Cells(kRow, .Columns("차트번호").Index).Value = odlR.Chart
                    .Cells(kRow, .Columns("수진자명").Index).Value = suName
                    .Cells(kRow, .Columns("구분").Index).Value = odlR.Gubun
                    .Cells(kRow, .Columns("처치내용").Index).Value = odlR.text

                    .Rows(kRow).Height = .GetPreferredRowHeight(kRow, True, True)
                Loop
                .RowCount = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1


            End With
        End If
        MyData.Close()
        MyData.Dispose()

    End Sub

    ''' <summary>
    ''' The TypeOf check skips rows whose Tag holds no entry; a hit reloads the panel with that
    ''' entry for editing.
    ''' </summary>
    Private Sub sprPList_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprPList.CellDoubleClick
        If e.ColumnHeader Then Exit Sub

        With sprPList.Sheets(0)
            Dim odl As clsOnDuty.odlRecord
            If TypeOf .Cells(e.Row, 0).Tag Is clsOnDuty.odlRecord Then
                odl = .Cells(e.Row, 0).Tag
                DataLoad_Patient(odl.Chart, odl.Auto)
            End If
        End With
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ListLoad(Date.MinValue, Nothing)
    End Sub

    ''' <summary>
    ''' Returns the trimmed codes of the baselist group in bl_etc1 order, or an empty list when the
    ''' group has none. It is Shared, so callers need no form instance.
    ''' </summary>
    Friend Shared Function getGubunList() As List(Of String)
        Dim rtnList = New List(Of String)
        Dim strSql As String
        Dim MyData As MySqlDataReader

        strSql = "SELECT bl_code FROM baselist
                WHERE bl_gubun = '당직환자구분'
                ORDER BY bl_etc1 "
        MyData = MyReader(DbConnection, strSql, WSREC.DBDir)
        If MyData.HasRows Then
            Do While MyData.Read
                Dim t As String = MyData.Item("bl_code").ToString?.Trim
                rtnList.Add(t)
            Loop
        End If
        MyData.Close()
        MyData.Dispose()
        Return rtnList
    End Function

    ''' <summary>
    ''' Rebuilds the category combo while keeping the current choice. The first item has an empty
    ''' value and is selected when nothing was chosen before.
    ''' </summary>
    Private Sub ComboSet_Gubun()
        Dim text As String = csCombo.SelectedValue(cmbGubun, 0)

        cmbGubun.Items.Clear()
        csCombo.ItemsAdd(cmbGubun, "▒ 미선택 ▒", "")
        For Each t In getGubunList()
            csCombo.ItemsAdd(cmbGubun, t, t)
        Next
        If text = "" Then
            cmbGubun.SelectedIndex = 0
        Else
            csCombo.SelectedValue(cmbGubun, 0) = text
        End If

    End Sub

    ''' <summary>
    ''' The combo is rebuilt only after the dialog closes, so edits made there show up immediately.
    ''' </summary>
    Private Sub lblGubun_Click(sender As Object, e As EventArgs) Handles lblGubun.Click
        Dim fm As New frm당직환자구분
        fm.ShowDialog()
        ComboSet_Gubun()
    End Sub

    ''' <summary>
    ''' Needs a loaded duty record. After confirmation it soft-deletes the record first, and only
    ''' then all entries under its key.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        If odR.auto <= 0 Then
            Msg("작성된 당직일지가 없습니다.", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        ' Backticks are not format specifiers, so they appear around the date in the prompt.
        Dim t As String = $"{getDate(odR.ymd, Date.MinValue).ToString("`yyyy-MM-dd`")}"
        If Msg($"{t}일에 작성된 당직일지 및 환자처치내용을 모두 삭제하시겠습니까?", MessageBoxButtons.YesNo, 2, "") <> DialogResult.Yes Then Exit Sub

        If Not odDelete() Then Exit Sub
        odlDelete(odR.auto)
        ListLoad(Date.MinValue, Nothing)

    End Sub

    ''' <summary>
    ''' Works only on an entry loaded by double-click. After deleting, it clears the panel and
    ''' reloads the entry list of the current duty record.
    ''' </summary>
    Private Sub btnPDelete_Click(sender As Object, e As EventArgs) Handles btnPDelete.Click
        If odR.odlR.Auto <= 0 Then Exit Sub

        ' Any answer other than No goes ahead.
        If Msg($"작성된 환자처치내용을 삭제하시겠습니까?", MessageBoxButtons.YesNo, 2, "") = DialogResult.No Then Exit Sub

        ' The omitted first argument stays 0, so the delete targets the single entry key.
        If Not odlDelete(, odR.odlR.Auto) Then Exit Sub

        init_patientInfo()
        ListLoad_odList(odR.auto)

    End Sub

    ''' <summary>
    ''' Soft-deletes the loaded duty record. It returns False only when no record is loaded, and
    ''' True once the update has been issued.
    ''' </summary>
    Private Function odDelete() As Boolean
        If odR.auto <= 0 Then Return False

        Dim strSql = $"UPDATE onduty SET
                  od_dc = '1'
                WHERE od_auto = {odR.auto}"
        My_EXECUTE(DbConnection, strSql, WSREC.DBDir)
        clsOnDuty.LogSave("D", "onduty", mUsrR.ID, odR.auto, False)

        Return True

    End Function

    ''' <summary>
    ''' Soft-deletes either all entries of a duty record or a single entry; odAuto wins when both
    ''' are given, and 0 for both returns False. Only rows still at odl_dc '0' are touched.
    ''' LogSave's last argument is True for the by-record case.
    ''' </summary>
    Private Function odlDelete(Optional odAuto As Double = 0, Optional odlAuto As Double = 0) As Boolean
        If odAuto = 0 And odlAuto = 0 Then Return False

        Dim strSql = "UPDATE ondutylist SET
                  odl_dc = '1'
               WHERE odl_dc = '0' "
        If odAuto > 0 Then
            strSql += String.Format(" AND odl_odauto = {0}", odAuto)
        Else
            strSql += String.Format(" AND odl_auto = {0}", odlAuto)
        End If
        My_EXECUTE(DbConnection, strSql, WSREC.DBDir)
        If odAuto > 0 Then
            clsOnDuty.LogSave("D", "ondutylist", mUsrR.ID, odAuto, True)
        Else
            clsOnDuty.LogSave("D", "ondutylist", mUsrR.ID, odlAuto, False)
        End If

        Return True
    End Function

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shared handler for both combos.
    ''' </summary>
    Private Sub cmbJinchal_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbStation.SelectedIndexChanged, cmbJinchal.SelectedIndexChanged
        If FormLoadChk = False Then Exit Sub
        ListLoad_ibwon()
    End Sub

    ''' <summary>
    ''' The code is taken from the record, or looked up by the doctor's name as of the duty date.
    ''' btnSave then runs so the printout reflects the editors. PrintManager receives a callback
    ''' that asks for confirmation and returns the answer, plus one that shows errors.
    ''' </summary>
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Dim Jinchal As String
        If odR.Jinchal <> "" Then
            Jinchal = odR.Jinchal
        Else
            Jinchal = docCodeSeekByName(odR.name, odR.ymd)
        End If
        btnSave.PerformClick()

        PrintManager.PrintOnDuty(odR.id, odR.ymd,
                                 Function(od As OnDutyModel)
                                     Dim doctorName = $"{od.Name}({od.Id})"
                                     Dim dateMessage = $"{getDate(od.Ymd, Date.MinValue):yyyy년 MM월 dd일}"
                                     Dim result = Msg($"{doctorName}님의 {dateMessage} 당직일지를 출력하시겠습니까?", MessageBoxButtons.YesNo, 1, "")
                                     Return result
                                 End Function,
                                 Sub(errorMessage As String)
                                     Msg(errorMessage, MessageBoxButtons.OK, 1, "")
                                 End Sub, Jinchal)
    End Sub

    ''' <summary>
    ''' Finds a doctor code by name among doctors whose doctor_jungji is empty or not before Ymd.
    ''' Values are bound as parameters, and a miss returns "".
    ''' </summary>
    Private Function docCodeSeekByName(Name As String, Ymd As String) As String
        Dim strSql = " SELECT doctor_code FROM doctor 
             WHERE doctor_name = @Name 
             AND (doctor_jungji = '' OR doctor_jungji >= @Ymd) "
        Dim code As String = DpQueryFirst(Of String)(DbConnection, strSql, New With {Name, Ymd}, WSREC.DBDir)
        If Not code Is Nothing Then Return code
        Return ""
    End Function

End Class
