Option Explicit On

Imports cspCalculateStructure.clsCalculateStructure
Imports cspCalculateStructure.clsConstants
Imports cspModCommon
Imports cspModCommon.modCommon
Imports cspModCommon.GumjinManager
Imports cspModComSpread.modComSpread
Imports cspModComSpread.SpreadModifier
Imports cspModCommon.ModFromBarrierFreeCert

Partial Public Class JdIbForm
    Inherits System.Windows.Forms.UserControl
    Implements IByEntrySettingsObserver, IPatientListView

    ''' <summary>
    ''' When the active column is tagged 내원사유, the reason cell's Tag holds the last value written to
    ''' jd and its Value holds the current text. Only a difference between the two triggers an
    ''' UPDATE.
    ''' </summary>
    Private Sub SayuSave()
        Dim jdR As JdIbRecord
        Dim v_New As String
        Dim v_Old As String
        Dim mSQL As String
        Dim ShSet As FarPoint.Win.Spread.SheetView        '//Worksheet객체 선언

        ShSet = sprList.ActiveSheet


        If Trim(CStr(ShSet.Columns(ShSet.ActiveColumnIndex).Tag)) = "내원사유" Then
            ' An empty Chart from GetJdR means the row has no patient, so nothing is saved.
            jdR = GetJdR(ShSet.SheetName, ShSet.ActiveRowIndex)
            If jdR.Chart = "" Then
                Exit Sub
            End If

            v_New = Trim(CStr(ShSet.Cells(ShSet.ActiveRowIndex, ShSet.Columns("내원사유").Index).Tag))
            v_Old = Trim(CStr(ShSet.Cells(ShSet.ActiveRowIndex, ShSet.Columns("내원사유").Index).Value))

            ' Comparison is on trimmed text, so edits that only add or remove surrounding spaces
            ' are not saved.
            If v_Old <> v_New Then
                If jdR.Chart = "" Or jdR.Ymd = "" Then
                    Exit Sub
                End If
                ' The row is matched on date, time, chart, jinchal and yuhyung together, so only
                ' the jd row for this visit changes.
                mSQL = "UPDATE jd SET "
                mSQL = mSQL & " jd_sayu = '" & SqlStr(v_Old, 0) & "' "

                mSQL = mSQL + " WHERE jd_ymd = '" & jdR.Ymd & "' "
                mSQL = mSQL & " AND jd_time = '" & jdR.Time & "' "
                mSQL = mSQL & " AND jd_chart = '" & jdR.Chart & "' "
                mSQL = mSQL & " AND jd_jinchal = '" & jdR.Jinchal & "' "
                mSQL = mSQL & " AND jd_yuhyung = '" & jdR.Yuhyung & "' "

                My_EXECUTE(DbConnection, mSQL, WSREC.DBDir)
                ' Copying the saved text into the Tag brings both sides back into step, so a
                ' repeat call with no further edit issues no UPDATE.
                ShSet.Cells(ShSet.ActiveRowIndex, ShSet.Columns("내원사유").Index).Tag = v_Old

            End If
        End If

        ShSet = Nothing
    End Sub

    Private Sub sprList_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprList.ButtonClicked
        Dim jdR As JdIbRecord

        Dim mStr As String
        Dim mStr1 As String

        Dim chartNo As Integer
        Dim yuhyung As String

        Dim ShSet As FarPoint.Win.Spread.SheetView        '//Worksheet객체 선언

        ShSet = sprList.ActiveSheet


        ' The selected tab's Tag decides which table a hold toggle is written to. The clicked
        ' column's Tag picks the action.
        mStr = Trim(CStr(Tab_Main.SelectedTab.Tag))
        mStr1 = Trim(CStr(ShSet.Columns(e.Column).Tag))

        Select Case mStr1
            Case "보"
                If Trim(CStr(ShSet.Columns(e.Column).Tag)) <> "보" Then Exit Select

                jdR = GetJdR(ShSet.SheetName, e.Row)
                If jdR.Chart = "" Then Exit Sub


                ' A ticked 보 cell becomes "1", and anything else becomes "0".
                Dim boryu = CStr(IIf(ShSet.Cells(e.Row, ShSet.Columns("보").Index).Value = True, "1", "0"))
                ' On the 진료 or 전체 tabs the flag goes through BoryuSave. On 완료 it goes through
                ' EndSave, but only when Weibgu is "2". Any other tab ignores the click.
                Select Case mStr
                    Case "진료", "전체"
                        BoryuSave(jdR, boryu)
                    Case "완료"
                        If Public_Main.Weibgu = "2" Then
                            EndSave(jdR, boryu)
                        End If
                    Case Else
                End Select

            Case "바로가기"
                jdR = GetJdR(ShSet.SheetName, e.Row)
                If jdR.Chart = "" Then Exit Sub

                chartNo = jdR.eiAuto

                ' jdEtc23 must convert to an integer, or CInt throws before the screen is opened.
                yuhyung = GumjinYuhyungSeek(CInt(jdR.jdEtc23))

                Call CallLoadPanjeungWait(chartNo, yuhyung)
        End Select

        ShSet = Nothing
    End Sub

    ''' <summary>
    ''' Nothing is written when Ymd is empty, because the monthly table name below is built from it.
    ''' </summary>
    Private Sub BoryuSave(jdR As JdIbRecord, Boryu As String)
        Dim mSQL As String
        Dim mTable As String
        Dim v_CDS As String

        If jdR.Ymd = "" Then Exit Sub

        ' Weibgu "1" writes the flag to jr_etc1 in the monthly table, and "2" writes it to
        ' jd_boryu in jd. Any other value writes nothing.
        Select Case Public_Main.Weibgu
            Case "1"
                ' The table suffix is the first six characters of Ymd, so a Ymd of 12345678
                ' targets JRTABLE followed by 123456.
                mTable = JRTABLE & Strings.Left(jdR.Ymd, 6)

                ' The statement runs against MisDir or JinryoDir, chosen by the Hanbang flag, with
                ' the Saup code appended.
                v_CDS = IIf(Public_Main.Hanbang, WSREC.MisDir, WSREC.JinryoDir) & jdR.Saup
                mSQL = " UPDATE " & mTable & " SET "
                mSQL = mSQL & " jr_etc1 = '" & Boryu & "'"

                mSQL = mSQL & " WHERE jr_saup = '" & jdR.Saup & "' "
                mSQL = mSQL & " AND jr_weibgu = '1' "
                mSQL = mSQL & " AND jr_chart = '" & jdR.Chart & "' "
                mSQL = mSQL & " AND jr_yuhyung = '" & jdR.Yuhyung & "' "
                mSQL = mSQL & " AND jr_ymd = '" & jdR.Ymd & "' "
                ' Rows with jr_dc set to '1' are excluded, so those rows keep their old flag.
                mSQL = mSQL & " AND jr_dc <> '1' "

                My_EXECUTE(DbConnection, mSQL, v_CDS)
            Case "2"
                mSQL = " UPDATE  jd SET "
                mSQL = mSQL & " jd_boryu = '" & Boryu & "'"

                mSQL = mSQL & " WHERE jd_saup = '" & jdR.Saup & "' "
                mSQL = mSQL & " AND jd_chart = '" & jdR.Chart & "' "
                mSQL = mSQL & " AND jd_yuhyung = '" & jdR.Yuhyung & "' "
                mSQL = mSQL & " AND jd_ymd = '" & jdR.Ymd & "' "

                My_EXECUTE(DbConnection, mSQL, WSREC.DBDir)
        End Select
    End Sub

    ''' <summary>
    ''' The same 0 or 1 flag is written to jr_chktime of the weibgu '2' row, matched on jinchal as
    ''' well. Unlike BoryuSave, an empty Ymd is not rejected here.
    ''' </summary>
    Private Sub EndSave(jdR As JdIbRecord, Boryu As String)
        Dim mSQL As String
        Dim mTable As String
        Dim v_CDS As String

        mTable = JRTABLE & Strings.Left(jdR.Ymd, 6)

        v_CDS = IIf(Public_Main.Hanbang, WSREC.MisDir, WSREC.JinryoDir) & jdR.Saup

        mSQL = " UPDATE " & mTable & " SET "
        mSQL = mSQL & " jr_chktime = '" & Boryu & "' "

        mSQL = mSQL & " WHERE jr_saup = '" & jdR.Saup & "' "
        mSQL = mSQL & " AND jr_weibgu = '2' "
        mSQL = mSQL & " AND jr_chart = '" & jdR.Chart & "' "
        mSQL = mSQL & " AND jr_yuhyung = '" & jdR.Yuhyung & "' "
        mSQL = mSQL & " AND jr_jinchal = '" & jdR.Jinchal & "' "
        mSQL = mSQL & " AND jr_ymd = '" & jdR.Ymd & "' "
        mSQL = mSQL & " AND jr_dc <> '1' "

        My_EXECUTE(DbConnection, mSQL, v_CDS)
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Dim mStr As Object

        ' A tick can still arrive after the control is disposed. In that case the timer is
        ' disposed and no alert or search runs.
        If IsDisposed AndAlso Timer1 IsNot Nothing Then
            Timer1.Dispose()
            Exit Sub
        End If

        Call WereSoundAlert()

        ' An automatic refresh through mSearch happens only when Weibgu is "2" and the tab is one
        ' of the four list tabs. The sound alert runs on every tick.
        If CStr(Public_Main.Weibgu) = "2" Then
            mStr = Tab_Main.SelectedTab.Tag
            If mStr = "진료" OrElse mStr = "전체" OrElse mStr = "수납" OrElse mStr = "건강검진" Then
                Call mSearch()
            End If
        End If
    End Sub

    Private Sub sprList_Enter(sender As Object, e As EventArgs) Handles sprList.Enter
        ' While the list has focus it refreshes every 30 seconds, and after focus leaves it
        ' refreshes every 10 seconds.
        Timer1.Interval = 30000
        Timer1.Start()
    End Sub

    Private Sub sprList_Leave(sender As Object, e As EventArgs) Handles sprList.Leave
        Timer1.Interval = 10000
        Timer1.Start()
    End Sub

    ''' <summary>
    ''' SafeBarcode is read as comma-separated fields: an enable flag, the value passed first to the
    ''' printer, and an optional room.
    ''' </summary>
    Private Sub SafeBarCodePrint(jdR As JdIbRecord, idx As String)
        Dim myary() As String
        Dim myS As String
        Dim myRoom As String
        Dim myBarcode As String

        Dim myName As String
        Dim myEtc As String

        myS = "1"
        myRoom = ""

        myS = SafeBarcode
        myary = Split(myS, ",")

        myS = ""

        ' Printing needs the first field to be "Y" in any case and at least two fields. For
        ' example, "Y" alone prints nothing.
        If UCase(myary(0)) <> "Y" Then Exit Sub
        If UBound(myary) < 1 Then Exit Sub

        If UBound(myary) >= 1 Then myS = myary(1)
        ' This is a string comparison, so an empty or "0" second field becomes "1".
        If Trim(myS) < "1" Then myS = "1"

        If UBound(myary) >= 2 Then myRoom = myary(2)

        myName = ""
        myEtc = ""
        myBarcode = ""

        ' The barcode class is loaded by reflection and called late-bound, so a wrong method name
        ' fails only at run time.
        Dim bar As Object = DllReflection("cspChPrint.dll", "clsBarcode")

        ' The barcode is idx followed by the chart number. For example, idx "2" and chart "123"
        ' give "2123".
        myBarcode = idx & jdR.Chart : bar.PatientSafeBarCodePrint(myS, myRoom, myBarcode, myName, myEtc)

        ' When server setting 00/217 evaluates to 2, the same barcode is also sent to
        ' CAPSInterface, labelled 방문자 for idx "2" and 보호자 otherwise.
        If Val(ServerSetupRead("00", "217")) = 2 Then
            CAPSInterface(myBarcode, jdR.Suname & IIf(idx = "2", "방문자", "보호자"), jdR.Teymd, jdR.BsCode)
        End If
    End Sub

    ''' <summary>
    ''' Passes "1", the guardian label in SafeBarCodePrint. The -1 row argument is passed through to
    ''' GetJdR unchanged.
    ''' </summary>
    Private Sub 보호자바코드출력jinryoib_Click(sender As Object, e As EventArgs) Handles 보호자바코드출력jinryoib.Click, 보호자바코드출력_병동.Click
        Dim jdR As JdIbRecord

        jdR = GetJdR(sprList.ActiveSheet.SheetName, -1)
        If jdR.Chart = "" Then Exit Sub

        SafeBarCodePrint(jdR, "1") : Exit Sub
    End Sub

    ''' <summary>
    ''' Passes "2", which SafeBarCodePrint labels 방문자.
    ''' </summary>
    Private Sub 방문자바코드출력jinryoib_Click(sender As Object, e As EventArgs) Handles 방문자바코드출력jinryoib.Click, 방문자바코드출력_병동.Click
        Dim jdR As JdIbRecord

        jdR = GetJdR(sprList.ActiveSheet.SheetName, -1)
        If jdR.Chart = "" Then Exit Sub

        SafeBarCodePrint(jdR, "2") : Exit Sub
    End Sub

    Private Sub 엑셀저장_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 엑셀저장.Click, 엑셀저장JinryoIB.Click, 엑셀저장JinryoWe.Click
        DisplayChartInfoService.Create(Me).Display(True)
        SaveExcel("리스트 저장", sprList, True)
    End Sub


    ''' <summary>
    ''' One bold font is shared by every marked stay-over cell and is created on first use. It is
    ''' released when the control is disposed, because the cells only hold a reference to it.
    ''' </summary>
    Private _stayOverBoldFont As Font

    Private Sub JdIbForm_StayOverFontDisposed(sender As Object, e As EventArgs) Handles MyBase.Disposed
        If _stayOverBoldFont IsNot Nothing Then _stayOverBoldFont.Dispose()
        _stayOverBoldFont = Nothing
    End Sub

    '// 외박자 명단
    Private Sub StayOverListLoad()
        '타이틀에 외박명단
        Dim ShSet As FarPoint.Win.Spread.SheetView        '//Worksheet객체 선언

        ' Marks run only for Weibgu "1", only when rows exist, and only when the sheet has a 외박
        ' column.
        ShSet = sprList.ActiveSheet

        If WeibguCode <> "1" Or ShSet.RowCount = 0 Then Exit Sub

        Dim column As FarPoint.Win.Spread.Column = ShSet.Columns("외박")
        If column Is Nothing Then Exit Sub
        Dim symd As String = Format(Public_Main.Schedule, "yyyyMMdd")
        Dim schTime As String
        Dim nowYmd = Format(DateTime.Now, "yyyyMMdd")
        ' The cut-off time depends on how the schedule date compares with today. A past date uses
        ' 235959, a future date uses 000000, and today uses the current time.
        Dim scheduleStartDayCompare = nowYmd.CompareTo(symd)
        If scheduleStartDayCompare > 0 Then
            schTime = "235959"
        ElseIf scheduleStartDayCompare < 0 Then
            schTime = "000000"
        Else
            schTime = Format(DateTime.Now, "HHmmss")
        End If
        ' The cut-off joins a yyyyMMdd date and an HHmmss time into 14 characters. Later
        ' comparisons are plain string comparisons, so sol_stime must also be six digits.
        Dim now = symd & schTime
        Dim stayOverListDict = New Dictionary(Of String, StayOverListModel)
        ' The filter keeps entries whose period covers the schedule date and whose sol_check is
        ' not '1'.
        Dim stayOverList = StayOverListData.GetList("sol_index, sol_chart, sol_symd, sol_stime, sol_eymd, sol_etime ",
                                             $"
                AND sol_symd <= '{symd}' 
                AND sol_eymd >= '{symd}' 
                AND sol_rymd > '90000000'
                AND sol_check <> '1' ")
        If stayOverList.Count > 0 Then
            For Each stayOver As StayOverListModel In stayOverList
                ' An entry counts only once it has started by the cut-off. For a schedule date of
                ' today at 101500, an entry starting at 120000 is not shown yet.
                If (stayOver.symd & stayOver.stime) <= now Then
                    ' If a chart has several entries, the first one returned is kept.
                    If Not (stayOverListDict.Keys.Contains(stayOver.chart)) Then
                        stayOverListDict.Add(stayOver.chart, stayOver)
                    End If
                End If
            Next
        End If

        If _stayOverBoldFont Is Nothing Then _stayOverBoldFont = New Font(sprList.Font, FontStyle.Bold)
        Dim obj = _stayOverBoldFont
        ' The whole column is cleared first so that patients who are no longer away lose their
        ' earlier mark.
        ShSet.Cells(0, column.Index, ShSet.RowCount - 1, column.Index).Value = Nothing
        ShSet.Cells(0, column.Index, ShSet.RowCount - 1, column.Index).Tag = Nothing
        For i As Integer = 0 To ShSet.RowCount - 1
            Dim chartNo As String = Trim(CStr(ShSet.Cells(i, ShSet.Columns("차트번호").Index).Value))
            Dim Chart As StayOverListModel = New StayOverListModel
            If stayOverListDict.TryGetValue(chartNo, Chart) Then
                ShSet.Cells(i, column.Index).Tag = Chart
                ' An index of "1" shows 외박 and any other index shows 외출, each in its own color.
                ' The model is kept in the Tag.
                ShSet.Cells(i, column.Index).Value = If(Chart.index = "1", "외박", "외출")
                ShSet.Cells(i, column.Index).ForeColor = If(Chart.index = "1", Color.FromArgb(255, 50, 150), Color.FromArgb(255, 50, 255))
                ShSet.Cells(i, column.Index).Font = obj
            End If
        Next

        ShSet = Nothing
    End Sub
    Private Sub TimerStay_Tick(sender As Object, e As EventArgs) Handles TimerStay.Tick
        ' Each tick rebuilds the marks, so they follow the clock without a new search.
        StayOverListLoad()
    End Sub

    Private Sub 격리강박등록_Click(sender As Object, e As EventArgs) Handles 격리강박등록.Click
        Dim symd = Format(Public_Main.Schedule, "yyyyMMdd")
        RestraintLoad(symd)
    End Sub

    Private Sub 격리강박등록JinryoIb_Click(sender As Object, e As EventArgs) Handles 격리강박등록JinryoIb.Click
        Dim symd As String = Format(Public_Main.Schedule, "yyyyMMdd")
        RestraintLoad(symd)
    End Sub

    Private Sub 특정기간등록_Click(sender As Object, e As EventArgs) Handles 특정기간등록.Click
        specifyPeriod()
    End Sub

    Public ReadOnly Property ChartDate As String Implements IPatientListView.Ymd
        Get
            ' When Public_Main is Nothing, the property returns Nothing instead of a date.
            Dim value = DirectCast(Public_Main, IPublicMainSchedule)
            If value Is Nothing Then Return Nothing
            Return value.ScheduleX.ToString("yyyyMMdd")
        End Get
    End Property

    Public ReadOnly Property Jinchal As String Implements IPatientListView.Jinchal
        Get
            Return PublicMain.JinchalX
        End Get
    End Property

    Public ReadOnly Property IsNewByEntry As Boolean Implements IPatientListView.IsNewByEntry
        Get
            Return Me.NewBs
        End Get
    End Property

    Public ReadOnly Property ActiveSheetName As String Implements IPatientListView.ActiveSheetName
        Get
            Return sprList.ActiveSheet.SheetName
        End Get
    End Property

    Public ReadOnly Property IsSearched As Boolean Implements IPatientListView.IsSearched
        Get
            Return Me._isSearched
        End Get
    End Property

    Public Sub DisplayChartInfoFixedForm(row As Integer, ffGubun As String, grade As String, foreColor As Color, _
                                                   dte As Date, writeDate As Date, writeDay As Integer, prev6MonthDays As Integer, toolTip As String) Implements IPatientListView.DisplayChartInfoFixedForm
        Dim ShSet = sprList.ActiveSheet
        ' ffGubun must name a column on the active sheet. The tooltip text is kept in that cell's
        ' Tag.
        Dim co = ShSet.Cells(row, ShSet.Columns(ffGubun).Index)
        co.Value = grade : co.ForeColor = foreColor : co.Tag = toolTip

        ' Cases are checked in order, so the darker color wins once writeDay reaches
        ' prev6MonthDays. For example, with 180 the value 185 is darker, 175 is lighter, and 170
        ' keeps its background.
        If ffGubun = "MMSE" Then
            Select Case writeDay
                Case Is >= prev6MonthDays
                    co.BackColor = Color.FromArgb(255, 165, 165)
                Case Is >= prev6MonthDays - 7
                    co.BackColor = Color.FromArgb(255, 200, 200)
            End Select
        End If
    End Sub

    Public Function GetDispChartInfoList(dispAll As Boolean) As List(Of JdIbRecord) Implements IPatientListView.GetDispChartInfoList
        Dim ShSet = sprList.ActiveSheet

        Dim list As New List(Of JdIbRecord)

        If ShSet.RowCount = 0 Then Return list

        Dim k, m As Integer

        ' With dispAll False, only rows in the current viewport are collected, which lets visible
        ' rows be filled in first.
        m = If(dispAll, 0, sprList.GetViewportTopRow(0))
        k = If(dispAll, ShSet.RowCount - 1, sprList.GetViewportBottomRow(0))

        ' The bottom index is clamped so the loop never reads past the last row.
        k = If(k >= ShSet.RowCount, ShSet.RowCount - 1, k)

        For i As Integer = m To k
            If ShSet.Rows(i).Visible = False Then Continue For
            Dim jdR = GetJdR(ShSet.SheetName, i)
            ' Rows that are hidden, have no chart, or are already marked loaded are skipped.
            ' DisplayChartInfoLoaded sets that mark, so each row is returned only until it is
            ' filled.
            If jdR.Chart = "" OrElse jdR.IsLoaded = True Then Continue For

            ' The row index is stored in the record, and the Display methods later use it to find
            ' the cell.
            jdR.Row = i
            list.Add(jdR)
        Next i

        Return list
    End Function

    Public Sub DisplayTabletPatientKind(row As Integer, isFirstChartExists As Boolean, isProgressExists As Boolean) Implements IPatientListView.DisplayTabletPatientKind
        Dim ShSet = sprList.ActiveSheet
        ' A true flag shows ▣ and a false flag clears the cell.
        Dim B = Function(ok As Boolean) If(ok, "▣", "")
        CellX(ShSet, row, "초진(T)").Value = B(isFirstChartExists)
        CellX(ShSet, row, "경과(T)").Value = B(isProgressExists)
    End Sub

    Public Sub DisplayChartInfoBohun(row As Integer, bohun As String) Implements IPatientListView.DisplayChartInfoBohun
        CellX(sprList.ActiveSheet, row, "보훈").Value = bohun
    End Sub
    '=========================================================================
    ' 2014/7/21 PRN, 미변경인슐린
    Public Sub DisplayChartInfoOdr(row As Integer, prnChecked As Boolean, insulinChecked As Boolean) Implements IPatientListView.DisplayChartInfoOdr
        Dim ShSet = sprList.ActiveSheet
        ShSet.Cells(row, ShSet.Columns("PRN").Index).Value = prnChecked
        ShSet.Cells(row, ShSet.Columns("인슐린").Index).Value = insulinChecked
    End Sub

    Public Sub DisplayChartInfoSjc(row As Integer, jc As String) Implements IPatientListView.DisplayChartInfoSjc
        Dim ShSet = sprList.ActiveSheet
        ShSet.Cells(row, ShSet.Columns("화재대피유형").Index).Value = jc
    End Sub

    Public Sub DisplayChartInfoSjc4(row As Integer, jc As String) Implements IPatientListView.DisplayChartInfoSjc4
        Dim ShSet = sprList.ActiveSheet
        ' An empty grade leaves the cell as it was. Otherwise 등급 is appended, so "3" becomes
        ' "3등급".
        If jc <> "" Then
            ShSet.Cells(row, ShSet.Columns("장기요양등급").Index).Value = jc & "등급"
        End If
    End Sub

    Public Sub DisplayChartInfoAddOrder(row As Integer, color As Color, Optional dcExist As Boolean = False) Implements IPatientListView.DisplayChartInfoAddOrder
        Dim ShSet = sprList.ActiveSheet
        ' When dcExist is set, columns 2 and 3 turn orange and columns 4 to the end turn yellow,
        ' while columns 0 and 1 keep their colors. Otherwise the whole row takes the given color.
        If dcExist Then
            For i = 2 To 3 : CellX(ShSet, row, i).BackColor = Color.FromArgb(255, 189, 69) : Next
            For k = 4 To ShSet.Columns.Count - 1 : CellX(ShSet, row, k).BackColor = Color.Yellow : Next

        Else
            ShSet.Rows(row).BackColor = color
        End If
    End Sub

    Public Sub DisplayChartInfoPState(row As Integer, jdR As JdIbRecord) Implements IPatientListView.DisplayChartInfoPState
        Dim ShSet = sprList.ActiveSheet
        ' The cells are located through jdR.Row, not the row argument.
        DisplayPStatesOnCell(jdR.Row, jdR)

        Dim jdIbObject = CellX(ShSet, jdR.Row, "차트번호").Tag
        ' The chart-number Tag can hold either type. A JdIbRecord is replaced by the new record,
        ' while a JdIbModel keeps its object and receives the ten state values.
        If jdIbObject?.GetType Is GetType(JdIbRecord) Then
            CellX(ShSet, jdR.Row, "차트번호").Tag = jdR
        ElseIf jdIbObject?.GetType Is GetType(JdIbModel) Then
            Dim jdM = CType(jdIbObject, JdIbModel)
            jdM.PState1 = jdR.pState1
            jdM.PState2 = jdR.pState2
            jdM.PState3 = jdR.pState3
            jdM.PState4 = jdR.pState4
            jdM.PState5 = jdR.pState5
            jdM.PState6 = jdR.pState6
            jdM.PState7 = jdR.pState7
            jdM.PState8 = jdR.pState8
            jdM.PState9 = jdR.pState9
            jdM.PState10 = jdR.pState10
        End If
    End Sub

    Public Sub DisplayChartInfoLoaded(row As Integer) Implements IPatientListView.DisplayChartInfoLoaded
        With sprList.ActiveSheet
            Dim captionObject = .Cells(row, .Columns("차트번호").Index).Tag
            If captionObject?.GetType Is GetType(JdIbRecord) Then
                ' The record is read from the Tag, marked as loaded, and then stored back, so
                ' later calls to GetDispChartInfoList skip this row.
                Dim jdR = CType(.Cells(row, .Columns("차트번호").Index).Tag, JdIbRecord)
                jdR.IsLoaded = True
                .Cells(row, .Columns("차트번호").Index).Tag = jdR
            ElseIf captionObject?.GetType Is GetType(JdIbModel) Then
                CType(captionObject, JdIbModel).IsLoaded = True
            End If
        End With
    End Sub

    Public Sub SetSpreadSuspendLayout(bool As Boolean) Implements IPatientListView.SetSpreadSuspendLayout
        ' True suspends layout and False resumes it, so callers need to pair the two calls around
        ' a batch of updates.
        If (bool) Then
            sprList.SuspendLayout()
        Else
            sprList.ResumeLayout()
        End If
    End Sub

    ''' <summary> 당일에 처방된 약,침,뜸,부항,추나,일반물리,외용약 있는지 조회 </summary>
    Public Sub DisplayChartInfoHanbang(row As Integer, jys As List(Of jyRecord)) Implements IPatientListView.DisplayChartInfoHanbang
        Dim ShSet = sprList.ActiveSheet
        ' 한방 is ticked when any record exists. 투약 and 시술 are ticked only for records whose hCode
        ' is "03" or "04" respectively.
        CellX(ShSet, row, "한방").Value = jys.Count > 0

        ' 약
        CellX(ShSet, row, "투약").Value = jys.Exists(Function(x) x.hCode = "03")
        ' 시술
        CellX(ShSet, row, "시술").Value = jys.Exists(Function(x) x.hCode = "04")
    End Sub 'DisplayChartInfoHanbang

End Class
