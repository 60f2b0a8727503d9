' Fills the tabs of the sprList spread control with patient lists: consults, pickup/acting,
' planned discharges, completed discharges and DC. It also builds SQL for the planned-discharge
' list, checks for records in monthly tables and writes patient counts into tab captions. Every
' list filler follows the same path: clear the sheet, read JdIbModel rows from a JdIbRepository
' built from the user, date, room and the Hanbang flag, and suspend layout. It then writes each
' model into a row using a column-name dictionary, trims the row count and resumes layout. Monthly
' table names join JRTABLE with the first six characters of the date.
Imports cspModCommon
Imports cspModCommon.clsSpread
Imports cspModCommon.modCommon
Imports cspModComSpread
Imports cspModComSpread.modComSpread
Imports FarPoint.Win.Spread
Imports MySql.Data.MySqlClient

Partial Public Class JdIbForm
    Inherits UserControl

    ''' <summary>
    ''' Lists consult requests for Ymd. Each row shows patient data, the requesting side and the
    ''' consult text, and the row is tinted when Ymd is the consult's start or end day.
    ''' </summary>
    Public Sub EMRByEnty_ConsultList(Ymd As String, Optional ToJinchal As String = "")
        Dim spd As SheetView = sprList.Sheets("CONSULT")

        Dim models As List(Of JdIbModel) = (New JdIbRepository(CurrentUser, Ymd, ToJinchal, Public_Main.Hanbang, PgName)).GetModelsOfConsult(ToJinchal)

        ' Remember is keyed on the 수진자명 column. Row fixing is switched on before the sheet is
        ' cleared and switched off only after the rows have been filled.
        Dim Spread As Remember = New Remember(spd, spd.Columns("수진자명").Index, True)
        Spread.FixRows(True)
        spd.RowCount = 0
        If models.Count <> 0 Then
            sprList.SuspendLayout()

            Dim cf = New ChartFinder(ToJinchal, Ymd)
            Dim bLamp As Boolean = SettingsBool.전체진료실_환자리스트_해당진료실색상표시
            Dim DicF = GetColumnDict(spd)

            Dim nR As Integer = -1
            For Each Jdr As JdIbModel In models
                nR += 1
                ' Rows grow in blocks of 100. For 250 models the count becomes 300, and the trim
                ' after the loop cuts it back to 250.
                If spd.RowCount <= nR Then spd.RowCount += 100

                ' The chart cell's Tag holds the whole model, and the name cell's Tag holds the
                ' key "ConAuto/IchAuto". For example, ConAuto 15 and IchAuto 203 give "15/203".
                spd.Cells(nR, DicF("차트번호")).Tag = Jdr
                spd.Cells(nR, DicF("수진자명")).Tag = $"{Jdr.ConAuto}/{Jdr.IchAuto}"

                spd.Cells(nR, DicF("병실")).Value = BsCodeSeek(Jdr.BsCode, False)
                spd.Cells(nR, DicF("수진자명")).Value = Jdr.Suname
                spd.Cells(nR, DicF("성별")).Value = Jdr.Gender

                spd.Cells(nR, DicF("나이")).Value = GetAgeText2(AutoMapperConfig.MapSingle(Of JdIbModel, JdIbRecord)(Jdr))

                ' The day-based numeric age goes into a hidden column, while 나이 shows the text
                ' from GetAgeText2.
                CellX(spd, nR, "숫자나이").Value = AgeByDays(Ymd, Jdr.BirthDay)
                spd.Columns("숫자나이").Visible = False
                ' Val drops non-digits, and the mask puts dashes after the fourth and sixth digits
                ' of an eight-digit value. An empty date gives "0000-00-00".
                spd.Cells(nR, DicF("입원일자")).Value = Format(Val(Jdr.AdmissionDate), "0000-00-00")
                spd.Cells(nR, DicF("유형")).Value = CodeMyungSeek("유형", Jdr.Yuhyung, False, "", False)
                spd.Cells(nR, DicF("진료실")).Value = Jdr.ToJinchalName

                spd.Cells(nR, DicF("의뢰유형")).Value = CodeMyungSeek("유형", Jdr.FromYuhyung, False, "", False)
                spd.Cells(nR, DicF("의뢰진료실")).Value = Jdr.FromJinchalName

                spd.Cells(nR, DicF("협진구분")).Value = ConsultNameSeek(Jdr.ConGubun)
                spd.Cells(nR, DicF("의뢰시작일자")).Value = Me.DateDisplay(Jdr.ConsultYmd)
                spd.Cells(nR, DicF("의뢰종료일자")).Value = Me.DateDisplay(Jdr.ConsultEndYmd)
                spd.Cells(nR, DicF("Request")).Value = Jdr.ConsultRequest
                spd.Cells(nR, DicF("Consult")).Value = Jdr.Consult
                spd.Cells(nR, DicF("차트번호")).Value = Jdr.Chart

                ' When the setting is on, a chart only counts as found if its room (Jinchal) also
                ' matches. When it is off, chart and type are enough.
                Dim leftLamp As Boolean = If(bLamp,
                        cf.ExistChart(Jdr.Chart, Jdr.Yuhyung, Jdr.Jinchal),
                        cf.ExistChart(Jdr.Chart, Jdr.Yuhyung))

                ' Only columns 0 to 5 turn blue, not the whole row.
                If leftLamp = True Then spd.Cells(nR, 0, nR, 5).ForeColor = Color.Blue

                ' The first matching Case wins. If a consult starts and ends on Ymd, the row gets
                ' the green start color, not the orange end color.
                Select Case Ymd
                    Case Jdr.ConsultYmd
                        spd.Cells(nR, 0, nR, spd.ColumnCount - 1).
                            BackColor = Color.FromArgb(192, 255, 192)
                    Case Jdr.ConsultEndYmd
                        spd.Cells(nR, 0, nR, spd.ColumnCount - 1).
                            BackColor = Color.FromArgb(255, 224, 192)
                End Select

                DisplaySpecialInfoOnCell(spd, nR, Jdr)

                ' This runs after the start/end shading, so any color it sets is applied on top of
                ' it.
                SetColorOfConsult(spd, nR, Jdr.Consult)

            Next Jdr
            ' Drops the unused rows left over from the 100-row growth.
            spd.RowCount = spd.GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
            Me.StayOverListLoad()

            Spread.FixRows(False)
            sprList.ResumeLayout()

        End If
    End Sub

    ''' <summary>
    ''' The event fires before the switch, so ActiveSheet is still the sheet being left. That sheet
    ''' is emptied once the form has loaded.
    ''' </summary>
    Private Sub sprList_ActiveSheetChanging(sender As Object, e As FarPoint.Win.Spread.ActiveSheetChangingEventArgs) Handles sprList.ActiveSheetChanging
        If FormLoadChk Then Me.sprList.ActiveSheet.RowCount = 0
    End Sub

    ''' <summary>
    ''' Item 0 of LdrgIndex goes to the 구분 cell's value and item 1 to its back color.
    ''' </summary>
    Private Sub DisplaySpecialInfoOnCell(sv As SheetView, row As Integer, jdR As JdIbModel)
        CellX(sv, row, "구분").Value = jdR.LdrgIndex.get(0)
        CellX(sv, row, "구분").BackColor = jdR.LdrgIndex.get(1)

    End Sub

    ''' <summary>
    ''' Same display as the model overload, for a JdIbRecord source.
    ''' </summary>
    Private Sub DisplaySpecialInfoOnCell(sv As SheetView, row As Integer, jdR As JdIbRecord)
        CellX(sv, row, "구분").Value = jdR.ldrgIndex.get(0)
        CellX(sv, row, "구분").BackColor = jdR.ldrgIndex.get(1)

    End Sub

    ''' <summary>
    ''' Reads fields pState1 to pState(n-1) by name through reflection, where n is the size of
    ''' PStateArr, and shows "√" where the value is "1". Item 0 is skipped. With four entries,
    ''' pState1 to pState3 are shown.
    ''' </summary>
    Private Sub DisplayPStatesOnCell(row As Integer, jdR As JdIbRecord)
        Dim spd As SheetView = sprList.ActiveSheet
        For Ix As Integer = 1 To BaseListR.PStateArr.Count - 1
            Dim f As String = $"pState{Ix}"
            Dim value As String = CsReflection.GetStructValue(Of JdIbRecord)(jdR, f)
            CellX(spd, row, f).Value = If(value = "1", "√", "")
        Next
    End Sub


    ''' <summary>
    ''' Returns true only if the monthly table exists and holds a row with the given saup, weibgu,
    ''' chart, type and date whose jr_dc is not '1'.
    ''' </summary>
    Function jrExists(Saup As String, Weibgu As String, Chart As String, Yuhyung As String, Ymd As String) As Boolean
        ' Saup must be numerically 1 to 4. An empty or non-numeric value gives Val 0 and returns
        ' False.
        If Val(Saup) < 1 Or Val(Saup) > 4 Then Return False

        Dim sSql As String, Table11 As DataTable

        ' The database directory is the Hanbang or non-Hanbang base directory plus the saup code.
        ' The table name takes the year-month part of Ymd.
        Dim ssJrTable As String = JRTABLE & Strings.Left(Ymd, 6),
                MyDbDir As String = IIf(Public_Main.Hanbang,
                    modCommon.WSREC.MisDir, modCommon.WSREC.JinryoDir) & Saup

        ' Checking the table first avoids querying a month with no table.
        If TableManagement.Instance.Exists(MyDbDir, ssJrTable) = False Then Return False

        Dim Exists As Boolean = False

        sSql = "SELECT 1 FROM " & ssJrTable
        sSql &= " WHERE jr_saup = '" & EscapeSql(Saup) & "' "
        sSql &= " AND jr_weibgu = '" & EscapeSql(Weibgu) & "' "
        sSql &= " AND jr_chart = '" & EscapeSql(Chart) & "' "
        sSql &= " AND jr_yuhyung = '" & EscapeSql(Yuhyung) & "' "
        sSql &= " AND jr_ymd = '" & EscapeSql(Ymd) & "' "
        sSql &= " AND jr_dc <> '1' "

        Table11 = My_SELECT(modCommon.DbConnection, sSql, MyDbDir)

        If Table11.Rows.Count > 0 Then
            Exists = True
        End If
        ' Only whether a row came back matters, so the table is disposed right away.
        Table11.Dispose()

        Return Exists
    End Function

    ''' <summary>
    ''' Nothing becomes "", so a missing argument compares against an empty column value. Other
    ''' values get their quotes and backslashes escaped by MySqlHelper.
    ''' </summary>
    Private Shared Function EscapeSql(value As String) As String
        If value Is Nothing Then Return ""
        Return MySqlHelper.EscapeString(value)
    End Function

    ''' <summary>
    ''' Returns "directory+saup.JRTABLE+yyyyMM". Saup is taken from the doctor table, using kwamok
    ''' '80' and above for Hanbang and below '80' otherwise. If no doctor row exists, Saup keeps the
    ''' caller's value. With several saups, the first row returned wins.
    ''' </summary>
    Private Function Set_JrTbl(Ymd As String, Optional ByRef Saup As String = "") As String
        Dim MyKind As Boolean = Public_Main.Hanbang

        Dim ssSql As String = "SELECT DISTINCT doctor_saup FROM doctor WHERE doctor_kwamok " &
            IIf(MyKind, ">=", "<") & " '80'"
        Dim Table12 As DataTable = My_SELECT(modCommon.DbConnection, ssSql, WSREC.DBDir)

        If Table12.Rows.Count > 0 Then Saup = Table12.Rows(0).Item("doctor_saup")
        Table12 = Nothing


        Return (IIf(MyKind, WSREC.MisDir, WSREC.JinryoDir) & Saup) & "." & JRTABLE & Mid(Ymd, 1, 6)
    End Function

    ''' <summary>
    ''' Matching is exact and case-sensitive, so any other text, including "", maps to Complete.
    ''' </summary>
    Private Function GetPickupActingKind(gubun As String) As PickupActingKind
        Select Case gubun
            Case "PICKUP"
                Return PickupActingKind.Pickup
            Case "ACTING"
                Return PickupActingKind.Acting
            Case Else
                Return PickupActingKind.Complete
        End Select
    End Function

    ''' <summary>
    ''' Fills the LIST sheet with pickup/acting patients, or with a date range when the new-ward
    ''' range setting is on.
    ''' </summary>
    Public Sub EMRByEnty_Pickup(Gubun As String, Ymd As String, tJinchal As String, Optional oStation As String = "")
        ' The caption of the selected main tab decides the all-records flag, which is true only
        ' for "전체내역".
        Dim spdIndex As String = Public_Main.sTab_Main.SelectedTab.Text
        Dim spd As SheetView = sprList.Sheets("LIST")
        spd.RowCount = 0

        Dim repository = New JdIbRepository(CurrentUser, Ymd, tJinchal, Public_Main.Hanbang, PgName)
        Dim actingKind = GetPickupActingKind(Gubun)

        ' In range mode the end date is Ymd plus SearchDays minus 1. For example, SearchDays 7
        ' ends six days after Ymd. Otherwise the rows come from the acting kind mapped from Gubun.
        Dim models As List(Of JdIbModel) = If(NewBs AndAlso SettingsBool.신병동_픽업리스트기간조회,
            repository.GetModelsOfPickupRange(JRTABLE, getDate(Ymd, Date.MinValue).AddDays(PubSetting?.SearchDays - 1).ToString("yyyyMMdd"),
                     _saupRecords, spdIndex = "전체내역"),
            repository.GetModelsOfPickupActing(actingKind, JRTABLE, _saupRecords,
                     spdIndex = "전체내역"))

        ' Returns before SuspendLayout, so no ResumeLayout is owed, and the sheet stays cleared.
        If models.Count = 0 Then Return

        sprList.SuspendLayout()

        Dim ColDict = GetColumnDict(spd)

        Dim nR As Integer = -1
        For Each Jdr As JdIbModel In models
            nR += 1
            If spd.RowCount <= nR Then spd.RowCount += 100

            ' The sheet name is passed so ListSheetDisplay can lay out the row for this sheet.
            Me.ListSheetDisplay(Jdr, nR, spd.SheetName, ColDict)

        Next

        spd.RowCount = spd.GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
        Me.StayOverListLoad()
        sprList.ResumeLayout()

    End Sub

    ''' <summary>
    ''' Builds the planned-discharge query: jsd rows with gubun '2' and chk 11 or 12, joined to it
    ''' and ich. When Fields is "1", the column list and the ldrg subquery are left out, no message
    ''' is shown, and the order is ORDER BY NULL. Returns "" when the room check fails.
    ''' </summary>
    Private Function TewonListQuery(Fields As String, Ymd As String,
                                    Optional stationSql As String = "",
                                    Optional tJinchal As String = "") As String

        Dim SaupC As String = "",
            mJinchal As String = ""

        ' JinchalCheck's result starting with "N" is a refusal whose remaining text is the
        ' message. Otherwise, characters 2 to 3 are the saup code used to filter.
        If Trim(tJinchal) <> "" Then
            mJinchal = JinchalCheck(tJinchal, Ymd)

            If Strings.Left(mJinchal, 1) = "N" Then
                If Fields <> "1" Then Msg(Mid(mJinchal, 2), MessageBoxButtons.OK, 1, "")
                Return ""
            End If
            SaupC = Mid(mJinchal, 2, 2)
        End If

        Ymd = EscapeSql(Ymd)
        SaupC = EscapeSql(SaupC)

        Dim ssSql As String

        ssSql = "SELECT " & Fields
        If Fields <> "1" Then
            ' Fields is placed straight before jsd_chart with no comma between them, so a caller's
            ' field text must end with a comma or be empty.
            ssSql &= vbLf & " jsd_chart, jsd_gubun, jsd_chk, jsd_ymd, jsd_time, it_chart, it_ibymd, it_ibtime, it_suname, it_jinchal, it_gubun, it_teymd, it_fymd, it_etc6, it_etc7, it_etc8, it_gongsang, it_enctype, it_birthday, it_sex " &
                    ", ch_yuhyung, ch_saup, ch_jabo, ch_etc2, ch_etc4, ch_etc9, it_auto, ch_auto "

            ' ldldata is "etc11;etc4" from the newest non-DC ltcdrglist row starting in Ymd's
            ' month. etc11 defaults to '0' and etc4 to ''.
            ssSql &= vbLf & " ,(SELECT  CONCAT(IFNULL(ldl_etc11, '0'),';', IFNULL(ldl_etc4, '')) " &
                        "FROM ltcdrglist WHERE " &
                            "ldl_saup = ch_saup " &
                            "AND ldl_chart = it_chart " &
                            "AND ldl_ibymd = it_ibymd " &
                            "AND ldl_yuhyung = ch_yuhyung " &
                            "AND ldl_startymd LIKE '" & Strings.Left(Ymd, 6) & "%' " &
                            "AND ldl_dc <> '1' ORDER BY ldl_startymd DESC LIMIT 1) ldldata "

        End If
        ' BscodeJinchal pads the room code to 9 characters and then appends the room, taking the
        ' newest bsh row on or before Ymd. HAVING and ORDER BY rely on it, so it is also selected
        ' in "1" mode whenever a station filter is given.
        If stationSql <> "" Or Fields <> "1" Then
            ssSql &= vbLf & " ,(SELECT CONCAT(RPAD(bsh_bscode, 9, ' '), bsh_jinchal) " &
                                    "FROM bsh WHERE bsh_chart = jsd_chart " &
                                        "AND bsh_ibymd = it_ibymd" &
                                        " AND bsh_ymd <= '" & Ymd & "' " &
                                    "ORDER BY bsh_ymd DESC LIMIT 1) BscodeJinchal "
        End If

        ssSql &= vbLf & " FROM jsd"
        ssSql &= vbLf & "  LEFT OUTER JOIN it ON jsd_chart = it_chart"
        ssSql &= vbLf & "  LEFT OUTER JOIN ich ON it_auto = ch_itauto "
        ssSql &= vbLf & " WHERE jsd_gubun = '2'"   '퇴원
        ssSql &= vbLf & "  AND jsd_chk  IN  ('11', '12') "
        ssSql &= vbLf & "  AND jsd_ymd >= it_ibymd "
        If Public_Main.Hanbang = False Then
            ssSql &= vbLf & " AND ch_kwamok < '80' "
        Else
            ssSql &= vbLf & " AND ch_kwamok >= '80' "
        End If

        ' For it_gubun other than '2', an empty ch_endymd counts as still open. For gubun '2', the
        ' end date must be on or after Ymd, and because '' sorts before any date, an empty end
        ' excludes the row.
        ssSql &= vbLf & "  AND (( it_gubun <> '2' AND it_ibymd <= '" & Ymd & "' AND ( ch_startymd <= '" & Ymd & "' AND ( ch_endymd = '' OR  ch_endymd >= '" & Ymd & "' )))"
        ssSql &= vbLf & "   OR ( it_gubun = '2' AND it_ibymd <= '" & Ymd & "' AND ch_startymd <= '" & Ymd & "' AND  ch_endymd >= '" & Ymd & "' ))"

        If Trim(SaupC) <> "" Then
            ssSql &= vbLf & " AND ch_saup = '" & SaupC & "' "
        End If

        ' With Setup168 set to "Y", jabo '4' is allowed along with jabo values below '2'.
        If UCase(WSREC.Setup168) = "Y" Then
            ssSql &= vbLf & " AND (ch_jabo < '2' OR ch_jabo = '4' ) "
        Else
            ssSql &= vbLf & " AND ch_jabo < '2' "
        End If

        ssSql &= vbLf & " GROUP BY jsd_chart, jsd_gubun, jsd_chk, jsd_ymd, it_ibymd, it_jinchal, ch_saup, ch_jabo "
        ' stationSql is inserted as written, so it must already be a quoted, comma-separated list.
        ' It matches the first three characters of the room code.
        If Trim(stationSql) <> "" Then
            ssSql &= vbLf & " HAVING LEFT(BscodeJinchal, 3) IN ( " & stationSql & " ) "
        End If

        If Fields <> "1" Then
            ssSql &= vbLf & "ORDER BY LEFT(BscodeJinchal, 9) ASC, it_chart ASC "
        Else
            ssSql &= vbLf & "ORDER BY NULL "
        End If

        Return ssSql

    End Function

    ''' <summary>
    ''' Fills the 퇴원예정환자 sheet from the repository's discharge list. Rows with JsdChk "12" get a
    ''' tinted name cell.
    ''' </summary>
    Public Sub EMRByEnty_TeWonList(Ymd As String, tJinchal As String)
        Dim spd As SheetView = sprList.Sheets("퇴원예정환자")
        spd.RowCount = 0
        Dim spdIndex As String = Public_Main.sTab_Main.SelectedTab.Text

        Dim repository = New JdIbRepository(CurrentUser, Ymd, tJinchal, Public_Main.Hanbang, PgName)
        Dim tewon As List(Of JdIbModel)

        tewon = repository.GetModelsOf퇴원리스트(_saupRecords, spdIndex = "전체내역")
        repository.GetModelsOf퇴원완료리스트(_saupRecords, spdIndex = "전체내역")

        If tewon.Count <> 0 Then
            sprList.SuspendLayout()

            Dim nR As Integer = -1

            Dim DicF = GetColumnDict(spd)

            For Each Jdr As JdIbModel In tewon
                nR += 1
                If spd.RowCount <= nR Then spd.RowCount += 100

                Me.ListSheetDisplay(Jdr, nR, spd.SheetName, DicF)

                If Jdr.JsdChk = "12" Then
                    spd.Cells(nR, DicF("수진자명")).BackColor = Color.FromArgb(231, 209, 197)
                End If
            Next
            spd.RowCount = spd.GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1

            sprList.ResumeLayout()
        End If
    End Sub

    ''' <summary>
    ''' Fills the 퇴원완료환자 sheet using the same clear, grow, display and trim steps as the other
    ''' lists.
    ''' </summary>
    Public Sub EMRByEnty_TeWonCompList(Ymd As String, tJinchal As String)
        Dim spd As SheetView = sprList.Sheets("퇴원완료환자")

        spd.RowCount = 0

        Dim spdIndex As String = Public_Main.sTab_Main.SelectedTab.Text

        Dim repository = New JdIbRepository(CurrentUser, Ymd, tJinchal, Public_Main.Hanbang, PgName)
        Dim tewonComp As List(Of JdIbModel) = repository.GetModelsOf퇴원완료리스트(_saupRecords, spdIndex = "전체내역")

        If tewonComp.Count <> 0 Then
            sprList.SuspendLayout()

            Dim nR As Integer = -1

            Dim DicF = GetColumnDict(spd)

            For Each Jdr As JdIbModel In tewonComp
                nR += 1

                If spd.RowCount <= nR Then spd.RowCount += 100

                Me.ListSheetDisplay(Jdr, nR, spd.SheetName, DicF)

            Next
            spd.RowCount = spd.GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1

            sprList.ResumeLayout()
        End If
    End Sub

    ''' <summary>
    ''' Fills the DC리스트 sheet from the repository's DC query on the monthly JRTABLE. The station and
    ''' ward arguments are not read here.
    ''' </summary>
    Public Sub EMRByEntry_DCList(Ymd As String, tJinchal As String, station As String, ward As String)
        Dim spd As SheetView = sprList.Sheets("DC리스트")

        spd.RowCount = 0

        Dim spdIndex As String = Public_Main.sTab_Main.SelectedTab.Text

        Dim repository = New JdIbRepository(CurrentUser, Ymd, tJinchal, Public_Main.Hanbang, PgName)
        Dim dcJinryo As List(Of JdIbModel) = repository.GetModelsOfDC리스트(JRTABLE, _saupRecords, spdIndex = "전체내역")

        If dcJinryo.Count <> 0 Then
            sprList.SuspendLayout()

            Dim nR As Integer = -1

            Dim DicF = GetColumnDict(spd)

            For Each Jdr As JdIbModel In dcJinryo
                nR += 1

                If spd.RowCount <= nR Then spd.RowCount += 100

                Me.ListSheetDisplay(Jdr, nR, spd.SheetName, DicF)

            Next
            spd.RowCount = spd.GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1

            sprList.ResumeLayout()
        End If
    End Sub
    ''' <summary>
    ''' A count2 of 0 shows only count1, as in "진료(5)". Otherwise both appear, as in "진료(5/8)". For
    ''' 완료, two zeros give "완료(0)", and any other pair gives "완료(분리-3,퇴원-2)".
    ''' </summary>
    Private Sub SetPatientCountToTab(type As JinryoState, count1 As Integer, Optional count2 As Integer = 0)
        Dim Desc As String
        Select Case type
            Case JinryoState.진료
                Tab_Item0.Text = $"진료({If(count2 = 0, count1, $"{count1}/{count2}")})"
            Case JinryoState.전체
                Tab_Item1.Text = $"전체({If(count2 = 0, count1, $"{count1}/{count2}")})"
            Case JinryoState.완료
                Desc = If(count1 = 0 AndAlso count2 = 0,
                    0,
                    $"분리-{count1},퇴원-{count2}")
                Tab_Item2.Text = $"완료({Desc})"
        End Select
    End Sub


End Class
