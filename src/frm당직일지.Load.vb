' Loads the duty-log form: the constructor clears the form, calls ListLoad once, and then fills
' the category, doctor and ward combos. ListLoad is the central refresh. It sets the date picker
' with FormLoadChk turned off, rebuilds the calendar, and marks days that have onduty rows for the
' user. It then runs ListLoad_od, ListLoad_ibwon, ListLoad_odto and ListLoad_odHis in that order.
' ListLoad_od calls init(True), which replaces odR and the patient fields, and then fills odR from
' the database; ListLoad_ibwon reads odR.auto afterwards. FormLoadChk stops date changes made by
' the code itself from re-entering ListLoad.
Imports cspModCommon
Imports cspModComSpread
Imports cspVarSetup

Partial Public Class frm당직일지
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' ListLoad runs before the doctor and ward combos are filled, so the first inpatient query
    ''' reads those combos while they are still being set up; the doctor combo is filled for the
    ''' picker's date as yyyyMMdd.
    ''' </summary>
    Sub New(mUsrR As clsVarSetup.userRecord)

        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()

        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.
        SpreadSetCursor(Me)
        ' mUsrR must be set before init and ListLoad, because ListLoad falls back to mUsrR.ID when
        ' no id is given.
        Me.mUsrR = mUsrR

        init()
        ListLoad()
        ComboSet_Gubun()
        ComboSet_Doctor(cmbJinchal, $"{dtiYmd.Value:yyyyMMdd}", True, True, False)
        cmbJinchal.SelectedIndex = 0
        ComboSet_Ward(cmbStation, True)
        cmbStation.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' dtiTime 변경을 방지해야 하는 경우에 사용한다.
    ''' </summary>
    Private Sub init(Optional dtiNotChange As Boolean = False)
        ' A fresh odR means odR.auto holds whatever a new record starts with, and both the label
        ' colouring and the ondutylist EXISTS check read that value.
        odR = New clsOnDuty.odRecord
        With sprIbList.Sheets(0)
            .RowCount = 0
        End With
        ' ListLoad_od passes True so the chosen day survives the reset; otherwise both pickers go
        ' back to now and the calendar is rebuilt around today.
        If dtiNotChange = False Then
            dtiYmd.Value = Date.Now
            dtiTime.Value = Date.Now
            Calendar.Makecal(Date.Now)
        End If
        ' The end date and time start equal to the start values, so an unsaved log defaults to
        ' ending when it begins.
        dtiEymd.Value = dtiYmd.Value
        dtiEtime.Value = dtiTime.Value
        With sprHis.Sheets(0)
            .RowCount = 0
        End With
        txtTki.Text = Nothing
        txtInsu.Text = Nothing
        txtIngye.Text = Nothing

        ' init_patientInfo replaces odR.odlR, so it has to run after odR itself is recreated
        ' above.
        init_patientInfo()
        With sprPList.Sheets(0)
            .RowCount = 0
        End With
    End Sub

    Private Sub init_patientInfo()
        odR.odlR = New clsOnDuty.odlRecord
        txtChart.Text = Nothing
        txtSex.Text = Nothing
        txtAge.Text = Nothing
        txtWeibgu.Text = Nothing
        txtIbymd.Text = Nothing
        txtBsCode.Text = Nothing
        dtiPYmd.Value = Date.Now
        dtiPTime.Value = Date.Now
        ' Index -1 is used when the category combo is still empty, because setting index 0 on an
        ' empty list would be out of range.
        cmbGubun.SelectedIndex = If(cmbGubun.Items.Count > 0, 0, -1)
        txtNeyong.Text = Nothing
        btnPDelete.Visible = False
        odListLabelColor()
        With sprChartList.Sheets(0)
            .RowCount = 0
        End With
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' FormLoadChk becomes True only here, so picker changes made inside the constructor do not
        ' trigger ListLoad.
        FormLoadChk = True
    End Sub

    Private Sub dtiYmd_ValueChanged(sender As Object, e As EventArgs) Handles dtiYmd.ValueChanged
        ' ListLoad sets dtiYmd itself with the flag off, so only user edits reach this call.
        If FormLoadChk Then
            ListLoad(dtiYmd.Value)
        End If
    End Sub

    Private Sub Calendar_CellDoubleClicked(SelDate As Date) Handles Calendar.CellDoubleClicked
        ListLoad(SelDate)
    End Sub

    ''' <param name="id">null일 경우 userRecord.ID를 사용한다.</param>
    Private Sub ListLoad(Optional [date] As Date = #00:00:00#, Optional id As String = Nothing)
        ' #00:00:00# is the Date default value and means "no date passed", so the picker's current
        ' date is used instead.
        If [date] = #00:00:00# Then
            [date] = dtiYmd.Value
        End If

        ' The flag is cleared while the picker is set, otherwise dtiYmd_ValueChanged would call
        ' ListLoad again from inside ListLoad.
        FormLoadChk = False
        dtiYmd.Value = [date]
        FormLoadChk = True
        Calendar.Makecal([date])

        ' 달력
        Dim from As String
        Dim To_ As String
        ' The query range runs from the smallest to the largest key of Calendar.DicRowCol, and
        ' these keys are compared as strings against od_ymd.
        from = Calendar.DicRowCol.Keys.Min
        To_ = Calendar.DicRowCol.Keys.Max

        ' If(id, mUsrR.ID) uses the given id unless it is Nothing; this query excludes od_dc '1',
        ' while ListLoad_od and ListLoad_odHis keep only od_dc '0'.
        Dim qry As String = $"SELECT od_ymd FROM onduty
                WHERE od_id = '{If(id, mUsrR.ID)}'
                AND od_ymd >= '{from}'
                AND od_ymd <= '{To_}'
                AND od_dc <> '1' "
        With MyReader(DbConnection, qry, WSREC.DBDir)
            If .HasRows Then
                Do Until .Read = False
                    Dim ymd = CStr(!od_ymd)
                    ' The selected day gets only the left mark from the next call, while every
                    ' other day with a record gets both the body highlight and the left mark.
                    If ymd <> [date].ToString("yyyyMMdd") Then
                        Calendar.Insert_Day(ymd, Nothing, Color.FromArgb(192, 255, 192), Nothing)
                    End If
                    Calendar.Insert_Day_Left(ymd, Nothing, Nothing, Color.FromArgb(192, 255, 192), Nothing)
                Loop
            End If
            .Close()
            .Dispose()
        End With

        ' ListLoad_od must come before ListLoad_ibwon, because the inpatient query embeds odR.auto
        ' in its chartExists subquery.
        ListLoad_od(id)
        ListLoad_ibwon()
        ListLoad_odto()
        ListLoad_odHis()
    End Sub

    Private Sub ListLoad_ibwon()
        Dim ymd As String = dtiYmd.Value.ToString("yyyyMMdd")
        Dim bscode As String = csCombo.SelectedValue(cmbStation, 0)
        Dim jinchal As String = csCombo.SelectedValue(cmbJinchal, 0)
        Dim listJinchal As New List(Of String)
        Dim qry As String

        With sprIbList.Sheets(0)
            .RowCount = 0
        End With
        ' The subquery takes the latest bsh row on or before ymd for the same admission, with
        ' bscode padded to 9 characters and jinchal to 2. For example, "301" and "K2" give "301
        ' K2", so characters 1–9 hold the code and characters 10–11 hold jinchal. chartExists is 1
        ' when ondutylist has an odl_dc '0' row for this chart under odR.auto.
        qry = $"SELECT it_chart, it_suname, it_sex, it_birthday, it_ibymd
                      ,(SELECT CONCAT(RPAD(IFNULL(bsh_bscode, ''), 9, ' '), RPAD(IFNULL(bsh_jinchal, ''), 2, ' ')) FROM bsh WHERE bsh_chart = it_chart AND bsh_ymd <= '{ymd}' AND bsh_ibymd= it_ibymd ORDER BY bsh_ymd DESC LIMIT 1) bscodejinchal 
                      ,EXISTS(SELECT 1 FROM ondutylist WHERE odl_odauto = {odR.auto} AND odl_chart = it_chart AND odl_dc = '0') chartExists
                FROM it
                INNER JOIN ich
                ON it_auto = ch_itauto
                WHERE it_ibymd <= '{ymd}'
                AND ch_startymd <= '{ymd}'
                AND (ch_endymd = '' OR ch_endymd >= '{ymd}')
                AND ch_jabo < '1' "

        ' Both filters test the computed alias, so they go in HAVING: the first filter present
        ' opens HAVING and a second one is joined with AND; the ward filter compares only the
        ' first 3 characters against the list from getWards.
        If bscode <> "" Then
            listJinchal = clsIt.getWards(bscode)
            qry &= $" HAVING LEFT(bscodejinchal, 3) IN ('{Join(listJinchal.ToArray, "','")}') "
        End If
        If jinchal <> "" Then
            qry &= $" {If(bscode = "", "HAVING", "AND")} SUBSTRING(bscodejinchal, 10, 2) = '{jinchal}'"
        End If
        ' Rows are sorted by the padded 9-character ward code, then by chart.
        qry &= " ORDER BY LEFT(bscodejinchal, 9), it_chart"

        With MyReader(DbConnection, qry, WSREC.DBDir)
            If .HasRows Then
                Dim sp = sprIbList.Sheets(0)
                Dim row As Integer = -1
                Do Until .Read = False
                    Dim chart As String = Trim(!it_chart & "")
                    Dim name As String = Trim(!it_suname & "")
                    Dim sex As String = Trim(!it_sex & "")
                    Dim age As String = Trim(!it_birthday & "")
                    ' Val reads only the leading number of the first three characters of
                    ' AgeCalculate's result; for example, "45세" gives 45.
                    Dim ageI As Integer = Val(Strings.Left(AgeCalculate(ymd, age), 3))
                    Dim ibymd As String = Trim(!it_ibymd & "")
                    Dim bscodeJinchal As String = !bscodejinchal & ""
                    Dim bscode_ As String = Strings.Left(bscodeJinchal, 9)?.Trim
                    Dim chartExists As Integer = !chartExists

                    row += 1
                    With sp
                        ' Rows are added in blocks of 100 as needed, and the GetLastNonEmptyRow
                        ' call after the loop trims the unused rows.
                        If row >= .RowCount Then
                            .RowCount += 100
                        End If
                        .Cells(row, .Columns("차트").Index).Value = chart
                        .Cells(row, .Columns("수진자").Index).Value = name
                        .Cells(row, .Columns("성/나이").Index).Value = $"{sex}/{ageI}"
                        .Cells(row, .Columns("입원일자").Index).Value = getDate(ibymd, Date.MinValue).ToString("yyyy-MM-dd")
                        .Cells(row, .Columns("병실").Index).Value = Bstrim(bscode_, 1)
                        ' Rows whose patient is already in the current log turn blue; Nothing
                        ' resets every other row to the default colour.
                        .Cells(row, 0, row, .ColumnCount - 1).ForeColor = If(chartExists = 1, Color.Blue, Nothing)
                    End With
                Loop
                With sp
                    .RowCount = .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data) + 1
                End With
            End If

            .Close()
            .Dispose()
        End With

    End Sub

    Private Sub sprIbList_CellClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprIbList.CellClick
        ' In the header, a left click sorts by that column and a right click opens a search on
        ' that column.
        If e.ColumnHeader Then
            If True = (e.Button = System.Windows.Forms.MouseButtons.Left) Then
                SpreadSort(sprIbList, e)
            ElseIf True = (e.Button = System.Windows.Forms.MouseButtons.Right) Then
                SprSearchShow(sprIbList, sprIbList.ActiveSheetIndex, e.Column, 0)
            End If
        End If
    End Sub

    Private Sub LoadPatientByRow(Optional row As Integer = -1)

        With sprIbList.Sheets(0)
            Dim chart As String
            Dim SumFlag As Double

            ' An empty list does nothing, and row -1 (the Enter-key path) means the active row is
            ' used.
            If .RowCount = 0 Then Exit Sub
            If row = -1 Then row = .ActiveRowIndex
            chart = CellX(sprIbList.Sheets(0), row, "차트").Value
            SumFlag = 0
            DataLoad_Patient(chart, SumFlag)
        End With

    End Sub


    Private Sub sprIbList_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprIbList.CellDoubleClick
        If e.ColumnHeader = False Then
            LoadPatientByRow(e.Row)
        End If

    End Sub
    Private Sub sprIbList_KeyDown(sender As Object, e As KeyEventArgs) Handles sprIbList.KeyDown
        If e.KeyData = Keys.Enter Then
            LoadPatientByRow()
        End If
    End Sub

    Private Sub ListLoad_odto()
        Dim ymd = dtiYmd.Value.ToString("yyyyMMdd")
        ' The text is fetched from OnDutyToRepository for the picker's date as yyyyMMdd.
        txtInsu.Text = OnDutyToRepository.GetInsuText(ymd)
    End Sub

    Private Sub odLabelColor()
        LabelColorSetting(odR.auto, lblYmd, lblInsu, lblTki, lblIngye)
    End Sub
    Private Sub odListLabelColor()
        LabelColorSetting(odR.odlR.Auto, lblChart, lblSex, lblAge, lblWeibgu, lblIbymd, lblBsCode, lblPymd, lblGubun, lblText)
    End Sub
    Private Sub LabelColorSetting(ByVal auto As Double, ParamArray labels() As DevComponents.DotNetBar.LabelX)
        ' A key above zero marks a saved record and shows green bold labels; zero or below shows
        ' navy regular ones. A new Font is built on each call.
        Dim Clr As Color = If(auto > 0, Color.Green, Color.Navy)
        Dim lblFont As Drawing.Font = If(auto > 0, New Drawing.Font("맑은 고딕", 9, FontStyle.Bold), New Drawing.Font("맑은 고딕", 9))
        For Each lbl In labels
            lbl.ForeColor = Clr
            lbl.Font = lblFont
            lbl.BackgroundStyle.BorderColor = Clr
        Next
    End Sub


    ''' <param name="id">null일 경우 userRecord.ID를 사용한다.</param>
    Private Sub ListLoad_od(id As String)
        Dim ymd = dtiYmd.Value.ToString("yyyyMMdd")

        ' True keeps the picked date and time while odR, the lists and the patient fields are
        ' cleared.
        init(True)

        ' When viewing another user's log, the save and both delete buttons are disabled, so only
        ' the user's own log can be changed from here.
        If id = Nothing Then id = mUsrR.ID
        btnSave.Enabled = (id = mUsrR.ID)
        btnDelete.Enabled = btnSave.Enabled
        btnPDelete.Enabled = btnSave.Enabled

        Dim qry = $"SELECT od_auto, od_id, od_name, od_time, od_eymd, od_etime, od_tki, od_ingye, od_etc1 FROM onduty
                WHERE od_id = '{id}'
                AND od_ymd = '{ymd}'
                AND od_dc = '0'"
        With MyReader(DbConnection, qry, WSREC.DBDir)
            If .HasRows Then
                ' Only the first matching row is read into odR.
                .Read()
                odR.auto = !od_auto
                odR.id = !od_id
                odR.name = !od_name
                odR.ymd = ymd
                odR.time = !od_time
                odR.eYmd = !od_eymd
                odR.eTime = !od_etime
                odR.tki = !od_tki
                odR.ingye = !od_ingye
                odR.Jinchal = !od_etc1

                ' Only the HH:mm part of the stored time is kept, joined to today's date, with
                ' Date.MinValue passed to getDate as the fallback.
                dtiTime.Value = $"{Date.Now:yyyy-MM-dd} {getDate(odR.time, Date.MinValue):HH:mm}"
                dtiEymd.Value = getDate(odR.eYmd, Date.MinValue)
                dtiEtime.Value = $"{Date.Now:yyyy-MM-dd} {getDate(odR.eTime, Date.MinValue):HH:mm}"
                txtTki.Text = odR.tki
                txtIngye.Text = odR.ingye
            End If
            .Close()
            .Dispose()
        End With

        ' ListLoad_odList gets the loaded key, or the value init left in odR when the day has no
        ' record.
        ListLoad_odList(odR.auto)
        odLabelColor()
    End Sub

    Private Sub ListLoad_odHis()
        ' History covers every user from 31 days before the picked date, with no upper bound,
        ' newest first.
        Dim from As String = dtiYmd.Value.AddDays(-31).ToString("yyyyMMdd")
        Dim qry As String

        With sprHis.Sheets(0)
            .RowCount = 0
        End With
        qry = $"SELECT od_auto, od_id, od_name, od_ymd, od_time, od_eymd, od_etime, od_tki, od_ingye, od_etc1 FROM onduty
                WHERE od_ymd >= '{from}'
                AND od_dc = '0'
                ORDER BY od_ymd DESC "
        With MyReader(DbConnection, qry, WSREC.DBDir)
            If .HasRows Then
                Dim sp = sprHis.Sheets(0)
                Dim r As Integer = -1
                Do Until .Read() = False
                    Dim oneRec As New clsOnDuty.odRecord
                    oneRec.auto = !od_auto
                    oneRec.id = !od_id
                    oneRec.name = !od_name
                    oneRec.ymd = !od_ymd
                    oneRec.time = !od_time
                    oneRec.eYmd = !od_eymd
                    oneRec.eTime = !od_etime
                    oneRec.tki = !od_tki
                    oneRec.ingye = !od_ingye
                    oneRec.Jinchal = !od_etc1

                    r += 1
                    If r >= sp.RowCount Then
                        sp.RowCount += 100
                    End If
                    Dim ymd As String = getDate(oneRec.ymd, Date.MinValue).ToString("yyyy-MM-dd")

                    ' The whole record is stored in the Tag of column 0 so a row can be turned
                    ' back into a record later.
                    sp.Cells(r, 0).Tag = oneRec
                    sp.Cells(r, sp.Columns("당직일자").Index).Value = ymd
                    sp.Cells(r, sp.Columns("의사명").Index).Value = oneRec.name
                    sp.Cells(r, sp.Columns("시작시간").Index).Value = getDate(oneRec.time, Date.MinValue).ToString("HH:mm")
                    ' When the end date differs from the start date, its day is added in
                    ' parentheses; for example, a shift ending at 08:00 on the 14th shows
                    ' "08:00(14일)".
                    sp.Cells(r, sp.Columns("종료시간").Index).Value = $"{getDate(oneRec.eTime, Date.MinValue):HH:mm}{If(oneRec.ymd <> oneRec.eYmd, $"{getDate(oneRec.eYmd, Date.MinValue):(dd일)}", "")}"
                    ' The current user's own entries are shown in green.
                    If oneRec.id = mUsrR.ID Then sp.Cells(r, 0, r, sp.ColumnCount - 1).ForeColor = Color.Green
                Loop
                sp.RowCount = sp.GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data) + 1
            End If
            .Close()
            .Dispose()
        End With
    End Sub
End Class
