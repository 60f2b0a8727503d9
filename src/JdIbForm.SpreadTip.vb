' Drives the sprList patient-list spread inside JdIbForm: it fills per-row order flags from
' jyRecord lists, loads the column layout settings, and builds hover tip texts for cells. Nested
' helpers do three jobs: they load a keyed table of sunap rows for one date to look up, they wrap
' JdData.Update around one fixed record key and where clause, and they map a TextTipFetchEventArgs
' to the hovered row's JdIbRecord so each Show method decides on its own whether to set a tip.
' Context-menu handlers pass the selected row to reservation, SMS and completion-cancel flows.
' Scroll, row-height and refresh events redraw chart info through DisplayChartInfoService.
Option Explicit On

Imports ComPublic.TableContaining
Imports ComPublic.DisplayChartInfoService
Imports cspCalculateStructure.clsCalculateStructure
Imports cspModComSpread.modComSpread
Imports cspModCommon.StayOverListModel
Imports cspModCommon.modCommon
Imports cspControls.ComNum
Imports cspModCommon
Imports cspModCommon.FormManager
Imports cspModels
Imports System.Text
Imports System.ComponentModel.DataAnnotations
Imports FarPoint.Win.Spread

Partial Public Class JdIbForm
    Inherits UserControl
    Implements IByEntrySettingsObserver
    Implements IPatientListView

    ''' <summary>
    ''' Each flag column becomes True when any record in jys matches. "방사" accepts hCode "10", "11"
    ''' or "12", and "인슐린처방" needs hCode "04" plus mCode "42" or "91", so one such record sets both
    ''' "주사" and "인슐린처방". An empty list sets every column to False.
    ''' </summary>
    Public Sub DisplayChartInfoYangbang(row As Integer, jys As List(Of jyRecord)) Implements IPatientListView.DisplayChartInfoYangbang
        With sprList.ActiveSheet
            CellX(sprList.ActiveSheet, row, "약").Value = jys.Exists(Function(x) x.hCode = "03")
            CellX(sprList.ActiveSheet, row, "주사").Value = jys.Exists(Function(x) x.hCode = "04")
            CellX(sprList.ActiveSheet, row, "물리").Value = jys.Exists(Function(x) x.hCode = "06")
            CellX(sprList.ActiveSheet, row, "처치").Value = jys.Exists(Function(x) x.hCode = "08")
            CellX(sprList.ActiveSheet, row, "검사").Value = jys.Exists(Function(x) x.hCode = "09")
            CellX(sprList.ActiveSheet, row, "방사").Value = jys.Exists(Function(x) x.hCode = "10" OrElse x.hCode = "11" OrElse x.hCode = "12")
            CellX(sprList.ActiveSheet, row, "인슐린처방").Value = jys.Exists(Function(x) x.hCode = "04" AndAlso (x.mCode = "42" OrElse x.mCode = "91"))
            CellX(sprList.ActiveSheet, row, "변경").Value = jys.Exists(Function(x) x.ChangeOrder = "1")
            CellX(sprList.ActiveSheet, row, "Self").Value = jys.Exists(Function(x) x.Gu = "8")
        End With
    End Sub

    Private Sub 열위치설정ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 열위치설정ToolStripMenuItem.Click
        Dim sv As SheetView = sprList.ActiveSheet
        Dim chutStartCellIndex As Integer
        ' The column-edit form starts at the column after "진찰" on the "검안실" sheet and after "나이"
        ' on all other sheets.
        Select Case sv.SheetName
            Case "검안실"
                chutStartCellIndex = sv.Columns("진찰").Index + 1
            Case Else
                '2022-11-25_건진사용설정_건강검진칼럼사용여부_적용
                If Public_Main.Weibgu = "2" Then
                    ' When Weibgu is "2", the 건강검진 column is shown at width 55 or hidden at width
                    ' 0, depending on 검진사용.
                    If BaseListR.검진실.검진사용 = True Then
                        sv.Columns("건강검진").Width = 55
                    Else
                        sv.Columns("건강검진").Width = 0
                    End If
                End If
                chutStartCellIndex = sv.Columns("나이").Index + 1
        End Select
        Call cspControls.cls스프레드칼럼수정.FormLoad(Me.sprList, PgName, chutStartCellIndex, 1)
        ' mustLoad is True here so the layout just edited is reloaded at once, instead of being
        ' skipped by the already-loaded flag.
        SettingLoad_SpreadColumnSetting(True)
    End Sub

    Private Sub SettingLoad_SpreadColumnSetting(Optional mustLoad As Boolean = False)
        ' A Static local in an instance method is kept per JdIbForm instance, so without mustLoad
        ' the settings load only on the first call.
        Static _settingsLoaded As Boolean = False

        If mustLoad OrElse _settingsLoaded = False Then

            cspControls.cls스프레드칼럼수정.SettingLoad_AllSheet(Me.sprList, Me.PgName)

            ' GumJinDisplay and SusulYmdDisplay run after SettingLoad_AllSheet so they act on the
            ' freshly loaded columns.
            GumJinDisplay()
            SusulYmdDisplay()
            _settingsLoaded = True
        End If
    End Sub
    ''' <summary>
    ''' Reads, once at construction, one row per chart/yuhyung/jinchal group from the yearly table
    ''' named "sn" plus the first four characters of ymd. Rows with sn_sunapgu '5' are skipped, and
    ''' GetSunapDate then serves lookups from memory.
    ''' </summary>
    Public Class SunapData
        Private _sunapTable As DataTable
        Private ReadOnly saup As String
        Private ReadOnly ymd As String
        Private ReadOnly weibgu As String

        Public Sub New(saup As String, ymd As String, weibgu As String)
            Me.saup = saup
            Me.ymd = ymd
            Me.weibgu = weibgu
            DataTableAdd()
        End Sub

        Private Sub DataTableAdd()
            Dim snTable = "sn" & Strings.Left(ymd, 4)
            ' If the yearly table is missing, _sunapTable stays Nothing and every GetSunapDate
            ' call returns a default SnDate.
            If TableManagement.Instance.Exists(WSREC.DBDir, snTable) = False Then Return

            ' pk joins chart, yuhyung and jinchal with '|', the same shape GetSunapDate filters
            ' on. GROUP BY keeps one row per pk so setting it as primary key does not meet
            ' duplicates. The inlined values go through MySqlHelper.EscapeString.
            Dim Query As String = $"
SELECT CONCAT(sn_chart, '|', sn_yuhyung, '|', sn_jinchal) pk, sn_ymd, sn_time FROM {snTable}
WHERE sn_saup = '{MySql.Data.MySqlClient.MySqlHelper.EscapeString(saup)}'
AND sn_jymd = '{MySql.Data.MySqlClient.MySqlHelper.EscapeString(ymd)}'
AND sn_weibgu = '{MySql.Data.MySqlClient.MySqlHelper.EscapeString(weibgu)}'
AND sn_sunapgu <> '5'
GROUP BY sn_chart, sn_yuhyung, sn_jinchal "

            _sunapTable = My_SELECT(DbConnection, Query, WSREC.DBDir)
            _sunapTable.PrimaryKey = {_sunapTable.Columns("pk")}
        End Sub
        ''' <summary>
        ''' Returns a default SnDate when nothing was loaded or when no row matches. On a match,
        ''' sn_ymd and sn_time are trimmed, and &amp; "" turns DBNull into an empty string.
        ''' </summary>
        Public Function GetSunapDate(chart As String, yuhyung As String, jinchal As String) As SnDate
            If _sunapTable Is Nothing OrElse _sunapTable.Rows.Count = 0 Then Return Nothing

            Dim result As New SnDate
            Dim dR() As DataRow = _sunapTable.Select($"pk = '{chart}|{yuhyung}|{jinchal}'")
            If dR.Length > 0 Then
                With dR(0)
                    result._ymd = Trim(.Item("sn_ymd") & "")
                    result.time = Trim(.Item("sn_time") & "")
                End With
            End If
            Return result
        End Function

        Structure SnDate
            Public _ymd As String
            Public time As String
        End Structure
    End Class
    ''' <summary>
    ''' Holds the record key and where clause once, so each caller passes only the SET part of the
    ''' update.
    ''' </summary>
    Private Class JdUpdater
        Private ReadOnly _saup As String
        Private ReadOnly _ymd As String
        Private ReadOnly _chart As String
        Private ReadOnly _yuhyung As String
        Private ReadOnly _jinchal As String
        Private ReadOnly _whereQuery As String

        Public Sub New(saup As String, ymd As String, chart As String, yuhyung As String, jinchal As String, whereQuery As String)
            _saup = saup
            _ymd = ymd
            _chart = chart
            _yuhyung = yuhyung
            _jinchal = jinchal
            _whereQuery = whereQuery
        End Sub

        Public Sub Update(setQuery As String, Optional isDcUpdate As Boolean = False)
            ' Unless isDcUpdate is set, jd_update is stamped with the server time as
            ' yyyyMMddHHmmss. setQuery must already hold at least one assignment because ", " is
            ' appended.
            If isDcUpdate = False Then
                setQuery &= ", jd_update = DATE_FORMAT(NOW(), '%Y%m%d%H%i%s')"
            End If
            JdData.Update(_saup, _ymd, _chart, _yuhyung, _jinchal, setQuery, _whereQuery)
        End Sub
    End Class
    Private Class SpreadTip
        Private ReadOnly _sv As SheetView
        Private ReadOnly _e As TextTipFetchEventArgs
        Private ReadOnly _jdR As JdIbRecord
        Public Sub New(sv As SheetView, e As TextTipFetchEventArgs)
            _sv = sv
            _e = e
            ' The row model sits in the 차트번호 cell's Tag. It is used as is when it is a JdIbRecord
            ' and converted with ToRecord when it is a JdIbModel; any other Tag leaves _jdR
            ' unassigned.
            Dim model = _sv.Cells(_e.Row, _sv.Columns("차트번호").Index).Tag
            If model?.GetType Is GetType(JdIbRecord) Then
                _jdR = DirectCast(model, JdIbRecord)
            ElseIf model?.GetType Is GetType(JdIbModel) Then
                _jdR = DirectCast(model, JdIbModel).ToRecord
            End If
        End Sub
        Public ReadOnly Property Selected As Boolean
            Get
                ' True only when the row record carries a chart number.
                Return _jdR.Chart <> ""
            End Get
        End Property
        Public ReadOnly Property SheetName As String
            Get
                Return _sv.SheetName
            End Get
        End Property
        Public ReadOnly Property ColTag As String
            Get
                ' Returns Nothing when the hovered index has no column; otherwise it returns the
                ' column Tag, which the Show methods compare against names such as "외박" and "구분".
                Dim column As Column = _sv.Columns(_e.Column)
                If column Is Nothing Then Return Nothing
                Return column.Tag.ToString
            End Get
        End Property


        ''' <summary>
        ''' 보험대리 -> 협진
        ''' </summary>
        Public Sub Show협진()
            Dim lst As New List(Of String)
            'hidden column : 보험대리 -> 협진으로 사용
            If _e.Column = _sv.Columns("보").Index AndAlso (_jdR.ConGubun = "4" Or _jdR.ConGubun = "9") Then
                _e.TipText = If(_jdR.ConGubun = "4", "양한방협진", "일반협진")
                _e.ShowTip = True
            End If
        End Sub

        ''' <summary>
        ''' 병실 -> 픽업여부
        ''' </summary>
        Public Sub Show픽업()
            ' Pickup "1" shows 부분픽업 and "2" shows 픽업완료; other values show no tip.
            If _e.Column = _sv.Columns("병실").Index AndAlso (_jdR.Pickup = "1" Or _jdR.Pickup = "2") Then
                _e.TipText = If(_jdR.Pickup = "1", "부분픽업", "픽업완료")
                _e.ShowTip = True
            End If
        End Sub

        ''' <summary>
        ''' 외박 -> 외출외박
        ''' </summary>
        Public Sub Show외출외박()
            If ColTag = "외박" Then
                If TypeOf CellX(_sv, _e.Row, ColTag).Tag Is StayOverListModel Then
                    ' Turns an HHmm string into HH:mm, for example "0930" becomes "09:30".
                    Dim f = Function(Time As String) Strings.Left(Time, 2) & ":" & Mid(Time, 3, 2)
                    Dim model As StayOverListModel = DirectCast(CellX(_sv, _e.Row, ColTag).Tag, StayOverListModel)
                    ' model.index "1" shows 외박 and anything else shows 외출. The dates pass through
                    ' Val and the format "0000-00-00", so "12345678" becomes "1234-56-78".
                    _e.TipText = $"{vbCrLf} - 구분: {If(model.index = "1", "외박", "외출")}{vbCrLf} - 기간: {Format(Val(model.symd), "0000-00-00")} {f(model.stime)} ~ {Format(Val(model.eymd), "0000-00-00")} {f(model.etime)}"
                    _e.ShowTip = True
                End If
            End If
        End Sub

        ''' <summary>
        ''' 오늘등록 -> 컨설트 표시
        ''' </summary>
        Friend Sub Show컨설트()
            ' Shown when either text is present, so one section can appear with an empty body.
            ' Each header pairs the jinchal code with the name jinchalMyungSeek finds for the
            ' record's Ymd.
            If _jdR.jdRequest <> "" OrElse _jdR.jdConsult <> "" Then
                Dim sb As StringBuilder = New StringBuilder
                sb.AppendLine()
                sb.AppendLine("◈ Reason For Request ◈")
                sb.AppendLine($" == {_jdR.FromJinchal} {jinchalMyungSeek(_jdR.FromJinchal, _jdR.Ymd, "")} == ")
                sb.AppendLine()
                sb.AppendLine($"> {_jdR.jdRequest}")
                sb.AppendLine()
                sb.AppendLine("◈ Consultation ◈")
                sb.AppendLine($" == {_jdR.ToJinchal} {jinchalMyungSeek(_jdR.ToJinchal, _jdR.Ymd, "")} == ")
                sb.AppendLine()
                sb.AppendLine($"> {_jdR.jdConsult}")
                _e.TipText = sb.ToString
                _e.ShowTip = True
            End If
        End Sub

        ''' <summary>
        '''  공통서식 표시
        ''' </summary>
        Friend Sub Show공통서식()
            If WSREC.UseCommonForm Then
                ' Only a String cell Tag is shown, and only while WSREC.UseCommonForm is on.
                If TypeOf _sv.Cells(_e.Row, _e.Column).Tag Is String Then
                    _e.TipText = vbCrLf & _sv.Cells(_e.Row, _e.Column).Tag.ToString '반드시 vbcrlf로 시작해야 마우스커서 우측하단에 나타난다.
                    _e.ShowTip = True
                End If
            End If
        End Sub
        Friend Sub Show똑딱()
            ' Applies only when jdEtc16 is "1". ddnonftf "2" means phone and "3" means video;
            ' other values leave the tip untouched.
            If _jdR.jdEtc16 = "1" Then
                Select Case _jdR.ddnonftf
                    Case "2"
                        _e.TipText = $"{ vbCrLf }똑딱 비대면(전화)환자입니다.{ vbCrLf } "
                        _e.ShowTip = True
                    Case "3"
                        _e.TipText = $"{ vbCrLf }똑딱 비대면(화상)환자입니다.{ vbCrLf } "
                        _e.ShowTip = True
                End Select
            End If
        End Sub

        Friend Sub Show특정기간(Optional NowDays As String = "")
            '특정기간 설정확인
            '기간 마우스 포인팅 했을 경우 기간 표시
            If ColTag = "구분" AndAlso _jdR.chEtc4 = "3" AndAlso _jdR.Ibymd <> "" Then
                Dim period = IchModel.GetSpecificDatePeriod(_jdR.Chart, _jdR.Ibymd, _jdR.chEtc9)
                Dim intCntDays As Integer
                ' When NowDays is empty, intCntDays stays 0 and the message reads 0일째.
                If NowDays <> "" Then
                    intCntDays = GetDaysBySpecificDate(period.Item1.ToString("yyyyMMdd"), NowDays) + 1
                End If
                ' Only the first ldrgIndex entry picks the message. 폐렴, 패혈 and 격리 include the day
                ' count; all others show just the date range.
                Select Case _jdR.ldrgIndex(0).ToString
                    Case "폐렴", "패혈", "격리"
                        ' An end date equal to Nothing, the default date, is printed as blank,
                        ' leaving an open range "start ~ ".
                        _e.TipText = $"{ _jdR.ldrgIndex(0).ToString }이(가) 등록된지 {intCntDays }일째 입니다. { vbCrLf }{ period.Item1:yyyy-MM-dd} ~ { If(period.Item2 = Nothing, "", $"{period.Item2:yyyy-MM-dd}")}"
                    Case Else
                        _e.TipText = $"{ vbCrLf }{ period.Item1:yyyy-MM-dd} ~ { If(period.Item2 = Nothing, "", $"{period.Item2:yyyy-MM-dd}")}"
                End Select
                _e.ShowTip = True
            End If
        End Sub

    End Class

    ''' <summary>
    ''' A lazy iterator over the active sheet that yields each row index with its record and skips
    ''' rows whose record has no chart number.
    ''' </summary>
    Private Iterator Function GetRows() As IEnumerable(Of (Integer, JdIbRecord))
        With sprList.ActiveSheet
            Dim SheetName = .SheetName
            For row = 0 To .RowCount - 1
                Dim jdR = GetJdR(SheetName, row)

                If jdR.Chart = "" Then Continue For
                Yield (row, jdR)
            Next
        End With
    End Function

#Region "코로나19국비지원"

    Private Sub 코로나19국비지원등록_Click(sender As Object, e As EventArgs) Handles 코로나19국비지원등록.Click
        covidNatlSupport()

    End Sub

#End Region '코로나19국비지원

    Private Sub tsmi열람요청_Click(sender As Object, e As EventArgs) Handles tsmi열람요청.Click
        RequestReading()
    End Sub

    Private Sub 문자전송_병동_Click(sender As Object, e As EventArgs) Handles 문자전송_병동.Click
        SendSms()
    End Sub
    Private Sub 문자전송_진료입원_Click(sender As Object, e As EventArgs) Handles 문자전송_진료입원.Click
        SendSms()
    End Sub
    Private Sub 문자전송_진료외래_Click(sender As Object, e As EventArgs) Handles 문자전송_진료외래.Click
        SendSms()
    End Sub

    Private Sub 예약등록JInryoIb_Click(sender As Object, e As EventArgs) Handles 예약등록JInryoIb.Click, 예약등록JinryoWe.Click
        ' Returns without opening the form when no chart is resolved. The form receives the
        ' control's ChartDate, not the record's Ymd.
        Dim jdR As JdIbRecord = Me.GetJdR("", -1)
        If jdR.Chart = "" Then Return

        Show예약등록(New Show예약등록Dto With {
            .MUsrR = Me.CurrentUser,
            .Chart = jdR.Chart,
            .Suname = jdR.Suname,
            .Jinchal = jdR.Jinchal,
            .Weibgu = jdR.Weibgu,
            .Yuhyung = jdR.Yuhyung,
            .Ymd = Me.ChartDate})

    End Sub

    Private Sub 완료취소JinryoWe_Click(sender As Object, e As EventArgs) Handles 완료취소JinryoWe.Click
        Dim jdR As JdIbRecord = Me.GetJdR(Me.sprList.ActiveSheet.SheetName, Me.sprList.ActiveSheet.ActiveRowIndex)
        ' Uses the active row's chart, jinchal, yuhyung and ymd. Confirmation is asked only when a
        ' matching sn_auto exists, and after the update mSearch reloads the list.
        Dim snAuto As Integer = GetSnAuto(jdR.Chart, jdR.Jinchal, jdR.Yuhyung, jdR.Ymd)

        If snAuto > 0 Then
            If Msg("수납마감완료를 취소 하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.Yes Then

                snTblEndUpdate(snAuto, jdR.Ymd)
                Call mSearch()
            End If
        End If

    End Sub

    Private Function GetSnAuto(Chart As String, Jinchal As String, Yuhyung As String, Ymd As String) As Integer
        Dim Query As String
        ' The table is picked by the first four characters of Ymd; the key values are passed as
        ' parameters.
        Query = $" SELECT sn_auto FROM sn{Strings.Left(Ymd, 4)}
             WHERE sn_chart = @Chart
             AND sn_jinchal = @Jinchal 
             AND sn_yuhyung = @Yuhyung
             AND sn_ymd = @Ymd "

        Dim snAuto As Integer = DpQueryFirst(Of Integer)(DbConnection, Query, New With {Chart, Jinchal, Yuhyung, Ymd}, WSREC.DBDir)

        ' Any result that is not positive, including no value found, is returned as 0, which the
        ' caller treats as "no record".
        If snAuto > 0 Then
            Return snAuto
        Else
            Return 0
        End If

    End Function


    Private Function snTblEndUpdate(snAuto As Integer, Ymd As String) As Boolean
        Dim snTbl As String = "sn" & Strings.Left(Ymd, 4)
        Dim Query As String
        ' Resets sn_kumak2 to "0" for that one sn_auto row in the yearly table, then reports
        ' success and returns True.
        TableExist(DbConnection, "sunap", WSREC.DBDir, snTbl, True)

        Dim Ending As String = "0"

        Try
            Query = $" UPDATE {snTbl} SET
             sn_kumak2 = @Ending
             WHERE sn_auto = @snAuto "

            DpExecute(DbConnection, Query, New With {Ending, snAuto}, WSREC.DBDir)

            Msg("취소완료 되었습니다.", MessageBoxButtons.OK, 1, "")

            Return True

        Catch ex As Exception
            ' Any failure shows the error message and returns False. The caller does not check the
            ' result and refreshes the list either way.
            Msg("취소 중 오류가 발생했습니다." & vbCrLf & ex.Message, MessageBoxButtons.OK, 1, "")
            Return False

        End Try
    End Function

#Region "EventHandler"
    Private Sub OnSpreadTopChanged(s As Object, e As TopChangeEventArgs)
        '시트에서 조회된 탑번호added
        If e.NewTop > 0 Then
            Call DisplayChartInfoService.Create(Me).Display()
        End If

    End Sub

    Private Sub OnSpreadRowHeightChanged(s As Object, e As RowHeightChangedEventArgs)
        ' Each event builds a new DisplayChartInfoService for this form and redraws the chart info
        ' shown for the rows.
        Call DisplayChartInfoService.Create(Me).Display()
    End Sub

    Private Sub OnDisplayRefresh(s As Object, e As EventArgs)
        Call DisplayChartInfoService.Create(Me).Display()
    End Sub

#End Region


End Class
