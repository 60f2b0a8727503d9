' Records and charts one patient's vital signs inside a partial user control. Environment_Setting
' creates the admission record and stores the current user, which the other methods here read. It
' also sets a one-month default chart range and chooses which edit controls show. Once Load sets
' FormLoad, switching tabs either refreshes the data view (mSearch or History, depending on
' PGName) or calls VSGraph, which queries only the checked measurements and draws one line series
' each. vsReadFromRs maps a database row to a vitalSignRecord and fills in a missing BMI. mSave
' checks for a patient and insert permission before calling VsSave, and mPrint saves before
' handing the admission date to a display object loaded by reflection.
Imports System.Windows.Forms.DataVisualization.Charting
Imports cspModCommon.modCommon
Imports cspModComSpread.modComSpread
Imports cspVarSetup.clsVarSetup
Imports DevComponents.DotNetBar

Partial Public Class frmVital
    Inherits UserControl

    ''' <summary>
    ''' Load only marks the control as loaded; tab changes that happen before this are ignored by
    ''' the guard in SelectedTabChanged.
    ''' </summary>
    Private Sub frmVital_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SpreadSetCursor(Me)
        FormLoad = True
    End Sub

#Region "차트"

    ''' <summary>
    ''' Tab 0 is the data view and any other tab is the graph. When PGName is "진료실", the
    ''' current-input panel and splitter are hidden and History is shown from the admission date
    ''' instead of calling mSearch.
    ''' </summary>
    Private Sub tab_main_SelectedTabChanged(sender As Object, e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles tab_main.SelectedTabChanged
        If FormLoad = False Then Exit Sub
        If tab_main.SelectedTabIndex = 0 Then
            pnl_Data.Visible = True
            pnl_Graph.Visible = False
            If PGName <> "진료실" Then
                pnlNow.Visible = True
                Splitter1.Visible = True
                mSearch(True)
            Else
                pnlNow.Visible = False
                Splitter1.Visible = False
                History(_admission.Ymd, False)
            End If
        Else
            pnl_Data.Visible = False
            pnl_Graph.Visible = True

            VSGraph()
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Every text column is concatenated with "" before Trim, so a DBNull value becomes an empty
    ''' string. vs_auto is assigned as it comes from the row.
    ''' </summary>
    Public Shared Function vsReadFromRs(dR As DataRow) As vitalSignRecord
        Dim mVs As New vitalSignRecord

        '------------------------------------------------------------------------------------------------------------------------
        ' RS -> vsRs 이송
        '------------------------------------------------------------------------------------------------------------------------
        mVs.Auto = dR("vs_auto")
        mVs.Saup = Trim(dR("vs_saup") & "")
        mVs.Chart = Trim(dR("vs_chart") & "")
        mVs.FIbymd = Trim(dR("vs_ibymd") & "")
        mVs.Ymd = Trim(dR("vs_ymd") & "")
        mVs.Time = Trim(dR("vs_time") & "")
        mVs.Teymd = Trim(dR("vs_teymd") & "")
        mVs.Yuhyung = Trim(dR("vs_yuhyung") & "")
        mVs.bsCode = Trim(dR("vs_bscode") & "")
        mVs.Jinchal = Trim(dR("vs_jinchal") & "")
        mVs.Suname = Trim(dR("vs_suname") & "")
        mVs.Nurse = Trim(dR("vs_nurse") & "")
        mVs.Weymd = Trim(dR("vs_weymd") & "")
        mVs.Hulap1 = Trim(dR("vs_hulap1") & "")
        mVs.Hulap2 = Trim(dR("vs_hulap2") & "")
        mVs.Maekbak = Trim(dR("vs_maekbak") & "")
        mVs.Cheon = Trim(dR("vs_cheon") & "")
        mVs.Hohup = Trim(dR("vs_hohup") & "")
        mVs.Weight = Trim(dR("vs_weight") & "")
        mVs.Height = Trim(dR("vs_height") & "")
        mVs.Bmi = Trim(dR("vs_bmi") & "")
        ' BMI is computed only when the stored value is blank and both weight and height are
        ' present. A stored BMI always wins; if the stored BMI, weight or height is blank, BMI is
        ' left as read.
        If Trim(mVs.Bmi) = "" And Trim(mVs.Weight) <> "" And Trim(mVs.Height) <> "" Then
            mVs.Bmi = bmiCalculate(mVs.Weight, mVs.Height)
        End If
        mVs.inTake = Trim(dR("vs_intake") & "")
        mVs.Urine = Trim(dR("vs_urine") & "")
        mVs.Stools = Trim(dR("vs_stools") & "")
        mVs.Fluids = Trim(dR("vs_fluids") & "")
        mVs.Blood = Trim(dR("vs_blood") & "")
        mVs.Aspiration = Trim(dR("vs_aspiration") & "")
        mVs.Drainage = Trim(dR("vs_drainage") & "")
        mVs.Vomitus = Trim(dR("vs_vomitus") & "")
        mVs.USERNAME = Trim(dR("vs_username") & "")
        mVs.Glucose = Trim(dR("vs_glucose") & "")
        mVs.SPO2 = Trim(dR("vs_spo2") & "")
        mVs.Etc1 = Trim(dR("vs_etc1") & "")
        mVs.Etc2 = Trim(dR("vs_etc2") & "")
        mVs.Etc3 = Trim(dR("vs_etc3") & "")
        mVs.Etc4 = Trim(dR("vs_etc4") & "")
        mVs.Etc5 = Trim(dR("vs_etc5") & "")
        ' Dc and the three signature fields are not read from the row; they are always set to
        ' empty strings.
        mVs.Dc = ""
        mVs.inDate = Trim(dR("vs_indate") & "")
        mVs.Update = Trim(dR("vs_update") & "")
        mVs.dcDate = Trim(dR("vs_dcdate") & "")
        mVs.upUser = Trim(dR("vs_upuser") & "")
        mVs.dcUser = Trim(dR("vs_dcuser") & "")
        mVs.inSign = ""
        mVs.upSign = ""
        mVs.dcSign = ""
        mVs.inCert = Trim(dR("vs_incert") & "")
        mVs.upCert = Trim(dR("vs_upcert") & "")
        mVs.dcCert = Trim(dR("vs_dccert") & "")
        mVs.Etc6 = Trim(dR("vs_etc6") & "")
        mVs.Etc7 = Trim(dR("vs_etc7") & "")
        mVs.Etc8 = Trim(dR("vs_etc8") & "")
        mVs.Etc9 = Trim(dR("vs_etc9") & "")
        mVs.Etc10 = Trim(dR("vs_etc10") & "")
        mVs.Shift = Trim(dR("vs_shift") & "")
        '------------------------------------------------------------------------------------------------------------------------

        vsReadFromRs = mVs
    End Function

    ''' <summary>
    ''' Clears the grid and then restores 30 empty rows, returns to the data tab, empties the
    ''' history grid and update label, and clears EditExists.
    ''' </summary>
    Public Sub mCancel()
        sprVital.Sheets(0).RowCount = 0
        sprVital.Sheets(0).RowCount = 30
        ' If the graph tab was selected, this index change can raise SelectedTabChanged, which
        ' reruns the data search once FormLoad is set.
        tab_main.SelectedTabIndex = 0
        sprVitalHis.Sheets(0).RowCount = 0
        lblUpdate("", "")
        EditExists = False
    End Sub

    Sub mPrint()
        '출력
        Dim oDisp As Object

        ' The display object is late-bound, so vsFormDisplay is resolved at run time, and it is
        ' built from chart number, admission date and Ibymd.
        oDisp = DllReflection("cspEMRManagement.dll", "clsSprDisp", {_admission.Chart, _admission.Ymd, _admission.Ibymd})

        ' Saves with NotMsg True before printing so the display reads the latest entries; the
        ' display then covers only _admission.Ymd as both start and end.
        mSave(True)

        oDisp.vsFormDisplay(, _admission.Ymd, _admission.Ymd, printBigo:=True)
    End Sub

    ''' <summary>
    ''' Must run before the other members, since it creates the _admission that they read. An empty
    ''' Ymd or ibymd defaults to today's date as yyyyMMdd, and Fymd copies the resulting Ibymd.
    ''' </summary>
    Public Sub Environment_Setting(tUsrR As userRecord, EMRSign As Integer, EMRSignAuto As String, Saup As String, Ymd As String, Chart As String, Suname As String, Yuhyung As String, Jinchal As String,
        ibymd As String, bsCode As String, Nai As String, Sex As String, tPGName As String)
        Dim adtmp As DateTime

        _currentUser = tUsrR

        _admission = New GanhoRec()

        '------------------------------------------------------------------------------------------------------------------------------------------------------
        '환자정보 변수 저장
        '------------------------------------------------------------------------------------------------------------------------------------------------------
        _admission.Saup = Saup
        _admission.Ymd = Ymd
        If _admission.Ymd = "" Then
            _admission.Ymd = Format(DateTime.Now, "yyyyMMdd")
        End If
        _admission.Chart = Chart
        _admission.Suname = Suname
        _admission.Yuhyung = Yuhyung
        _admission.Jinchal = Jinchal
        _admission.Ibymd = ibymd
        If _admission.Ibymd = "" Then
            _admission.Ibymd = Format(DateTime.Now, "yyyyMMdd")
        End If
        _admission.Fymd = _admission.Ibymd
        _admission.bsCode = bsCode
        _admission.Nai = Nai
        _admission.Sex = Sex
        PGName = tPGName

        Me.EMRSign = EMRSign
        Me.EMRSignAuto = EMRSignAuto

        '시작날자, 종료날자 처리

        adtmp = System.DateTime.Now
        ' The chart range defaults to one month back from now through today.
        dtiSymd.Value = adtmp.AddMonths(-1)
        EndDateInput.Value = System.DateTime.Now

        pnl_Data.BringToFront()
        pnl_Data.Visible = True
        pnl_Graph.Visible = False

        '진료실을 제외한 외부에서 호출시, 
        '입력 버턴 (수정,삭제,취소) 모두 Invisible
        '나온의 경우 입력 Visible
        If PGName = "병동등록" Or PGName = "병동기록지" Then
            ' Only the callers "병동등록" and "병동기록지" get the save, delete and cancel buttons and the
            ' current-input panel; every other caller gets a read-only view.
            btnSave.Visible = True
            btnDelete.Visible = True
            btnCancel.Visible = True
            pnlNow.Visible = True
            Splitter1.Visible = True
        Else
            btnSave.Visible = False
            btnDelete.Visible = False
            btnCancel.Visible = False
            pnlNow.Visible = False
            Splitter1.Visible = False
        End If


    End Sub

    ''' <summary>
    ''' Parameterless overload; it behaves as the non-Kardex case.
    ''' </summary>
    Public Sub HistoryClear()
        HistoryClear(False)
    End Sub
    ''' <summary>
    ''' Hides the tabs, input panel and PanelEx3 so only the history grid remains. With KardexLoad,
    ''' it also hides the history label, the row header and the columns "담당자" and "C".
    ''' </summary>
    Public Sub HistoryClear(KardexLoad As Boolean)
        tab_main.Visible = False
        pnlNow.Visible = False
        Splitter1.Visible = False
        PanelEx3.Visible = False
        sprVitalHis.Sheets(0).RowCount = 0

        If KardexLoad = True Then
            lblHistory.Visible = False
            With sprVitalHis.Sheets(0)
                .RowHeader.Visible = False
                .Columns("담당자").Visible = False
                .Columns("C").Visible = False
            End With
        End If
    End Sub

#Region "vital sign"

    ''' <summary>
    ''' Builds the chart from rows of the vs table for the current chart number, limited to the
    ''' picked date range, excluding rows with vs_dc '1', and ordered by date then time. Fourteen
    ''' check boxes map to fifteen columns because box 0 adds both blood-pressure columns.
    ''' </summary>
    Private Sub VSGraph()
        Dim chtVal As Dictionary(Of String, List(Of String))
        Dim SecTxt As List(Of String)
        Dim bIval As List(Of String)
        Dim bTval As List(Of String)
        Dim SDATE As String
        Dim EDATE As String
        Dim ChkBox() As CheckBox
        Dim RsVs As DataTable
        Dim Que As String


        SDATE = Format(dtiSymd.Value, "yyyyMMdd")
        EDATE = Format(EndDateInput.Value, "yyyyMMdd")
        ChkBox = {SeriesCheck0, SeriesCheck1, SeriesCheck2, SeriesCheck3, SeriesCheck4, SeriesCheck5, SeriesCheck6, SeriesCheck7, SeriesCheck8, SeriesCheck9, SeriesCheck10, SeriesCheck11, SeriesCheck12, SeriesCheck13}
        chtVital.Series.Clear()

        Que = " SELECT vs_ymd, vs_time "
        For i As Integer = 0 To 13
            If ChkBox(i).Checked = True Then

                Select Case i
                    Case 0
                        Que = Que & " , vs_hulap2  ,vs_hulap1 "
                    Case 1
                        Que = Que & " , vs_maekbak  "
                    Case 2
                        Que = Que & " , vs_hohup  "
                    Case 3
                        Que = Que & " , vs_cheon "
                    Case 4
                        Que = Que & " , vs_glucose "
                    Case 5
                        Que = Que & " , vs_intake  "
                    Case 6
                        Que = Que & " , vs_weight  "
                    Case 7
                        Que = Que & " , vs_urine  "
                    Case 8
                        Que = Que & " , vs_stools "
                    Case 9
                        Que = Que & " , vs_fluids "
                    Case 10
                        Que = Que & " , vs_blood "
                    Case 11
                        Que = Que & " , vs_aspiration "
                    Case 12
                        Que = Que & " , vs_drainage "
                    Case 13
                        Que = Que & " , vs_vomitus "
                End Select
            End If
        Next

        Que = Que & " FROM vs "
        ' The chart number has backslashes doubled and quotes doubled before it is embedded. The
        ' dates are yyyyMMdd strings, so string comparison also orders them by date.
        Que = Que & " WHERE vs_chart = '" & Replace(Replace(_admission.Chart & "", "\", "\\"), "'", "''") & "' "
        Que = Que & " AND vs_ymd >= '" & SDATE & "' "
        Que = Que & " AND vs_ymd <= '" & EDATE & "' "
        Que = Que & " AND vs_dc <> '1' "
        Que = Que & " ORDER BY vs_ymd, vs_time ASC "
        RsVs = My_SELECT(DbConnection, Que, WSREC.DBDir)

        SecTxt = New List(Of String)
        bIval = New List(Of String)
        bTval = New List(Of String)

        ' With no rows, the series cleared earlier stay empty and the chart shows nothing.
        If RsVs.Rows.Count = 0 Then
            RsVs.Dispose()
            Exit Sub
        End If

        chtVal = New Dictionary(Of String, List(Of String))

        For Each dR As DataRow In RsVs.Rows

            ' One list per series title gets one entry per row, so each list lines up index by
            ' index with SecTxt. Columns that were not selected are absent from the result and are
            ' skipped, so no series is created for them.
            Dim setDat = Sub(title As String, sIvalName As String)

                             ' 선택하지 않은 항목은 조회하지 않았으므로 계열을 만들지 않는다.
                             If Not dR.Table.Columns.Contains(sIvalName) Then Exit Sub
                             'Series Append Text에 사용할 List(Of String)이 없으면 생성
                             If chtVal.ContainsKey(title) = False Then
                                 chtVal(title) = New List(Of String)
                             End If

                             '그래프 데이터
                             If Trim(dR(sIvalName) & "") = "" Then
                                 ' Blank readings are stored as "0" so every row keeps a point;
                                 ' non-blank values have commas removed, for example "1,200"
                                 ' becomes "1200".
                                 chtVal(title).Add(0)
                             Else
                                 chtVal(title).Add(Trim(dR(sIvalName) & "").Replace(",", ""))
                             End If
                         End Sub

            setDat("혈압(고)", "vs_hulap2")
            setDat("혈압(저)", "vs_hulap1")
            setDat("맥박", "vs_maekbak")
            setDat("호흡", "vs_hohup")
            setDat("체온", "vs_cheon")
            setDat("BST", "vs_glucose")
            setDat("InTake", "vs_intake")
            setDat("체중", "vs_weight")
            setDat("Urine", "vs_urine")
            setDat("Stools", "vs_stools")
            setDat("Fluid", "vs_fluids")
            setDat("Blood", "vs_blood")
            setDat("Aspiration", "vs_aspiration")
            setDat("Drainage", "vs_drainage")
            setDat("Vomitus", "vs_vomitus")

            'X축 설정
            Dim sYmd As String = Trim(dR("vs_ymd") & "")
            ' Each X label has three lines: the year, then month-day, then the first four
            ' characters of vs_time as hours and minutes, for example "0930" becomes "09:30".
            Dim sYear As String = Strings.Left(sYmd, 4)
            Dim sMon As String = Mid(sYmd, 5, 2)
            Dim sDay As String = Mid(sYmd, 7, 2)

            Dim stime As String = Trim(dR("vs_time") & "")
            stime = Strings.Left(stime, 2) & ":" & Mid(stime, 3, 2)
            SecTxt.Add(sYear & vbCrLf & sMon & "-" & sDay & vbCrLf & stime)
        Next

        RsVs.Dispose()

        '< ==== 데이터 처리 끝 ==== >

        With chtVital
            .ChartAreas(0).AxisX.MajorGrid.Enabled = False
            .ChartAreas(0).AxisY.MajorGrid.LineColor = System.Drawing.Color.LightBlue
            .ChartAreas(0).AxisY.IsMarginVisible = False

            .ChartAreas(0).AxisY.IntervalAutoMode = CType(-1, IntervalAutoMode)
            .ChartAreas(0).AxisY.IsStartedFromZero = False
            ' NaN bounds let the axis pick its own range from the data, and RecalculateAxesScale
            ' applies it before the series are bound.
            .ChartAreas(0).AxisY.Maximum = Double.NaN
            .ChartAreas(0).AxisY.Minimum = Double.NaN

            .ChartAreas(0).RecalculateAxesScale()

            For Each key As String In chtVal.Keys

                Dim t = chtVal(key)

                'Series Append Text에 사용할 List(Of String)이 있다
                If .Series.IndexOf(key) < 0 Then .Series.Add(key).ChartType = SeriesChartType.Line
                .Series(key).Points.DataBindXY(SecTxt, t)

                '0이면 표시자 ㄴㄴ
                Dim ds As DataPointCollection = .Series(key).Points
                ' Points whose value is 0 (including blank readings) get no value label and are
                ' hidden from the legend; all other points show their value.
                For Each d As DataPoint In ds
                    If d.YValues(0) = 0 Then
                        d.IsValueShownAsLabel = False
                        d.IsVisibleInLegend = False
                    Else
                        d.IsValueShownAsLabel = True
                    End If
                Next

            Next

        End With

    End Sub

    ''' <summary>
    ''' Redraws the chart with the current date range and check boxes.
    ''' </summary>
    Private Sub btnChtSearch_Click(sender As Object, e As EventArgs) Handles btnChtSearch.Click
        VSGraph()
    End Sub

#End Region

    ''' <summary>
    ''' Uses lblDay.Tag as the record date when it holds text, otherwise the admission date. Missing
    ''' patient or missing insert permission shows a message and exits before saving.
    ''' </summary>
    Public Sub mSave(Optional ByVal NotMsg As Boolean = False)
        Dim sYmd As String

        If Trim(_admission.Chart) = "" Then
            Msg("선택된 환자가 없습니다.", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        If Trim(_currentUser.aInsert) <> "1" Then
            Msg(_currentUser.Name & "님은 `입력`권한이 없습니다.!!" & vbCrLf & vbCrLf &
                "권한관리자에게 문의하세요.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        If Trim(lblDay.Tag) <> "" Then
            sYmd = Trim(lblDay.Tag)
        Else
            sYmd = _admission.Ymd
        End If

        If VsSave(sYmd) = True Then
            ToastNotification.Show(sprVital, "저장되었습니다.", eToastPosition.MiddleCenter)

            ' After a successful save, the data view is refreshed from the database.
            mSearch(True) '조회
        End If

        ' EditExists is cleared whether or not VsSave succeeded, but it is not cleared on the two
        ' early exits above.
        EditExists = False
    End Sub


End Class
