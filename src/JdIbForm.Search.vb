' Fills two patient lists on the spread control sprList: the inpatient sheet "처방입원" and the
' outpatient sheet "처방외래". It also writes per-type counts into the tab captions. For each list, a
' query builder (BsListQuery or cbwereQuery) returns SQL, My_SELECT runs it, and each row becomes
' a record that is stored in a cell Tag and shown as cell values. An empty SQL string means there
' is nothing to query, and the callers then leave the sheet empty or set the counts to zero. The
' Enter key and the 타과선택 menu both reuse the double-click handler, and the mSearch overloads all
' funnel into the three-argument version.
Imports cspModCommon
Imports cspModCommon.clsSpread
Imports cspModComSpread
Imports MySql.Data.MySqlClient

Partial Public Class JdIbForm
    Inherits System.Windows.Forms.UserControl
    Implements IByEntrySettingsObserver
    Implements IPatientListView

    ''' <summary>
    ''' 환자 리스트를 표시한다.
    ''' </summary>
    ''' <param name="Ymd">날짜. 현재 AS-IS는 필요 없는 데 추후 과거 환자 점검할 때 필요할 수도 있음.</param>
    ''' <param name="tJinchal">Ib_Jinchal 전역변수</param>
    ''' <param name="Complate">퇴원환자 포함 여부</param>
    ''' <param name="EndYmd">퇴원날짜 없는 환자만</param>
    Private Sub cb_IbwonList(Ymd As String, tJinchal As String, Complate As Boolean, Optional EndYmd As Boolean = False, Optional tYuhyung As String = "")
        Dim mySql = ""

        ' P maps the date's doctors so DocName can turn each record's Jinchal code into a display
        ' name.
        Dim P = DoctorDicSetting(Ymd)

        With sprList.Sheets("처방입원")
            .RowCount = 0    '초기화 필수. RecalcRowCount로 처리할거면 없어도 되지만.
            ' An empty string comes back when there is nothing to list; the fill is then skipped
            ' and the sheet keeps the zero rows set above.
            mySql = BsListQuery("", Ymd, IIf(Complate = True, "", "^"), tJinchal, EndYmd, tYuhyung)

            If mySql <> "" Then

                Dim dt = My_SELECT(DbConnection, mySql, WSREC.DBDir)
                Dim jds = GetJdList_Ibwon(dt, Ymd, "LIST")

                If jds.Count <> 0 Then
                    ' Paired with ResumeLayout after the loop so the grid is not laid out again
                    ' for every cell written.
                    sprList.SuspendLayout()

                    ' Starts at -1 because it is incremented at the top of the loop, so the first
                    ' record lands in row 0.
                    Dim rowIndex As Integer = -1

                    For Each jd In jds
                        rowIndex += 1

                        ' Rows grow in blocks of 100 rather than per record: with 150 records
                        ' RowCount becomes 100 at index 0 and 200 at index 100, and the surplus is
                        ' trimmed after the loop.
                        If .RowCount <= rowIndex Then
                            .RowCount += 100
                        End If

                        ' The whole record rides on the row in the 차트번호 Tag, and its key string in
                        ' the 수진자명 Tag, so the row carries more than its displayed text.
                        .Cells(rowIndex, .Columns("차트번호").Index).Tag = jd
                        .Cells(rowIndex, .Columns("수진자명").Index).Tag = GetKeyString(jd)

                        .Cells(rowIndex, .Columns("병실").Index).Value = bsCodeSeek(jd.BsCode, False)
                        .Cells(rowIndex, .Columns("차트번호").Index).Value = jd.Chart
                        .Cells(rowIndex, .Columns("수진자명").Index).Value = jd.Suname
                        .Cells(rowIndex, .Columns("유형").Index).Value = CodeMyungSeek("유형", jd.Yuhyung, False, "", False)
                        .Cells(rowIndex, .Columns("성").Index).Value = jd.Sex
                        .Cells(rowIndex, .Columns("나이").Index).Value = GetAgeText2(jd)
                        ' 숫자나이 holds the age in days, a sortable number beside the text age, and
                        ' is kept hidden.
                        CellX(sprList.Sheets("처방입원"), rowIndex, "숫자나이").Value = AgeByDays(Ymd, jd.BirthDay)
                        sprList.Sheets("처방입원").Columns("숫자나이").Visible = False
                        .Cells(rowIndex, .Columns("진료실").Index).Value = DocName(P, jd.Jinchal)
                        ' Val then a digit mask reformats the stored birthday, so "yyyyMMdd" text
                        ' becomes "yyyy-MM-dd"; an empty birthday gives Val 0 and shows as
                        ' "0000-00-00".
                        .Cells(rowIndex, .Columns("생년월일").Index).Value = Format(Val(jd.BirthDay), "0000-00-00")

                        ' Known 공상 codes are shown by their DicGongsang name; unknown codes are
                        ' shown as the raw code.
                        If DicGongsang.Keys.Contains(jd.Gongsang) Then
                            .Cells(rowIndex, .Columns("공상").Index).Value = DicGongsang.Item(jd.Gongsang)
                        Else
                            .Cells(rowIndex, .Columns("공상").Index).Value = jd.Gongsang
                        End If
                        .Cells(rowIndex, .Columns("과세").Index).Value = jd.Kwase

                        DisplaySpecialInfoOnCell(sprList.Sheets("처방입원"), rowIndex, jd)

                        .Cells(rowIndex, .Columns("종별").Index).Value = ""

                        .Cells(rowIndex, .Columns("입원일자").Index).Value = DateDisplay(jd.Ibymd)
                        .Cells(rowIndex, .Columns("퇴원일자").Index).Value = DateDisplay(jd.Teymd)

                        ' The colour range uses fixed column indexes 1 to 7, not names, so
                        ' reordering columns changes which cells are tinted. itGubun "2" gets one
                        ' colour, and itGubun "1" with a discharge date gets another.
                        If jd.itGubun = "2" Then '퇴원 환자
                            .Cells(rowIndex, 1, rowIndex, 7).BackColor = Color.FromArgb(223, 202, 145)
                        ElseIf jd.itGubun = "1" And jd.Teymd <> "" Then
                            .Cells(rowIndex, 1, rowIndex, 7).BackColor = Color.FromArgb(223, 192, 254)
                        End If

                        ' Only the span from 차트번호 to 유형 is tinted. Jabo 1–3 share the stronger
                        ' colour, 4 gets the lighter one, and any other value leaves the row's
                        ' existing colour.
                        Select Case jd.Jabo
                            Case "1", "2", "3"   '자동차,운전중,가해(화이트)
                                .Cells(rowIndex, .Columns("차트번호").Index, rowIndex, .Columns("유형").Index).BackColor = Color.FromArgb(253, 129, 253)
                            Case "4"   '미기입
                                .Cells(rowIndex, .Columns("차트번호").Index, rowIndex, .Columns("유형").Index).BackColor = Color.FromArgb(252, 194, 252)
                        End Select
                    Next
                    ' Trims the unused block rows: GetLastNonEmptyRow gives the index of the last
                    ' row with data, so 150 records give index 149 and a count of 150.
                    .RowCount = .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data) + 1
                    sprList.ResumeLayout()

                    dt.Dispose()
                End If
            End If
        End With

    End Sub
    Public Sub cb_WereSum(Ymd As String, tJinchal As String)
        ' An empty date falls back to the schedule date in yyyyMMdd form, which cbwereQuery needs
        ' to pick the month table.
        If Ymd = "" Then Ymd = Format(Public_Main.Schedule, "yyyyMMdd")
        ' Fields "1" selects only jr_yuhyung, which is all the counting below reads.
        Dim mySql = cbwereQuery("1", Ymd, tJinchal, "", False, "")

        ' With no query, every caption including 선택환자 is reset to zero and cb_WereChartSum is not
        ' run.
        If mySql = "" Then
            Tab_Item0.Text = "보험(0)"
            Tab_Item1.Text = "의급(0)"
            Tab_Item2.Text = "일반(0)"
            Tab_Item3.Text = "자보(0)"
            Tab_Item4.Text = "산재(0)"
            Tab_Item5.Text = "100%(0)"
            Tab_Item6.Text = "선택환자(0)"
            Exit Sub
        End If

        Dim dt = My_SELECT(DbConnection, mySql, WSREC.DBDir)

        Dim row As System.Data.DataRow() = Nothing

        ' Each count is the number of grouped rows with that type code, so one chart seen under
        ' two departments counts twice. Rows with any other code are counted in no tab.
        row = dt.Select("jr_yuhyung = '04' ")
        Tab_Item0.Text = "보험(" & row.Length & ")"

        row = dt.Select("jr_yuhyung = '05' ")
        Tab_Item1.Text = "의급(" & row.Length & ")"

        row = dt.Select("jr_yuhyung = '06' ")
        Tab_Item2.Text = "일반(" & row.Length & ")"

        row = dt.Select("jr_yuhyung = '07' ")
        Tab_Item3.Text = "자보(" & row.Length & ")"

        row = dt.Select("jr_yuhyung = '08' ")
        Tab_Item4.Text = "산재(" & row.Length & ")"

        row = dt.Select("jr_yuhyung = '09' ")
        Tab_Item5.Text = "100%(" & row.Length & ")"

        ' The 선택환자 caption is only refreshed here, after the type counts, and only when the main
        ' query exists.
        Call cb_WereChartSum(Ymd, tJinchal)

        dt.Dispose()

    End Sub
    Private Sub cb_WereChartSum(Ymd As String, tJinchal As String)
        ' Counts the grouped rows for the current patient Public_Main.JR.Chart, because
        ' SelectChart is True and no type is given.
        Dim mySql = cbwereQuery("1", Ymd, tJinchal, "", True, Public_Main.JR.Chart)
        Dim dt As DataTable

        If mySql <> "" Then
            dt = My_SELECT(DbConnection, mySql, WSREC.DBDir)
            Tab_Item6.Text = "선택환자(" & dt.Rows.Count & ")"  '선택환자
            dt = Nothing
        End If
    End Sub

    ''' <summary>
    ''' 처방외래 that month Query
    ''' </summary>
    ''' <param name="Fields">전체 : 0, 건수만 : 1</param>
    ''' <param name="Ymd">날짜</param>
    ''' <param name="tJinchal">진료과</param>
    ''' <returns></returns>
    Private Function cbwereQuery(Fields As String, Ymd As String, tJinchal As String, tYuhyung As String, Optional SelectChart As Boolean = False, Optional tChart As String = "") As String
        ' The table is chosen per month: the first six characters of Ymd (yyyyMM) are appended to
        ' JRTABLE.
        Dim tJrTable = JRTABLE & Mid(Ymd, 1, 6)
        Dim mySql As String
        ' JinchalCheck's result starts with a flag character. "N" means failure, and the rest is a
        ' message shown to the user. Otherwise, characters 2–3 are the database suffix.
        Dim Res As String = JinchalCheck$(tJinchal, Ymd)

        If Mid(Res, 1, 1) = "N" Then   '해당월 해당과 테이블 없으면
            Msg(Mid(Res, 2), MessageBoxButtons.OK, 1, "")
            cbwereQuery = ""
            Exit Function
        End If
        ' DbDir serves twice: as the suffix of the database name and as the jr_saup filter value.
        Dim DbDir As String = Mid(Res, 2, 2)
        Dim tDbName As String = IIf(Public_Main.Hanbang, WSREC.MisDir, WSREC.JinryoDir) & DbDir

        ' A missing month table also yields "", but silently, unlike the "N" case above.
        If Not TableManagement.Instance.Exists(tDbName, tJrTable) Then
            cbwereQuery = ""
            Exit Function
        End If

        If Fields = "1" Then
            mySql = " SELECT jr_yuhyung "
        Else
            mySql = " SELECT jr_ymd, jr_chart, jr_yuhyung, jr_suname, jr_sex,  jr_jinchal, jr_gongsang, jr_etc6, jr_jy, jr_etc7, jr_yewe, jr_username, jr_saup, jr_birthday, jr_bohungubun "
        End If

        mySql = mySql & " FROM " & tDbName & "." & tJrTable
        mySql = mySql & " WHERE jr_weibgu = '2' "
        mySql = mySql & " AND jr_saup = '" & DbDir & "' "
        ' A type filter takes precedence: when tYuhyung is given, the chart filter is skipped even
        ' if SelectChart is True.
        If tYuhyung = "" Then
            If SelectChart = True Then
                ' Appending "" turns a Nothing chart into an empty string before escaping.
                mySql = mySql & " AND jr_chart = '" & MySqlHelper.EscapeString(tChart & "") & "' "
            End If
        Else
            mySql = mySql & " AND jr_yuhyung = '" & MySqlHelper.EscapeString(tYuhyung & "") & "' "
        End If

        ' Rows with jr_dc = '1' are cancelled patients and are excluded.
        mySql = mySql & " AND jr_dc <> '1' " '취소환자 제외

        ' Grouping collapses repeat rows to one per site, chart, type and department; the counts
        ' in cb_WereSum are counts of these groups.
        mySql = mySql & " GROUP BY jr_saup, jr_chart, jr_yuhyung, jr_jinchal "

        If Fields = "1" Then
            ' ORDER BY NULL lets MySQL skip sorting the count query, whose order nothing reads.
            mySql = mySql & " ORDER BY NULL "
        Else
            mySql = mySql & " ORDER BY jr_chart ASC "
        End If

        cbwereQuery = mySql
    End Function

    '외래예약관련---------
    Public Sub cb_WereList(Ymd As String, tJinchal As String, Optional tYuhyung As String = "", Optional SelectChart As Boolean = False, Optional tChart As String = "")
        Dim k As Integer
        Dim cjs As System.Data.DataRow
        Dim jdR As JdIbRecord

        With sprList.Sheets("처방외래")
            .RowCount = 0    '초기화 필수. RecalcRowCount로 처리할거면 없어도 되지만.
            Dim P = DoctorDicSetting(Ymd)
            Dim mySql = cbwereQuery("", Ymd, tJinchal, tYuhyung, SelectChart, tChart)

            If mySql <> "" Then

                Dim dt = My_SELECT(DbConnection, mySql, WSREC.DBDir)
                If dt.Rows.Count > 0 Then
                    sprList.SuspendLayout()
                    ' Unlike the inpatient list, rows are sized exactly to the result count, so no
                    ' trimming is needed afterwards.
                    .RowCount = dt.Rows.Count
                    k = 0
                    For Each cjs In dt.Rows
                        jdR = New JdIbRecord()
                        ' Fields the outpatient query does not return are given fixed defaults so
                        ' the record is fully populated.
                        jdR.Check = "0"
                        jdR.Saup = Trim(cjs("jr_saup") & "")
                        jdR.Boryu = "0"
                        jdR.Chart = Trim(cjs("jr_chart") & "")
                        jdR.Suname = Trim(cjs("jr_suname") & "")
                        jdR.Yuhyung = Trim(cjs("jr_yuhyung") & "")
                        jdR.Jinchal = Trim(cjs("jr_jinchal") & "")
                        jdR.Time = ""  '시간 jr_etc10 형식이 앞뒤가 다름
                        jdR.Sayu = "" '사유
                        jdR.Gongsang = Trim(cjs("jr_gongsang") & "")
                        jdR.Kwase = Trim(cjs("jr_etc6") & "")
                        jdR.Ymd = Trim(cjs("jr_ymd") & "")
                        jdR.Chojae = "" '초재진 
                        jdR.Yewe = Trim(cjs("jr_yewe") & "")
                        jdR.GumJin = ""
                        jdR.ER = ""    ' jr_etc7
                        jdR.Username = Trim(cjs("jr_username") & "")

                        jdR.Bohun = Trim(cjs("jr_bohungubun") & "")
                        jdR.BirthDay = Trim(cjs("jr_birthday") & "")
                        jdR.Sex = Trim(cjs("jr_sex") & "")
                        ' Age is computed as of Ymd, before GetAgeText2 reads the record for the
                        ' 나이 column.
                        AgeSeek(Ymd, jdR.BirthDay, jdR.Nai, jdR.Gaewol)
                        .Cells(k, .Columns("차트번호").Index).Tag = jdR
                        .Cells(k, .Columns("차트번호").Index).Value = jdR.Chart
                        .Cells(k, .Columns("수진자명").Index).Value = jdR.Suname
                        .Cells(k, .Columns("유형").Index).Value = CodeMyungSeek("유형", jdR.Yuhyung, False, "", False)
                        .Cells(k, .Columns("성").Index).Value = jdR.Sex
                        .Cells(k, .Columns("나이").Index).Value = GetAgeText2(jdR)
                        ' The 숫자나이 column is only hidden on this sheet; no value is written to it
                        ' here.
                        sprList.Sheets("처방외래").Columns("숫자나이").Visible = False
                        .Cells(k, .Columns("진료일").Index).Value = Format(Val(jdR.Ymd), "0000-00-00")
                        .Cells(k, .Columns("진료실").Index).Value = DocName(P, jdR.Jinchal)
                        .Cells(k, .Columns("생년월일").Index).Value = Format(Val(jdR.BirthDay), "0000-00-00")

                        If DicGongsang.Keys.Contains(jdR.Gongsang) Then
                            .Cells(k, .Columns("공상").Index).Value = DicGongsang.Item(jdR.Gongsang)
                        Else
                            .Cells(k, .Columns("공상").Index).Value = jdR.Gongsang
                        End If

                        .Cells(k, .Columns("과세").Index).Value = jdR.Kwase
                        .Cells(k, .Columns("보훈구분").Index).Value = jdR.Bohun
                        k = k + 1
                    Next
                    sprList.ResumeLayout()
                End If

                ' The table is disposed whether or not it had rows.
                dt.Dispose()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Joins the arguments with "/": ("a", "b") gives "a/b", and no arguments give "".
    ''' </summary>
    Private Function MakeString(ByVal ParamArray StrArr() As String) As String
        If StrArr Is Nothing OrElse StrArr.Length = 0 Then Return ""

        Return Join(StrArr, "/")
    End Function


    Private Sub 타과선택jinryoIb_Click(sender As System.Object, e As System.EventArgs) Handles 타과선택jinryoIb.Click

        ' Works on whichever sheet is active, so the same menu applies to the inpatient and
        ' outpatient lists.
        With sprList.ActiveSheet
            If .RowCount = 0 Then Exit Sub

            Dim jdR = GetJdR(.SheetName, .ActiveRowIndex)
            ' Looks up other departments on the schedule date, not the list date, in table jr plus
            ' yyyyMM within database DBNAME plus the row's site.
            Dim Ymd As String = Format(Public_Main.Schedule, "yyyyMMdd")
            Dim tSql As String = String.Format("SELECT jr_jinchal FROM jr{0}
                    WHERE jr_saup = '{1}'
                    AND jr_chart = '{2}'
                    AND jr_ymd = '{3}'
                    AND jr_jinchal <> '{4}'
                    AND jr_dc <> '1'                     
                    ORDER BY jr_jinchal ", Strings.Left(Ymd, 6), MySqlHelper.EscapeString(jdR.Saup & ""), MySqlHelper.EscapeString(jdR.Chart & ""), Ymd, Public_Main.PJINCHAL)
            Dim dt As DataTable = My_SELECT(DbConnection, tSql, DBNAME & jdR.Saup)
            Dim JinchList As New Dictionary(Of String, String)

            If dt.Rows.Count > 0 Then

                Dim J0 As String
                For Each J As DataRow In dt.Rows
                    J0 = Trim(J("jr_jinchal") & "")
                    ' Keys are department codes; the values shown in the picker are the code
                    ' followed by the department name.
                    JinchList.Add(J0, J0 & " " & jinchalMyungSeek(J0, Ymd, ""))
                Next
            End If
            dt.Dispose()
            ' A single department is taken without asking; zero or several go through the
            ' selection dialog.
            Dim XJinchal As String = If(JinchList.Count = 1, JinchList.Keys(0), myDialog.ShowList(JinchList, "진료실을 선택하세요."))

            ' An empty selection ends here, with a cancel message if there were choices or a "no
            ' other department orders" message otherwise.
            If XJinchal = "" Then
                If JinchList.Count > 0 Then
                    Msg("선택을 취소하였습니다.", MessageBoxButtons.OK, 1, "")
                Else
                    Msg("해당 환자는 타과오더가 없습니다.", MessageBoxButtons.OK, 1, "")
                End If
                Exit Sub
            End If

            ' Opens the row as if its active cell were left-double-clicked, passing the chosen
            ' department; the Enter key path passes "" instead.
            sprList_CellDoubleClick(Nothing, New FarPoint.Win.Spread.CellClickEventArgs(sprList.GetRootWorkbook(),
                                                                                           .ActiveRowIndex,
                                                                                           .ActiveColumnIndex,
                                                                                           0, 0, Windows.Forms.MouseButtons.Left,
                                                                                           False, False), XJinchal)

        End With
    End Sub

    Private Sub 열람요청_진료입원_Click(sender As System.Object, e As System.EventArgs) Handles 열람요청_진료입원.Click
        RequestReading()
    End Sub

    Private Sub sprList_KeyDown(sender As Object, e As KeyEventArgs) Handles sprList.KeyDown
        If e.KeyCode = Keys.Enter Then
            With sprList.ActiveSheet
                sprList_CellDoubleClick(Nothing, New FarPoint.Win.Spread.CellClickEventArgs(sprList.GetRootWorkbook(),
                                                                                               .ActiveRowIndex,
                                                                                               .ActiveColumnIndex,
                                                                                               0, 0, Windows.Forms.MouseButtons.Left,
                                                                                               False, False), "")
            End With
        End If
    End Sub

    ''' <summary>
    ''' Only acts on pages whose name ends in "진료실" and on records with jdEtc16 "1". It returns the
    ''' result of NonFTFJinryoView when a video visit is accepted, and True in every other case.
    ''' </summary>
    Private Function DdocdocNonFTF_Load(jdR As JdIbRecord)
        Dim ResponseMsg As String

        If Strings.Right(PgName, 3) = "진료실" AndAlso jdR.jdEtc16 = "1" Then
            Dim str As String = ""

            Select Case jdR.ddnonftf
                Case "2"
                    ' Both numbers stay Nothing when wj has no row; Nothing compares equal to ""
                    ' in Visual Basic, so the number lines below are then skipped.
                    Dim TelNumber(1) As String
                    Dim tmp As String = String.Format("
                    SELECT wj_tel, wj_hptel FROM wj WHERE wj_chart = '{0}'", MySqlHelper.EscapeString(jdR.Chart & ""))
                    Dim dt = My_SELECT(DbConnection, tmp, WSREC.DBDir)

                    If dt.Rows.Count > 0 Then
                        With dt.Rows(0)
                            TelNumber(0) = Trim(.Item("wj_tel") & "")
                            TelNumber(1) = Trim(.Item("wj_hptel") & "")
                        End With
                    End If
                    dt.Dispose()

                    str = "똑딱 비대면(전화)환자입니다."
                    ' The separator line is added only when at least one number will follow it.
                    If TelNumber(0) <> "" OrElse TelNumber(1) <> "" Then
                        str &= vbCrLf & "-----------------------------"
                    End If
                    If TelNumber(0) <> "" Then
                        str &= vbCrLf & "전화번호: " & TelNumber(0)
                    End If
                    If TelNumber(1) <> "" Then
                        str &= vbCrLf & "휴대전화: " & TelNumber(1)
                    End If

                    Msg(str, MessageBoxButtons.OK, 1, "")
                Case "3"
                    ResponseMsg = "똑딱 비대면(화상)환자입니다."
                    If Msg($"{ResponseMsg}{vbCrLf}{vbCrLf}화상진료를 하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.Yes Then
                        Return Public_Main.clsDdocdoc.NonFTFJinryoView(jdR.jdEtc15)
                    Else

                        ' After a declined video visit, the notice is shown again only when
                        ' UseVideoComputer is False.
                        If WSREC.UseVideoComputer = False Then
                            Msg(ResponseMsg, MessageBoxButtons.OK, 1, "")
                        End If

                    End If
            End Select
        End If

        Return True
    End Function

    ''' <summary>
    ''' 입원시작
    ''' </summary>
    Public Sub mSearch()
        ' The 병동기록지 page takes chart and station from Gan; every other page takes the chart from
        ' JR and no station.
        Dim Chart = ""
        Dim Station As String = ""

        '초음파관리에서 Gan.record 사용관계로 예외처리
        If PgName = "병동기록지" Then
            Chart = Public_Main.Gan.Chart
            Station = Public_Main.Gan.Station

            ' Station "00" is treated as no station filter.
            If Station = "00" Then Station = ""
        Else
            Dim Jr As cspCalculateStructure.clsCalculateStructure.jrRecord = Public_Main.JR
            Chart = Jr.Chart
        End If

        mSearch(Chart, Station)
    End Sub


    ''' <summary>
    ''' <para>외부에서 해당 차트로의 입원과 환자리스트로의 이동을 호출하기 위하여 뼈대를 제공한다.</para>
    ''' </summary>
    ''' <param name="Chart">차트번호</param>
    Public Sub mSearch(Chart As String)
        mSearch(Chart, "")
    End Sub

    Public Sub mSearch(chart As String, station As String)
        mSearch(chart, station, Nothing)
    End Sub

    Public Sub mSearch(chart As String, station As String, ward As String)
        ' The searched flag is cleared first, even when the call returns early because Public_Main
        ' is Nothing.
        _isSearched = False

        If Public_Main Is Nothing Then Return

        SettingLoad_SpreadColumnSetting(False)

        ' Stop before Start restarts the timer's interval from zero rather than leaving a running
        ' countdown.
        Timer1.Stop()
        Timer1.Start()

        ' Tabs are drawn before patients are placed into the sheets.
        Tab_Display()
        DisplayPatientsInSheets(chart, station, ward)
    End Sub

    Private Function GetSheetRowsRemember() As Remember
        ' A Remember of the active sheet, keyed on the 수진자명 column, is returned only when the tab
        ' has not changed and the fixed-sort setting is on; otherwise Nothing.
        If _isTabChanged = False AndAlso SettingsBool.전체진료실_입원정렬위치고정 Then
            With sprList.ActiveSheet
                Return New Remember(sprList.ActiveSheet, .Columns("수진자명").Index, True)
            End With
        End If

        Return Nothing
    End Function
End Class
