' Fills the tab captions of the outpatient and inpatient list with patient counts and draws the
' inpatient rows into the list sheet. Jinryo_IbwonSum builds a JdIbRepository for the date and
' clinic room and labels each tab, using the row counts of the SQL that gdQuery, ykQuery and
' jsdQuery build. Jinryo_IbwonList draws the selected tab's rows and sets that tab's count itself,
' which is why Jinryo_IbwonSum skips the active tab. Both JdRListGroup overloads merge rows of the
' same chart, admission date and type when the whole-admission tab is set to list every patient.
' SetInOrderDayColor keeps a per-date cache in fields that persists between rows and calls.
Option Explicit On

Imports cspModCommon
Imports cspModCommon.modCommon
Imports cspModComSpread
Imports cspModComSpread.modComSpread
Imports FarPoint.Win.Spread

Partial Public Class JdIbForm
    Inherits System.Windows.Forms.UserControl

#Region "외래 입원 리스트"

    ''' <summary>
    ''' Labels every tab with its count for the given date and room; an empty Ymd falls back to the
    ''' main schedule date.
    ''' </summary>
    Public Sub Jinryo_IbwonSum(ByVal Ymd As String, ByVal tJinchal As String)
        Dim Rs As DataTable
        Dim tQuery As String

        ' When counts are switched off the tabs get bare captions and nothing is queried.
        If BaseListR.진료실.환자수표시안함 Then
            Tab_Item0.Text = "진료"
            Tab_Item1.Text = "전체"
            Tab_Item2.Text = "완료"
            Tab_Item3.Text = "Consult"
            Tab_Item4.Text = If(UseOptometry, "검안실", "")
            Tab_Item5.Text = "검사실"
            Tab_Item6.Text = "방사선실"
            Tab_Item7.Text = "물리치료실"
            Tab_Item8.Text = "수술예약"
            If Strings.Right(PgName, 3) = "진료실" AndAlso WeibguCode = "1" Then
                tab_item9.Text = "입원대기"
            End If
            Exit Sub
        ElseIf Ymd = "" Then
            Ymd = Format(Public_Main.Schedule, "yyyyMMdd")
        End If

        Dim repo As New JdIbRepository(CurrentUser, Ymd, tJinchal, Public_Main.Hanbang, PgName)

        ' The active tab is skipped here because Jinryo_IbwonList sets its count while drawing the
        ' rows.
        If JinState <> JinryoState.진료 Then
            Dim jinCounts = repo.GetCountOf진료입원리스트(JinryoState.진료)
            SetPatientCountToTab(JinryoState.진료, jinCounts.Item1, 0)
        End If

        If JinState <> JinryoState.전체 Then
            ' With this setting the count is taken after grouping, so it matches the merged rows
            ' Jinryo_IbwonList shows on that tab.
            If BaseListR.진료실.입원전체탭전체환자조회 Then
                Dim k As List(Of JdIbModel)
                k = repo.GetModelsOf진료입원리스트(JinryoState.전체, _saupRecords)
                k = JdRListGroup(k)
                SetPatientCountToTab(JinryoState.전체, k.Count, 0)
            Else
                Dim allCounts = repo.GetCountOf진료입원리스트(JinryoState.전체)
                SetPatientCountToTab(JinryoState.전체, allCounts.Item1, 0)
            End If
        End If

        'DB IO 줄이기
        If JinState <> JinryoState.완료 Then
            ' The completed tab shows two numbers, Item2 and Item3 of the repository result,
            ' unlike the other tabs, which use Item1.
            Dim doneCounts = repo.GetCountOf진료입원리스트(JinryoState.완료)
            SetPatientCountToTab(JinryoState.완료, doneCounts.Item2, doneCounts.Item3)
        End If

        Dim m0 As Integer
        m0 = repo.GetCountOfConsult(tJinchal)
        Tab_Item3.Text = $"Consult({m0})"

        ' The room tabs (optometry, exam, radiology, physical therapy, surgery booking) are only
        ' counted when Public_Main.Hanbang is off.
        If Public_Main.Hanbang = False Then
            If UseOptometry Then
                Dim lstOptometry As List(Of cspModCommon.OptometryModel) = OptometryData.GetList(Nothing, Nothing, Ymd, "1", Nothing, "0", Nothing, "1")
                With Tab_Item4
                    .Text = $"검안실({lstOptometry.Count})"
                End With
            Else
                Tab_Item4.Text = ""
            End If

            Dim Heojam As Integer, xray As Integer, Sana As Integer

            ' An empty query means the gd table is missing, and the sub ends here, so every later
            ' tab keeps its previous caption.
            tQuery = gdQuery("1", "03", Public_Main.Weibgu, Ymd, tJinchal)
            If tQuery = "" Then Exit Sub
            Rs = My_SELECT(DbConnection, tQuery, WSREC.DBDir)
            With Tab_Item5
                Heojam = Rs.Rows.Count
                .Text = "검사실(" & Heojam & ")"
            End With
            Rs.Dispose()

            tQuery = gdQuery("1", "05", Public_Main.Weibgu, Ymd, tJinchal)
            If tQuery = "" Then Exit Sub
            Rs = My_SELECT(DbConnection, tQuery, WSREC.DBDir)
            With Tab_Item6
                xray = Rs.Rows.Count
                .Text = "방사선실(" & xray & ")"
            End With
            Rs.Dispose()

            tQuery = gdQuery("1", "04", Public_Main.Weibgu, Ymd, tJinchal)
            If tQuery = "" Then Exit Sub
            Rs = My_SELECT(DbConnection, tQuery, WSREC.DBDir)
            With Tab_Item7
                Sana = Rs.Rows.Count
                .Text = "물리치료실(" & Sana & ")"
            End With
            Rs.Dispose()

            tQuery = ykQuery("1", Ymd, tJinchal)
            If tQuery = "" Then Exit Sub
            Rs = My_SELECT(DbConnection, tQuery, WSREC.DBDir)
            With Tab_Item8
                Dim Yuk As Integer
                Yuk = Rs.Rows.Count
                .Text = "수술예약(" & Yuk & ")"
            End With

            Rs.Dispose()

        End If

        ' Admission-waiting counts apply only on a page whose name ends in 진료실 and when WeibguCode
        ' is "1".
        If Strings.Right(PgName, 3) = "진료실" AndAlso WeibguCode = "1" Then
            tQuery = jsdQuery("1", Ymd, tJinchal)
            If tQuery = "" Then Exit Sub
            Rs = My_SELECT(DbConnection, tQuery, WSREC.DBDir)
            With tab_item9
                Dim Yuk As Integer
                Yuk = Rs.Rows.Count
                .Text = "입원대기(" & Yuk & ")"
            End With
            Rs.Dispose()
        End If

        ' On the 수납등록 page tab_item9 shows the discharge count instead.
        If PgName = "수납등록" AndAlso WeibguCode = "1" Then
            Dim dischargeCount = repo.GetCountOf퇴원리스트()
            tab_item9.Text = $"퇴원예정환자 ({dischargeCount})"
        End If


    End Sub

    ''' <summary>
    ''' Builds the admission-waiting SQL; Fields "1" selects only a constant for counting, any other
    ''' value selects the display columns.
    ''' </summary>
    Private Function jsdQuery(ByVal Fields As String, ByVal Ymd As String, tJinchal As String) As String
        Dim SQL As String

        Dim Jinchal As String

        ' JinchalCheck returns a flag character followed by text; "N" means failure and the rest
        ' is shown as a message, otherwise characters 2 and 3 are kept, e.g. "X01…" yields "01".
        Jinchal = JinchalCheck(tJinchal, Ymd)
        If Mid(Jinchal, 1, 1) = "N" Then
            Msg(Mid(Jinchal, 2), MessageBoxButtons.OK, 1, "")
            jsdQuery = ""
            Exit Function
        Else
            Jinchal = Mid(Jinchal, 2, 2)
        End If

        If Fields = "1" Then
            SQL = vbCrLf & Space(12) & "SELECT 1 FROM jsd "
        Else
            SQL = vbCrLf & Space(12) & "SELECT jsd_saup, jsd_ymd, jsd_time, jsd_chart, jsd_yuhyung, jsd_jinchal, jsd_suname, jsd_sex, jsd_nai FROM jsd "
        End If
        ' The two kept characters filter jsd_saup while the raw room code filters jsd_jinchal;
        ' rows whose chart already has an it row with the same admission date are excluded.
        SQL = SQL & vbCrLf & String.Format(Space(12) & "WHERE jsd_saup = '{0}' 
            AND jsd_ymd = '{1}'
            AND jsd_jinchal = '{2}'
            AND jsd_gubun = '1'
            AND jsd_chk = '0' 
            AND NOT EXISTS(
                SELECT 1 FROM it
                WHERE it_chart = jsd_chart
                AND it_ibymd = jsd_ymd                
            )", Jinchal, Ymd, tJinchal)
        ' A count does not need ordering, so ORDER BY NULL is used; the display form sorts by date
        ' and time.
        If (Fields = "1") Then SQL = SQL & vbCrLf & Space(12) & "ORDER BY NULL " Else SQL = SQL & vbCrLf & Space(12) & "ORDER BY jsd_ymd, jsd_time "

        Return SQL

    End Function


    ''' <summary>
    ''' Converts each row of dT into a JdIbRecord using the note, consult and doctor lookups for the
    ''' date, then fills Bohun for the whole list. dT is disposed here, so callers must not use it
    ''' afterwards.
    ''' </summary>
    Private Function GetJdList_Ibwon(ByVal dT As DataTable, ByVal ymd As String, ByVal gubun As String) As List(Of JdIbRecord)
        Dim jrDt As DataTable = JrDataTableSet(ymd)
        Dim conDt As DataTable = ConsultDataTableSet(ymd, "1")
        Dim dic As Dictionary(Of String, String) = DoctorDicSetting(ymd)

        Dim lst As New List(Of JdIbRecord)
        If (dT.Rows.Count > 0) Then
            For Each rt As DataRow In dT.Rows
                Dim rec As New JdIbRecord
                Bs_JdR_Set(gubun, ymd, rt, jrDt, conDt, dic, rec)
                lst.Add(rec)
            Next
        End If
        dT.Dispose()
        If (lst.Count > 0) Then SetBohunInJdibList(lst)
        Return lst
    End Function
    ''' <summary>
    ''' Merges models sharing the key Chart + AdmissionDate + Yuhyung into one entry. A later row
    ''' replaces the kept one only when its Jabo is "4" and its Kwamok fits the mode: below "80"
    ''' when not Hanbang, "80" or above when Hanbang. The comparison is by string, so "100" counts
    ''' as below "80".
    ''' </summary>
    Private Function JdRListGroup(ByVal jdRList As IEnumerable(Of JdIbModel)) As List(Of JdIbModel)
        Dim grouped As New List(Of JdIbModel)
        Dim dic As New Dictionary(Of String, JdIbModel)
        For Each rec In jdRList
            Dim key As String = $"{rec.Chart}{rec.AdmissionDate}{rec.Yuhyung}"
            Dim findrec As JdIbModel = Nothing
            If (dic.TryGetValue(key, findrec)) Then
                ' Remove then Add moves the merged entry to the end, so output order follows each
                ' key's last occurrence.
                grouped.Remove(findrec)
                ' The clone keeps the previous entry's flags, so a "1" in ChEtc4 or ChEtc9
                ' survives when the entry is replaced, and LdrgIndex is rebuilt from those
                ' previous values.
                Dim c = findrec.Clone
                If (rec.Jabo = "4" AndAlso
                     ((Not Public_Main.Hanbang AndAlso rec.Kwamok < "80") OrElse
                      (Public_Main.Hanbang AndAlso rec.Kwamok >= "80"))) Then
                    findrec = rec.Clone
                End If
                If (c.ChEtc4 = "1") Then findrec.ChEtc4 = "1"
                If (c.ChEtc9 = "1") Then findrec.ChEtc9 = "1"
                If (Val(c.ChEtc4) <> 0) Then findrec.LdrgIndex = IchEtc4ToArray(c.ChEtc4, c.ChEtc9)
                grouped.Add(findrec)
                dic(key) = findrec
            Else
                dic.Add(key, rec)
                grouped.Add(rec)
            End If
        Next
        Return grouped
    End Function
    ''' <summary>
    ''' Same merge as the JdIbModel overload, but for JdIbRecord, keyed on Ibymd and without
    ''' cloning.
    ''' </summary>
    Private Function JdRListGroup(ByVal jdRList As IEnumerable(Of JdIbRecord)) As List(Of JdIbRecord)
        Dim grouped As New List(Of JdIbRecord)
        Dim dic As New Dictionary(Of String, JdIbRecord)
        For Each rec In jdRList
            Dim key As String = $"{rec.Chart}{rec.Ibymd}{rec.Yuhyung}"
            Dim findrec As New JdIbRecord
            If (dic.TryGetValue(key, findrec)) Then
                grouped.Remove(findrec)
                Dim c As JdIbRecord = findrec
                If (rec.Jabo = "4" AndAlso
                     ((Not Public_Main.Hanbang AndAlso rec.Kwamok < "80") OrElse
                      (Public_Main.Hanbang AndAlso rec.Kwamok >= "80"))) Then
                    findrec = rec
                End If
                If (c.chEtc4 = "1") Then findrec.chEtc4 = "1"
                If (c.chEtc9 = "1") Then findrec.chEtc9 = "1"
                If (Val(c.chEtc4) <> 0) Then findrec.ldrgIndex = IchEtc4ToArray(c.chEtc4, c.chEtc9)
                grouped.Add(findrec)
                dic(key) = findrec
            Else
                dic.Add(key, rec)
                grouped.Add(rec)
            End If
        Next
        Return grouped
    End Function

    ''' <summary>
    ''' Draws the rows for one state into the 진료입원 sheet and updates that tab's count.
    ''' </summary>
    Private Sub Jinryo_IbwonList(ByVal ymd As String, ByVal jinchal As String, ByVal state As JinryoState)
        Dim dt As DataTable = PoRepository.GetDataTable(ymd)
        Dim sheetName As String = "진료입원"
        Dim sp As SheetView = sprList.Sheets(sheetName)
        Dim cnt As Integer = 0
        With sp
            Dim cSv As SheetView = sp
            Dim bsRepo As New JdIbRepository(CurrentUser, ymd, jinchal, Public_Main.Hanbang, PgName)
            Dim sendLst As List(Of JdIbModel) = bsRepo.GetModelsOf진료입원리스트(state, _saupRecords)
            ' Clearing the rows first means an empty result leaves the sheet empty and the count
            ' at zero.
            .RowCount = 0

            ' The 보 column header reads 완 on the completed tab.
            .ColumnHeader.Cells(0, .Columns("보").Index).Value = If(state = JinryoState.완료, "완", "보")

            ' Rows are added 100 at a time as needed; e.g. 230 models grow the sheet to 300 rows,
            ' and they are trimmed back after the loop.
            Const addRow As Integer = 100
            If (sendLst.Count > 0) Then
                '전체탭(입원전체) 그룹화
                If (state = JinryoState.전체 AndAlso BaseListR.진료실.입원전체탭전체환자조회) Then sendLst = JdRListGroup(sendLst)
                sprList.SuspendLayout()

                Dim i As Integer = -1
                Dim saup As String = DoctorData.GetSaup(jinchal, ymd)
                Dim dir As String = If(PatientSetupRecords(saup).kSetup11 = "Y", WSREC.MisDir, WSREC.JinryoDir) & saup
                ' When the setting is off, finder is Nothing and blue marking falls back to JrAuto
                ' or TaOrder.
                Dim finder As ChartFinder = If(SettingsBool.전체진료실_환자리스트_해당진료실색상표시, New ChartFinder(jinchal, ymd), Nothing)
                Dim columnDict As Dictionary(Of String, Integer) = GetColumnDict(sp, ColumnDictKind.번호포함)

                For Each v As JdIbModel In sendLst
                    i += 1

                    If cSv.RowCount <= i Then cSv.RowCount += addRow
                    ListSheetDisplay(v, i, .SheetName, columnDict)

                    ' Only the first matching branch applies: an admission on the date wins over a
                    ' transfer-out on the date, which wins over a transfer-out in the same month
                    ' on the completed tab.
                    If v.AdmissionDate = Trim(ymd) Then
                        cSv.Cells(i, 1, i, 6).BackColor = Color.FromArgb(138, 212, 155) '입원 또는 전실등을 통해 해당일로 들어온 환자 색상
                    ElseIf v.Teymd = Trim(ymd) Then
                        cSv.Cells(i, 1, i, 6).BackColor = Color.FromArgb(222, 201, 148) '전실으로 퇴원 또는 전실경험(?) 확인? 필요.
                    ElseIf state = JinryoState.완료 AndAlso Strings.Left(v.Teymd, 6) = Strings.Left(ymd, 6) Then
                        cSv.Cells(i, 1, i, 6).BackColor = Color.FromArgb(222, 201, 148) '해당월 중 전실으로 퇴원 또는 전실경험(?) 확인? 필요.
                    End If

                    ' Jabo "1" to "3" and "4" get different shades across the 수진자명 to 유형 columns;
                    ' any other value is left uncoloured.
                    Select Case v.Jabo
                        Case "1", "2", "3"
                            cSv.Cells(i, cSv.Columns("수진자명").Index, i, cSv.Columns("유형").Index).BackColor = Color.FromArgb(253, 129, 253)
                        Case "4"
                            cSv.Cells(i, cSv.Columns("수진자명").Index, i, cSv.Columns("유형").Index).BackColor = Color.FromArgb(252, 194, 252)

                    End Select

                    With cSv.Cells(i, cSv.Columns("병실").Index, i, cSv.Columns("진료실").Index)

                        If (finder Is Nothing) Then
                            ' cnt counts the rows marked blue and becomes the first number on the
                            ' tab.
                            If (v.JrAuto <> 0 Or v.TaOrder = "1") Then
                                .ForeColor = Color.Blue
                                cnt += 1
                            End If
                        Else
                            If finder.ExistChart(v.Chart, v.Yuhyung, jinchal) Then
                                .ForeColor = Color.Blue
                                cnt += 1
                            End If
                        End If

                    End With

                    ' A non-empty ConGubun colours the 보 cell; "4" gets the lighter shade, any
                    ' other value the darker one.
                    If v.ConGubun <> "" Then '협진이 적용된 환자인 경우
                        Select Case v.ConGubun
                            Case "4"
                                cSv.Cells(i, cSv.Columns("보").Index).BackColor = Color.FromArgb(252, 194, 252)
                            Case Else
                                cSv.Cells(i, cSv.Columns("보").Index).BackColor = Color.FromArgb(253, 129, 253)
                        End Select
                    End If

                    SetInOrderDayColor(sp, i, v, ymd)
                    SetColorOfConsult(sp, i, v.Consult)

                Next
                ' Trims the extra chunk rows to the last row holding data.
                cSv.RowCount = cSv.GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
                sprList.ResumeLayout()
            End If

            '탭 셋팅
            If state = JinryoState.완료 Then
                SetPatientCountToTab(state,
                                      sendLst.AsEnumerable().Count(Function(x) x.ChGubun = "1"),
                                      sendLst.AsEnumerable().Count(Function(x) x.ChGubun = "2"))
            Else
                SetPatientCountToTab(state, cnt, .RowCount)
            End If

        End With

    End Sub

    ''' <summary>
    ''' Cache for SetInOrderDayColor; DayOfWeek is stored plus one, so Sunday is 1 and Saturday is
    ''' 7.
    ''' </summary>
    Dim _cachedYmd As String, _cachedDayOfWeek, _cachedDaysInMonth As Integer
    ''' <summary>
    ''' Marks the admission date cell red when the row's recurring order day (ItEtc7 rule with
    ''' ItEtc8 value) falls on curYmd.
    ''' </summary>
    Private Sub SetInOrderDayColor(ByVal sv As SheetView, ByVal row As Integer, ByVal jdib As JdIbModel, ByVal curYmd As String)
        Dim fSet As Boolean
        Dim nowDay As String

        ' The weekday and month length are recomputed only when the date changes, since rows of
        ' one list share a date.
        If _cachedYmd <> curYmd Then
            _cachedYmd = curYmd
            Dim nowDayTime As Date = getDate(_cachedYmd, Date.MinValue)
            _cachedDayOfWeek = CInt(nowDayTime.DayOfWeek) + 1
            _cachedDaysInMonth = Date.DaysInMonth(nowDayTime.Year, nowDayTime.Month)
        End If

        fSet = False

        Select Case jdib.ItEtc7
            Case "1" '고정 요일 적용
                '이번주(oa_it_etc8) = 오늘(요일:숫자로) -> fSet = True
                If Val(jdib.ItEtc8) = _cachedDayOfWeek Then fSet = True

            ' A day N from 1 to 15 matches on day N and on day N+14, capped at the month's last
            ' day; e.g. N=15 in a 28-day month matches the 15th and the 28th.
            Case "2" '이번달에 x~y 사이 날짜(숫자로) 가 포함 -> fSet = True
                If Val(jdib.ItEtc8) >= 1 And Val(jdib.ItEtc8) <= 15 Then
                    nowDay = CStr(Val(jdib.ItEtc8) + 14)
                    If Val(nowDay) > _cachedDaysInMonth Then nowDay = CStr(_cachedDaysInMonth)
                    If Val(jdib.ItEtc8) = Val(Mid(_cachedYmd, 7, 2)) Or Val(nowDay) = Val(Mid(_cachedYmd, 7, 2)) Then fSet = True
                End If

            Case "3" '이번달의 해당일자와 같음 -> fSet = True
                ' Matches only when ItEtc8 equals the day of the month from curYmd.
                If Val(jdib.ItEtc8) = Val(Mid(_cachedYmd, 7, 2)) Then fSet = True

        End Select

        If fSet Then
            sv.Cells(row, sv.Columns("입원일자").Index).ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Loads the etc8 value from WjData for every chart in one IN query and writes it into each
    ''' record's Bohun, assigning the record back into the list by index.
    ''' </summary>
    Private Sub SetBohunInJdibList(ByRef jdRList As List(Of JdIbRecord))
        Dim chartList As String() = jdRList.Select(Function(jd) jd.Chart).ToArray
        Dim whereIn As String = String.Format("AND wj_chart IN ('{0}')", Join(chartList, "','"))
        Dim wjList As List(Of WjModel) = WjData.GetList(Nothing, "wj_chart, wj_etc8", whereIn, False)
        For i As Integer = 0 To jdRList.Count - 1 Step 1
            Dim record As JdIbRecord = jdRList(i)
            record.Bohun = wjList.Find(Function(wj) wj.Chartno = record.Chart).etc8
            jdRList(i) = record
        Next
    End Sub


    ''' <summary>
    ''' Builds the SQL for a room table named gd plus Gubun, with an h prefix when Hanbang, e.g.
    ''' "hgd03". It returns an empty string when that table does not exist.
    ''' </summary>
    Private Function gdQuery(ByVal Fields As String, ByVal Gubun As String, ByVal Weibgu As String, ByVal Ymd As String, Optional tJinchal As String = "") As String
        Dim gdName As String = IIf(Public_Main.Hanbang, "h", "") & "gd" & Gubun

        If TableManagement.Instance.Exists(WSREC.DBDir, gdName) = False Then
            gdQuery = ""
            Exit Function
        End If

        Dim SQL As String
        If Fields = "1" Then
            SQL = " SELECT 1 "
        Else
            SQL = " SELECT gd_chk, gd_suname, gd_yuhyung, gd_sex, gd_nai, gd_ymd, gd_time, gd_jinchal, gd_saup, gd_chart, gd_yuhyung, gd_bscode "
        End If
        SQL = SQL & " FROM " & gdName
        SQL = SQL & " WHERE gd_weibgu = '" & Weibgu & "' "
        SQL = SQL & " AND gd_ymd = '" & Ymd & "' "
        ' The clinic-room filter is added only when Public_Main.JINSU is set; otherwise every room
        ' for the date is included.
        If Public_Main.JINSU Then SQL = SQL & "  AND gd_jinchal = '" & tJinchal & "' "
        ' Rows with gd_dc set to '1' are excluded from both the count and the list.
        SQL = SQL & " AND gd_dc <> '1' "

        If Fields = "1" Then
            SQL = SQL & " ORDER BY NULL "
        Else
            SQL = SQL & " ORDER BY gd_time ASC, gd_chart ASC "

        End If

        Return SQL
    End Function

#End Region

End Class
