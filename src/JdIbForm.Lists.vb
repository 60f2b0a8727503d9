Imports cspModCommon
Imports cspModCommon.modCommon
Imports cspModComSpread.modComSpread
Imports FarPoint.Win.Spread
Imports MySql.Data.MySqlClient

' The outpatient waiting, payment and done lists, the inpatient type counts of the prescription page, opening
' a row's patient in the host, and the row menus' discharge, period, restraint, name band and message steps.
Partial Public Class JdIbForm

#Region "외래 대기/완료 리스트"
    ''' <summary>진료외래: the registrations waiting for the doctor room (or, on payment pages, for payment); ALL shows every room.</summary>
    Private Sub Jinryo_WereList(Ymd As String, tJinchal As String, ALL As Boolean, chart As String)
        Dim SQL As String = If(IsSunap, sdQuery("", Ymd, tJinchal, ALL), jdQuery("", Ymd, tJinchal, ALL))
        With sprList.Sheets("진료외래")
            .RowCount = 0
            .ColumnHeader.Cells(0, .Columns("보").Index).Value = "보"
            If SQL = "" Then Return
            Dim dt = My_SELECT(DbConnection, SQL, WSREC.DBDir)
            Dim P = DoctorDicSetting(Ymd)
            sprList.SuspendLayout()
            .RowCount = dt.Rows.Count
            For i = 0 To dt.Rows.Count - 1
                Dim r = dt.Rows(i)
                Dim jdR As New JdIbRecord With {
                    .Saup = Trim(r("jd_saup") & ""), .Ymd = Trim(r("jd_ymd") & ""), .Time = Trim(r("jd_time") & ""),
                    .Chart = Trim(r("jd_chart") & ""), .Suname = Trim(r("jd_suname") & ""), .Yuhyung = Trim(r("jd_yuhyung") & ""),
                    .Jinchal = Trim(r("jd_jinchal") & ""), .Sex = Trim(r("jd_sex") & ""), .BirthDay = Trim(r("jd_birthday") & ""),
                    .Boryu = Trim(r("jd_boryu") & ""), .Weibgu = "2"}
                jdR.Nai = CStr(AgeByDays(Ymd, jdR.BirthDay) \ 365)
                WereRowDisplay(sprList.Sheets("진료외래"), i, jdR, P)
                .Cells(i, .Columns("보").Index).Value = jdR.Boryu = "1"
                .Cells(i, .Columns("시간").Index).Value = sFormat(Strings.Left(jdR.Time, 4), "00:00")
                .Cells(i, .Columns("내원사유").Index).Value = Trim(r("jd_sayu") & "")
                .Cells(i, .Columns("내원사유").Index).Tag = Trim(r("jd_sayu") & "")
                If jdR.Boryu = "1" Then .Rows(i).ForeColor = Color.Gray
            Next
            sprList.ResumeLayout()
            Dim tabText = If(IsSunap, "수납", If(ALL, "전체", "진료"))
            Dim boryu = dt.Select("jd_boryu = '1'").Length
            If Not IsSunap AndAlso Not BaseListR.진료실.환자수표시안함 Then
                Dim tab = If(ALL, Tab_Item1, Tab_Item0)
                tab.Text = $"{tabText}(대기-{dt.Rows.Count - boryu},보류-{boryu})"
            End If
            dt.Dispose()
        End With
    End Sub

    ''' <summary>진료외래 on the done tab: the outpatient visits of the day recorded for the room (month visit table).</summary>
    Private Sub Jinryo_WereCompleteList(Ymd As String, tJinchal As String)
        Dim SQL As String = wereCompleteQuery("", Ymd, tJinchal, Nothing)
        With sprList.Sheets("진료외래")
            .RowCount = 0
            .ColumnHeader.Cells(0, .Columns("보").Index).Value = "완"
            If SQL = "" Then Return
            Dim dt = My_SELECT(DbConnection, SQL, WSREC.DBDir)
            Dim P = DoctorDicSetting(Ymd)
            sprList.SuspendLayout()
            .RowCount = dt.Rows.Count
            For i = 0 To dt.Rows.Count - 1
                Dim r = dt.Rows(i)
                Dim jdR As New JdIbRecord With {
                    .Saup = Trim(r("jr_saup") & ""), .Ymd = Trim(r("jr_ymd") & ""), .Chart = Trim(r("jr_chart") & ""),
                    .Suname = Trim(r("jr_suname") & ""), .Yuhyung = Trim(r("jr_yuhyung") & ""), .Jinchal = Trim(r("jr_jinchal") & ""),
                    .Sex = Trim(r("jr_sex") & ""), .BirthDay = Trim(r("jr_birthday") & ""), .Weibgu = "2"}
                jdR.Nai = CStr(AgeByDays(Ymd, jdR.BirthDay) \ 365)
                WereRowDisplay(sprList.Sheets("진료외래"), i, jdR, P)
                .Cells(i, .Columns("보").Index).Value = True
            Next
            sprList.ResumeLayout()
            If Not BaseListR.진료실.환자수표시안함 Then Tab_Item2.Text = $"완료({dt.Rows.Count})"
            dt.Dispose()
        End With
    End Sub

    Private Sub WereRowDisplay(sv As SheetView, i As Integer, jdR As JdIbRecord, doctors As Dictionary(Of String, String))
        With sv
            .Cells(i, .Columns("차트번호").Index).Tag = jdR
            .Cells(i, .Columns("수진자명").Index).Tag = GetKeyString(jdR)
            .Cells(i, .Columns("차트번호").Index).Value = jdR.Chart
            .Cells(i, .Columns("수진자명").Index).Value = jdR.Suname
            .Cells(i, .Columns("유형").Index).Value = CodeMyungSeek("유형", jdR.Yuhyung, False, "", False)
            .Cells(i, .Columns("성별").Index).Value = jdR.Sex
            .Cells(i, .Columns("나이").Index).Value = GetAgeText2(jdR)
            CellX(sv, i, "숫자나이").Value = AgeByDays(jdR.Ymd, jdR.BirthDay)
            .Columns("숫자나이").Visible = False
            .Cells(i, .Columns("진료실").Index).Value = DocName(doctors, jdR.Jinchal)
            .Cells(i, .Columns("접수일자").Index).Value = DateDisplay(jdR.Ymd)
        End With
    End Sub

    ''' <summary>The payment list: registrations the doctor room has finished (jd_check '2'), as jdQuery narrows them.</summary>
    Private Function sdQuery(Fields As String, Ymd As String, tJinchal As String, ALL As Boolean) As String
        Dim SQL As String = If(Fields = "1", " SELECT jd_boryu FROM jd ", " SELECT * FROM jd ")
        SQL &= $" WHERE jd_ymd = '{MySqlHelper.EscapeString(Ymd)}' AND jd_check = '2' AND jd_er <> 'Y' "
        If Not ALL AndAlso Trim(tJinchal) <> "" Then SQL &= $" AND jd_jinchal = '{MySqlHelper.EscapeString(tJinchal)}' "
        SQL &= If(Public_Main.Hanbang, " AND jd_etc1 >= '80' ", " AND jd_etc1 < '80' ")
        SQL &= If(Fields = "1", " ORDER BY NULL ", " ORDER BY jd_ymd ASC, jd_time ASC ")
        Return SQL
    End Function

    ''' <summary>The done list: the day's outpatient visits of the room in the month visit table, one row a chart and type.</summary>
    Private Function wereCompleteQuery(Fields As String, Ymd As String, tJinchal As String, tChart As String) As String
        Dim Res As String = JinchalCheck(tJinchal, Ymd)
        If Mid(Res, 1, 1) = "N" Then
            Msg(Mid(Res, 2), MessageBoxButtons.OK, 1, "")
            Return ""
        End If
        Dim DbDir As String = Mid(Res, 2, 2)
        Dim tDbName As String = IIf(Public_Main.Hanbang, WSREC.MisDir, WSREC.JinryoDir) & DbDir
        Dim tJrTable = JRTABLE & Mid(Ymd, 1, 6)
        ' The month's visit table is made from its template when missing (no visit yet), so the counts after it still run.
        If Not TableManagement.Instance.Exists(tDbName, tJrTable) Then TableCreate(DbConnection, JRTABLE, tDbName, tJrTable)

        Dim SQL As String = If(Fields = "1", " SELECT jr_chart ", " SELECT jr_saup, jr_ymd, jr_chart, jr_yuhyung, jr_suname, jr_sex, jr_jinchal, jr_birthday ")
        SQL &= $" FROM {tDbName}.{tJrTable} WHERE jr_weibgu = '2' AND jr_ymd = '{MySqlHelper.EscapeString(Ymd)}' AND jr_dc <> '1' "
        SQL &= $" AND jr_jinchal = '{MySqlHelper.EscapeString(tJinchal)}' "
        If Not String.IsNullOrEmpty(tChart) Then SQL &= $" AND jr_chart = '{MySqlHelper.EscapeString(tChart)}' "
        SQL &= " GROUP BY jr_chart, jr_yuhyung "
        SQL &= If(Fields = "1", " ORDER BY NULL ", " ORDER BY jr_chart ")
        Return SQL
    End Function
#End Region

    ''' <summary>처방등록 inpatient tabs: the admitted patients of the room counted by insurance type.</summary>
    Private Sub Cb_IbwonSum(Ymd As String, tJinchal As String)
        If Ymd = "" Then Ymd = Format(Public_Main.Schedule, "yyyyMMdd")
        Dim labels = {"보험", "의급", "일반", "자보", "산재", "100%"}
        Dim tabs = {Tab_Item0, Tab_Item1, Tab_Item2, Tab_Item3, Tab_Item4, Tab_Item5}
        Dim jds As New List(Of JdIbRecord)
        Dim mySql = BsListQuery("", Ymd, "^", tJinchal, True, "")
        If mySql <> "" Then jds = GetJdList_Ibwon(My_SELECT(DbConnection, mySql, WSREC.DBDir), Ymd, "LIST")
        For i = 0 To 5
            Dim code = Format(i + 4, "00")
            tabs(i).Text = $"{labels(i)}({jds.Where(Function(x) x.Yuhyung = code).Select(Function(x) x.Chart).Distinct().Count()})"
        Next
    End Sub

    ''' <summary>A yyyyMMdd date as yyyy-MM-dd ("" when empty).</summary>
    Private Function DateDisplay(ymd As String) As String
        If Trim(ymd) = "" Then Return ""
        Return Format(Val(ymd), "0000-00-00")
    End Function

    ''' <summary>Opens the row's patient in the host's main window (with the doctor room xJinchal when one is chosen).</summary>
    Private Sub sprList_CellDoubleClick(sender As Object, e As CellClickEventArgs, Optional xJinchal As String = "")
        If e.ColumnHeader OrElse e.Row < 0 Then Return
        Dim jdR = GetJdR(sprList.ActiveSheet.SheetName, e.Row)
        If jdR.Chart = "" Then Return
        Dim ymd = If(jdR.Ymd <> "", jdR.Ymd, ChartDate)
        Public_Main.JrSet(jdR.Chart, jdR.Yuhyung, If(xJinchal <> "", xJinchal, jdR.Jinchal), ymd)
    End Sub

    Private Sub sprList_CellDoubleClickHandler(sender As Object, e As CellClickEventArgs) Handles sprList.CellDoubleClick
        sprList_CellDoubleClick(sender, e, "")
    End Sub

    ''' <summary>Registers (or with cancel, takes back) the discharge of the row's admission on the list date.</summary>
    Private Sub DischargePatient(cancel As Boolean)
        Dim jdR = GetJdR(sprList.ActiveSheet.SheetName, -1)
        If jdR.Chart = "" OrElse jdR.Ibymd = "" Then Exit Sub
        Dim ymd = ChartDate
        If Msg($"{jdR.Suname} 님의 퇴원{If(cancel, "을 취소", "을 등록")}하시겠습니까?", MessageBoxButtons.YesNo, 2, "") <> DialogResult.Yes Then Exit Sub
        DpExecute(DbConnection, "UPDATE it SET it_gubun = @g, it_teymd = @t WHERE it_chart = @c AND it_ibymd = @i",
                  New With {.g = If(cancel, "1", "2"), .t = If(cancel, "", ymd), .c = jdR.Chart, .i = jdR.Ibymd}, WSREC.DBDir)
        mSearch()
    End Sub

    ''' <summary>Sets the specific period of the row's admission (ich ch_etc4 "3", ch_etc9 "start~end").</summary>
    Private Sub specifyPeriod()
        Dim jdR = GetJdR(sprList.ActiveSheet.SheetName, -1)
        If jdR.Chart = "" OrElse jdR.Ibymd = "" Then Exit Sub
        Dim p = IchModel.GetSpecificDatePeriod(jdR.Chart, jdR.Ibymd, jdR.chEtc9)
        Dim v = InputBox("특정기간 (yyyyMMdd~yyyyMMdd, 종료일은 비워둘 수 있습니다)", "특정기간등록", $"{p.Item1:yyyyMMdd}~{If(p.Item2 = Nothing, "", p.Item2.ToString("yyyyMMdd"))}")
        If v = "" Then Exit Sub
        Dim parts = Split(v & "~", "~")
        If Not IsDate(Format(Val(parts(0)), "0000-00-00")) OrElse (Trim(parts(1)) <> "" AndAlso Not IsDate(Format(Val(parts(1)), "0000-00-00"))) Then
            Msg("기간 입력이 잘 못되었습니다.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If
        DpExecute(DbConnection, "UPDATE ich SET ch_etc4 = '3', ch_etc9 = @p WHERE ch_chart = @c AND ch_ibymd = @i",
                  New With {.p = $"{Trim(parts(0))}~{Trim(parts(1))}", .c = jdR.Chart, .i = jdR.Ibymd}, WSREC.DBDir)
        mSearch()
    End Sub

    ''' <summary>Opens the isolation/restraint registration of the row's patient from symd (nursing plug-in).</summary>
    Private Sub RestraintLoad(symd As String)
        Dim jdR = GetJdR(sprList.ActiveSheet.SheetName, -1)
        If jdR.Chart = "" Then Exit Sub
        Try
            DllReflection("cspRestraint.dll", "frmRestraint", CurrentUser, jdR.Chart, jdR.Ibymd, symd).ShowDialog()
        Catch ex As Exception
            Msg(ex.Message, MessageBoxButtons.OK, 1, "")
        End Try
    End Sub

    ''' <summary>Prints the patient's name band (wristband label) on the label printer.</summary>
    Private Sub NameBandPrint(jdR As JdIbRecord)
        Dim bar As Object = DllReflection("cspChPrint.dll", "clsBarcode")
        bar.PatientSafeBarCodePrint("1", bsCodeSeek(jdR.BsCode, False), "1" & jdR.Chart,
                                    $"{jdR.Suname} ({jdR.Sex}/{jdR.Nai})", $"{jdR.Chart} {DateDisplay(jdR.Ibymd)}")
    End Sub

    ''' <summary>Opens the message (SMS) sending of the selected rows' patients (message plug-in).</summary>
    Private Sub SendSms()
        Dim charts = GetRows().Where(Function(x) sprList.ActiveSheet.IsSelected(x.Item1, sprList.ActiveSheet.ActiveColumnIndex)).Select(Function(x) x.Item2.Chart).ToList()
        If charts.Count = 0 Then
            Dim jdR = GetJdR("", -1)
            If jdR.Chart = "" Then Exit Sub
            charts.Add(jdR.Chart)
        End If
        Try
            DllReflection("cspSms.dll", "frmSms", CurrentUser, charts.ToArray()).ShowDialog()
        Catch ex As Exception
            Msg(ex.Message, MessageBoxButtons.OK, 1, "")
        End Try
    End Sub

    ''' <summary>Opens the COVID-19 national support registration of the row's patient (plug-in).</summary>
    Private Sub covidNatlSupport()
        Dim jdR = GetJdR("", -1)
        If jdR.Chart = "" Then Exit Sub
        Try
            DllReflection("cspCovid.dll", "frmCovidNatlSupport", CurrentUser, jdR.Chart, jdR.Ymd).ShowDialog()
        Catch ex As Exception
            Msg(ex.Message, MessageBoxButtons.OK, 1, "")
        End Try
    End Sub

    ''' <summary>The P and A marks of a ward-list row (see PickupActingRowWriter).</summary>
    Private Sub UpdatePickupActingFlags(sheet As SheetView, jdib As JdIbModel, row As Integer, colDict As Dictionary(Of String, Integer))
        If Not colDict.ContainsKey("P") OrElse Not colDict.ContainsKey("A") Then Return
        PickupActingRowWriter.Write(sheet, row, jdib.Pickup, jdib.Acting, colDict("P"), colDict("A"))
    End Sub
End Class
