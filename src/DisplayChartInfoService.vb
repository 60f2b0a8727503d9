' Fills in extra per-patient information on the rows of a patient list view. Display checks that
' the active sheet is one of the listed sheets and that a search has run. It then asks the view
' for the rows, stores them and their chart numbers in shared fields, and suspends the spread
' layout. Next it runs a set of lookup steps that each query a repository or data class and push
' results back to the view row by row. Each step catches and logs its own exceptions, so one
' failing lookup does not stop the later steps, and layout is resumed at the end.
Imports System.Drawing
Imports cspModCommon
Imports ConvenientLib.Common.Utils
Imports MySql.Data.MySqlClient

Public Class DisplayChartInfoService
    Private ReadOnly _view As IPatientListView

    ''' <summary>
    ''' Rows to decorate, replaced on each Display call; every private step reads it, so they must
    ''' only run after Display has set it.
    ''' </summary>
    Private _jdRList As List(Of JdIbRecord)
    ''' <summary>
    ''' A lazy LINQ projection over _jdRList, so it is enumerated again each time QuotedCharts or a
    ''' repository reads it.
    ''' </summary>
    Private _charts As IEnumerable(Of String)

    ''' <summary>
    ''' Factory with the same effect as calling the constructor directly.
    ''' </summary>
    Public Shared Function Create(view As IPatientListView) As DisplayChartInfoService
        Return New DisplayChartInfoService(view)
    End Function

    ''' <summary>
    ''' True only for the six named sheets; any other active sheet makes Display do nothing.
    ''' </summary>
    Private ReadOnly Property IsDisplaySheet As Boolean
        Get
            Select Case _view.ActiveSheetName
                Case "LIST", "진료입원", "퇴원예정환자", "CONSULT", "진료외래", "DC리스트"
                    Return True
            End Select
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Escapes each chart and joins them with "','"; the callers supply the outer quotes. For
    ''' charts A1 and B2 this gives A1','B2, which becomes IN ('A1','B2'). A Nothing chart becomes
    ''' an empty string.
    ''' </summary>
    Private Function QuotedCharts() As String
        Return String.Join("','", _charts.Select(Function(c) MySqlHelper.EscapeString(If(c, String.Empty))))
    End Function

    ''' <summary>
    ''' Looks up the state by chart concatenated with Ibymd and copies element i of model.value into
    ''' the field pState(i+1) by reflection, so value(0) goes to pState1. The record is ByRef so the
    ''' caller sees the updated fields; without a match it is left unchanged.
    ''' </summary>
    Private Sub SetPatientStateToJdR(psDict As Dictionary(Of String, PatientstateModel), ByRef jdR As JdIbRecord)
        Dim model As PatientstateModel = Nothing
        If psDict.TryGetValue(jdR.Chart & jdR.Ibymd, model) Then
            For i As Integer = 0 To model.value.Length - 1
                Dim pState = model.value(i).ToString()
                Dim index = i + 1
                CsReflection.SetStructValue(jdR, $"pState{index}", pState)
            Next
        End If
    End Sub

    Private Function GetToolTipTextFixedForm(dte As Date, writeDay As Integer, writeDate As Date, grade As String, ff As FixedFormModel) As String
        Return "서식이 작성된지 " & writeDay & "일째 입니다." & vbNewLine &
                      "--------------------" & vbNewLine &
                      "서식 작성일: " & Format(writeDate, "yyyy-MM-dd HH:mm") & vbNewLine &
                      "검색 기준일: " & Format(dte, "yyyy-MM-dd") & vbNewLine &
                      "--------------------" & vbNewLine &
                      "등급: " & grade & vbNewLine &
                      "점수: " & ff.Score
    End Function

    ''' <summary>
    ''' monthDay is the day count of the six months before the search date, between 181 and 184
    ''' depending on the months spanned. formDay counts the writing day as day 1: a form written on
    ''' the search date gives 1, and one written the day before gives 2.
    ''' </summary>
    Private Sub FixedForm()
        Dim td As DateTime
        Dim dateDiff As TimeSpan
        Try
            td = modCommon.getDate(_view.Ymd, DateTime.MinValue)
            dateDiff = td - td.AddMonths(-6)
            Dim monthDay = dateDiff.Days
            For Each jdR In _jdRList
                Dim fmDict = FixedFormRepository.GetLatestDict(jdR.Chart, jdR.Ibymd, jdR.itFymd, _view.Ymd)
                For Each formName In fmDict.Keys
                    Dim fm = fmDict(formName)
                    Dim vTp = clsFixedForm.GetVTpByModel(formName, fm)
                    dateDiff = td - modCommon.getDate(fm.Ymd, DateTime.MinValue)
                    Dim formDay = dateDiff.Days + 1
                    ' From the tuple, Item3 is shown as the write date and Item1 as the grade.
                    Dim toolTipText = GetToolTipTextFixedForm(td, formDay, vTp.Item3, vTp.Item1, fm)
                    _view.DisplayChartInfoFixedForm(jdR.Row, formName, vTp.Item1, vTp.Item2, td, vTp.Item3, formDay, monthDay, toolTipText)
                Next
            Next
        Catch ex As Exception
            LogUtils.Save(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' A single repository call covers all rows; a Nothing result skips the whole step.
    ''' </summary>
    Private Sub Odr()
        Try
            Dim strcts = OdrRepository.GetStrcutsByJdibs(_jdRList)
            If strcts Is Nothing Then
                Return
            End If
            For Each jdR In _jdRList
                ' The first flag matches a record with the same Saup and Chart and Gubun C or D,
                ' and the second matches one with Gubun R.
                Dim sanbuduk = strcts.Exists(Function(s) s.Saup = jdR.Saup And s.Chart = jdR.Chart And (s.Gubun = "C" Or s.Gubun = "D"))
                Dim siji = strcts.Exists(Function(s) s.Saup = jdR.Saup And s.Chart = jdR.Chart And s.Gubun = "R")
                _view.DisplayChartInfoOdr(jdR.Row, sanbuduk, siji)
            Next
        Catch ex As Exception
            LogUtils.Save(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Takes sjc_index 2 rows for the listed charts and passes each row the first jc value found
    ''' for its chart.
    ''' </summary>
    Private Sub Sjc()
        Try
            Dim scs = SjcData.GetList("sjc_chart, sjc_jc", $"AND sjc_index = '2' AND sjc_chart IN ('{QuotedCharts()}')", False)
            If scs.Count = 0 Then
                Return
            End If
            For Each jdR In _jdRList
                Dim query = scs.Where(Function(s) s.chart = jdR.Chart)
                Dim sjcList = query.Select(Function(s) s.jc)
                _view.DisplayChartInfoSjc(jdR.Row, sjcList(0))
            Next
        Catch ex As Exception
            LogUtils.Save(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Same as Sjc but with sjc_index 4, and the result goes to the Sjc4 display.
    ''' </summary>
    Private Sub Sjc4()
        Try
            Dim scs = SjcData.GetList("sjc_chart, sjc_jc", $"AND sjc_index = '4' AND sjc_chart IN ('{QuotedCharts()}')", False)
            If scs.Count = 0 Then
                Return
            End If
            For Each jdR In _jdRList
                Dim query = scs.Where(Function(s) s.chart = jdR.Chart)
                Dim sjcList = query.Select(Function(s) s.jc)
                _view.DisplayChartInfoSjc4(jdR.Row, sjcList(0))
            Next
        Catch ex As Exception
            LogUtils.Save(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Runs only on the "병동등록" page when IsNewByEntry holds and the on-the-day setting is off. The
    ''' view must also implement IByEntrySettingsObserver to supply the settings.
    ''' </summary>
    Private Sub AddOrder()
        Try
            If _view.PgName <> "병동등록" OrElse Not _view.IsNewByEntry Then
                Return
            End If
            Dim stg = DirectCast(_view, IByEntrySettingsObserver).PubSetting
            If stg.ViewOnTheDayAddPres Then
                Return
            End If
            Dim td = modCommon.getDate(_view.Ymd, DateTime.MinValue)
            ' The end of the window is inclusive: SearchDays 3 covers td through td+2.
            Dim sd = td.AddDays(stg.SearchDays - 1)
            Dim saup = DoctorData.GetSaup(_view.Jinchal, _view.Ymd)
            ' The base directory depends on the doctor's hanbang flag, and saup is appended to it.
            Dim dir = (If(DoctorData.GetHanbang(_view.Jinchal, _view.Ymd), modCommon.WSREC.MisDir, modCommon.WSREC.JinryoDir)) & saup
            For Each jdR In _jdRList
                Dim addOrderExists = JrRepository.AddOrderExists(dir, td, sd, saup, jdR.Chart, jdR.Yuhyung)
                Dim dcPickupExists = JrRepository.DcPickupExists(dir, saup, _view.Ymd, jdR.Chart, jdR.Yuhyung)
                ' A DC pickup together with an add order gives yellow with flag True, and a pickup
                ' alone gives orange. An add order alone gives yellow with flag False, and with
                ' neither the row is left unchanged.
                If dcPickupExists Then
                    If addOrderExists Then
                        _view.DisplayChartInfoAddOrder(jdR.Row, Color.Yellow, True)
                    Else
                        _view.DisplayChartInfoAddOrder(jdR.Row, Color.FromArgb(255, 189, 69), False)
                    End If
                ElseIf addOrderExists Then
                    _view.DisplayChartInfoAddOrder(jdR.Row, Color.Yellow, False)
                End If
            Next
        Catch ex As Exception
            LogUtils.Save(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Repeats the lookup for every saup of the given kind, so a row can be sent prescriptions once
    ''' per saup. Rows whose (Chart, Yuhyung) key yields nothing are skipped.
    ''' </summary>
    Private Sub Prescription(hanbang As Boolean)
        Try
            Dim saups = modCommon.GetSaups(hanbang)
            If saups.Count = 0 Then
                Return
            End If
            For Each saup In saups
                Dim chartLookup = JyRepository.GetChartLookup(saup, _charts, _view.Ymd, "1", hanbang)
                If chartLookup Is Nothing Then
                    Continue For
                End If
                For Each jdR In _jdRList
                    Dim prescriptions = chartLookup(New ValueTuple(Of String, String)(jdR.Chart, jdR.Yuhyung)).ToList()
                    If prescriptions.Count > 0 Then
                        If hanbang Then
                            _view.DisplayChartInfoHanbang(jdR.Row, prescriptions)
                        Else
                            _view.DisplayChartInfoYangbang(jdR.Row, prescriptions)
                        End If
                    End If
                Next
            Next
        Catch ex As Exception
            LogUtils.Save(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' The state is written into the record before the record is handed to the view, so the view
    ''' sees the pState fields.
    ''' </summary>
    Private Sub PState()
        Try
            Dim psDict = PatientStateRepository.GetLatestDict(_charts, _view.Ymd)
            For Each jdR In _jdRList
                SetPatientStateToJdR(psDict, jdR)

                _view.DisplayChartInfoPState(jdR.Row, jdR)
            Next
        Catch ex As Exception
            LogUtils.Save(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Uses the first wj record per chart; rows without one get no bohun value.
    ''' </summary>
    Private Sub WjBohun()
        Try
            Dim wjs = WjData.GetList(Nothing, "wj_chart, wj_etc8", $"AND wj_chart IN ('{QuotedCharts()}')", False)
            For Each jdR In _jdRList
                Dim wj = wjs.Find(Function(x) x.chart = jdR.Chart)
                If wj Is Nothing Then
                    Continue For
                End If
                Dim wjBohun = wj.etc8
                _view.DisplayChartInfoBohun(jdR.Row, wjBohun)
            Next
        Catch ex As Exception
            LogUtils.Save(ex.ToString())
        End Try
    End Sub

    Private Sub TabletKind()
        Try
            Dim patients = TabletPatientData.GetList("tp_chart, tp_kind, tp_ymd", $"AND tp_chart IN ('{QuotedCharts()}')")
            For Each jdR In _jdRList
                Dim tablets = patients.FindAll(Function(x) x.Chart = jdR.Chart)
                If tablets.Count > 0 Then
                    ' The first flag is set when any tablet record has kind "0". The second is set
                    ' only for a kind "1" record whose Ymd equals the row's Ymd.
                    _view.DisplayTabletPatientKind(jdR.Row, tablets.Any(Function(x) x.Kind = "0"), tablets.Any(Function(x) x.Kind = "1" AndAlso x.Ymd = jdR.Ymd))
                End If
            Next
        Catch ex As Exception
            LogUtils.Save(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Runs after all lookup steps, once per row.
    ''' </summary>
    Private Sub Loaded()
        Try
            For Each jdR In _jdRList
                _view.DisplayChartInfoLoaded(jdR.Row)
            Next
        Catch ex As Exception
            LogUtils.Save(ex.ToString())
        End Try
    End Sub

    Public Sub New(view As IPatientListView)
        _view = view
    End Sub

    Public Sub Display()
        Display(False)
    End Sub

    ''' <summary>
    ''' dispAll is passed to the view to choose which rows are returned. An empty result returns
    ''' before layout is suspended.
    ''' </summary>
    Public Sub Display(dispAll As Boolean)
        If Not IsDisplaySheet Then
            Return
        End If
        If Not _view.IsSearched Then
            Return
        End If
        _jdRList = _view.GetDispChartInfoList(dispAll)
        If _jdRList.Count = 0 Then
            Return
        End If
        _charts = _jdRList.Select(Function(x) x.Chart)
        _view.SetSpreadSuspendLayout(True)
        ' In district "1", the CONSULT sheet gets only FixedForm and PState, and the LIST sheet
        ' also gets AddOrder. Other districts run only TabletKind.
        If _view.ClinicDistrict = "1" Then
            FixedForm()
            If _view.ActiveSheetName <> "CONSULT" Then
                Odr()
                Sjc()
                Sjc4()
                Prescription(True)
                Prescription(False)
                WjBohun()
            End If
            If _view.ActiveSheetName = "LIST" Then
                AddOrder()
            End If
            PState()
        Else
            TabletKind()
        End If
        Loaded()
        ' Reached whenever layout was suspended, because every step traps its own exceptions.
        _view.SetSpreadSuspendLayout(False)
    End Sub
End Class
