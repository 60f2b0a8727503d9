Option Strict Off
Option Explicit On
Imports cspModCommon
Imports cspModComSpread
Imports FarPoint.Win.Spread
Imports ComPublic.Models

Partial Public Class JdIbForm
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Handles every click on sprList. The result depends on the mouse button, on whether a header
    ''' was hit, on PgName, and on Part (the trimmed Tag of the selected Tab_Main tab). A
    ''' right-click on a data cell first sets the visibility of every context-menu item and then
    ''' shows at most one menu. A left-click changes the active sheet's selection and edit mode,
    ''' depending on the clicked column's Tag.
    ''' </summary>
    Private Sub sprList1_CellClick(sender As Object, e As CellClickEventArgs) Handles sprList.CellClick
        Dim Part As String

        Part = Trim(Tab_Main.SelectedTab.Tag)   '전체,진료,수납,완료,검안실
        ' Non-short-circuit And evaluates all three tests. The column-setting menu opens only when
        ' the click reports both a column header and a row header, which is the corner cell.
        If e.Button = MouseButtons.Right And e.ColumnHeader = True And e.RowHeader = True Then
            ctmsSpreadColumnSetting.Show(Cursor.Position)

        Else
            ' Everything below runs only for clicks on data cells or row headers. A column-header
            ' click outside the corner does nothing.
            If e.ColumnHeader = False Then

                If e.Button = System.Windows.Forms.MouseButtons.Right Then
                    '2023-02-02  마우스오른쪽 클릭시 ActiveCell 셋팅
                    modComSpread.SetActiveCell_RClick(sprList, e)

                    ' 병동Able needs three things: the first comma-separated field of SafeBarcode
                    ' equals "Y" in any letter case, WeibguCode is "1", and PgName does not end in
                    ' "처방등록". For example, "y,N" passes the first test because of UCase. A
                    ' SafeBarcode with no comma is compared whole.
                    Dim 병동Able As Boolean        ' 바코드 활성화 여부
                    Dim 열람요청Able As Boolean    ' 열람요청 활성화 여부

                    병동Able = IIf(UCase(Split(SafeBarcode, ",")(0)) = "Y" And WeibguCode = "1" And Strings.Right(PgName, 4) <> "처방등록", True, False)
                    열람요청Able = modCommon.WSREC.UseReading And CurrentUser.ReadingAuth <> "9" And Strings.Right(PgName, 4) <> "처방등록"

                    열람요청sep_병동.Visible = 열람요청Able
                    열람요청sep_진료외래.Visible = 열람요청Able
                    열람요청sep_진료입원.Visible = 열람요청Able
                    열람요청_병동.Visible = 열람요청Able
                    열람요청_진료외래.Visible = 열람요청Able
                    열람요청_진료입원.Visible = 열람요청Able

                    문자전송_병동.Visible = modCommon.WSREC.UseSmsItinT
                    문자전송_진료외래.Visible = modCommon.WSREC.UseSmsItinT
                    문자전송_진료입원.Visible = modCommon.WSREC.UseSmsItinT

                    ' The separators follow the same flag as their menu items, so a menu never
                    ' shows a separator without its SMS item.
                    tss문자전송_병동.Visible = modCommon.WSREC.UseSmsItinT
                    tss문자전송_진료외래.Visible = modCommon.WSREC.UseSmsItinT
                    tss문자전송_진료입원.Visible = modCommon.WSREC.UseSmsItinT

                    '2024-09-13  안검사항목을 진료실 전용 우클릭 메뉴에서 수정가능하게 변경
                    Dim ableOptometry = Strings.Right(PgName, 3) = "진료실" AndAlso UseOptometry
                    안검사항목변경JinryoWe.Visible = ableOptometry
                    ' The eye-exam item is offered only on pages whose name ends in "진료실" and only
                    ' when UseOptometry is set.
                    ctms_optometry_안검사항목변경.Visible = ableOptometry
                    '2023-10-19  바코드출력 모듈 변경
                    환자바코드출력jinryoib.Visible = modCommon.WSREC.UsePatientBarcodePrint
                    환자바코드출력JinWe.Visible = modCommon.WSREC.UsePatientBarcodePrint
                    환자바코드출력_병동.Visible = modCommon.WSREC.UsePatientBarcodePrint
                    ' The patient-barcode items follow UsePatientBarcodePrint, but the guardian
                    ' and visitor items follow 병동Able. So a patient barcode item can appear
                    ' without the other two.
                    sep바코드_병동.Visible = 병동Able
                    보호자바코드출력_병동.Visible = 병동Able
                    방문자바코드출력_병동.Visible = 병동Able


                    sep바코드Jinryoib.Visible = 병동Able
                    보호자바코드출력jinryoib.Visible = 병동Able
                    방문자바코드출력jinryoib.Visible = 병동Able

                    '2024-09-12  환자인계 병동 퇴원진행 설정여부 로직 추가
                    퇴원등록Jinryo.Visible = Not modCommon.BaseListR.병동.병동부터퇴원진행
                    퇴원등록BDList.Visible = modCommon.BaseListR.병동.병동부터퇴원진행

                    ' Both name-band settings must be true before either name-band item is shown.
                    tss네임밴드출력.Visible = modCommon.WSREC.nameBand_use AndAlso modCommon.WSREC.nameBand_useWere
                    네임밴드출력JinryoWe.Visible = modCommon.WSREC.nameBand_use AndAlso modCommon.WSREC.nameBand_useWere

                    처방전출력JinryoWe.Visible = Not Public_Main.Hanbang

                    ' This block is skipped for "병동기록지". On that page the items set here keep
                    ' whatever visibility they had from the previous right-click.
                    If PgName <> "병동기록지" Then
                        타과선택jinryoIb.Visible = Public_Main.PJINCHAL <> "" AndAlso modCommon.BaseListR.진료실.타과선택 AndAlso Strings.Right(PgName, 3) = "진료실"

                        Dim nNowSel As Boolean

                        ' Like is used without wildcards, so it acts as an equality test. nNowSel
                        ' is true only on pages ending in "진료실" while Part is "진료", "전체" or "완료".
                        nNowSel = Strings.Right(PgName, 3) = "진료실" AndAlso (Part Like "진료" Or Part Like "전체" Or Part Like "완료")

                        Dim jdr As JdIbRecord
                        ' Reads the record of the clicked row, so the report and discharge-cleanup
                        ' items reflect that row. The menu handlers below call GetJdR with -1
                        ' instead of a row number.
                        jdr = GetJdR(sprList.ActiveSheet.SheetName, e.Row)
                        Consultation_we.Visible = nNowSel
                        Report_we.Visible = (jdr.Consult = "1")
                        퇴원자료정리JinryoIb.Visible = CurrentUser.Part = "9" AndAlso jdr.Teymd = ChartDate
                    End If

                    ' Chooses which menu to show. A PgName not listed here shows no menu, although
                    ' the visibilities above have already been changed.
                    Select Case PgName
                        Case "병동등록"

                            Select Case Part
                                ' These four tabs share one menu. Its prescription-barcode and
                                ' controlled-drug items are hidden whenever Public_Main.Hanbang is
                                ' set.
                                Case "LIST", "PICKUP", "ACTING", "END" '재원환자/금일등록자/금일퇴원/병동도착예정환자
                                    If Public_Main.Hanbang Then
                                        sep처방바코드.Visible = False
                                        마약향정출력.Visible = False
                                        격리강박등록.Visible = False
                                    Else
                                        sep처방바코드.Visible = True
                                        마약향정출력.Visible = True
                                        격리강박등록.Visible = modCommon.WSREC.Setup191 = "3"
                                    End If

                                    ctms_BDList.Show(Cursor.Position)

                                Case "DC리스트"
                                    ctms_DCList.Show(Cursor.Position)

                                ' The CONSULT tab has no menu on this page, so the right-click
                                ' shows nothing.
                                Case "CONSULT"

                                Case "퇴원예정환자"
                                    ctms_Tewon.Show(Cursor.Position)
                                Case "퇴원완료환자"

                                    ctms_TewonComp.Show(Cursor.Position)

                            End Select
                        ' Cases are evaluated in the order given. A page reaches this branch only
                        ' by exact name match.
                        Case "진료실", "한방진료실", "수납등록", "한방수납등록", "처방등록", "한방처방등록"  '한방처방전출력 : 2014년07월13일
                            '금일진료, 전체, 금일수납, 금일완료

                            If WeibguCode = "1" Then

                                Select Case Part
                                    Case "진료", "수납", "전체", "완료"

                                        '-------------------------------------------------
                                        '   2021-12-23
                                        '   코로나 노쇼감소 지원금 관련
                                        '   코로나19국비지원등록 메뉴
                                        '-------------------------------------------------
                                        코로나19국비지원등록.Visible = PgName = "진료실" Or PgName = "수납등록"

                                        ' Only the first character of setup value "0002"/"125" is
                                        ' tested. This method only ever hides these two items, so
                                        ' re-showing them depends on code outside this handler.
                                        If (Strings.Left(clientSetupRead("0002", "125"), 1) <> "Y") Then
                                            sepNameBand.Visible = False
                                            네임밴드출력JinryoIb.Visible = False
                                        End If

                                        격리강박등록JinryoIb.Visible = Public_Main.Hanbang = False AndAlso Strings.Right(PgName, 4) <> "처방등록" AndAlso modCommon.WSREC.Setup191 = "3"

                                        ' The inpatient treatment menu is shown after all of its
                                        ' item visibilities are set, so it opens in its final
                                        ' state.
                                        TreatmentContextMenu.Show(Cursor.Position)

                                    Case "CONSULT"
                                        ctms_Consult.Show(Cursor.Position)

                                End Select
                            Else
                                ' Path for WeibguCode other than "1" on the 진료, 전체 and 수납 tabs.
                                ' Both transfer and completion-cancel items are reset before one
                                ' of the two cancel items is picked.
                                If Part = "진료" OrElse Part = "전체" OrElse Part = "수납" Then
                                    진료대기로전송_we.Visible = False
                                    완료취소JinryoWe.Visible = False

                                    ' Other pages on this path, such as "처방등록", show no menu.
                                    Select Case PgName


                                        Case "진료실", "한방진료실"

                                            접수취소_we.Visible = True
                                            수납취소_we.Visible = False
                                            ReceptionContextMenu.Show(Cursor.Position)

                                            ' 검진대상자정보JinryoWe is only ever set visible here. It is
                                            ' never hidden by this handler.
                                            If PgName = "진료실" AndAlso modCommon.BaseListR.검진실.검진사용 Then
                                                검진대상자정보JinryoWe.Visible = True
                                            End If

                                        Case "수납등록", "한방수납등록"
                                            접수취소_we.Visible = False
                                            수납취소_we.Visible = True
                                            ReceptionContextMenu.Show(Cursor.Position)
                                    End Select
                                Else '외래진료 Weibgu = 2
                                    ' Tabs other than 진료, 전체 and 수납 on the WeibguCode-not-"1"
                                    ' path.
                                    Select Case Part
                                        Case "완료"
                                            진료대기로전송_we.Visible = Not IsSunap And Part = "완료"
                                            접수취소_we.Visible = False
                                            수납취소_we.Visible = False

                                            ' The clicked cell's ForeColor controls the
                                            ' completion-cancel item. It can appear only on
                                            ' Magenta cells, and only when IsSunap is set, the
                                            ' closing option is in use, and CurrentUser.Part trims
                                            ' to "9".
                                            If sprList.ActiveSheet.Cells(e.Row, e.Column).ForeColor = Color.Magenta Then
                                                완료취소JinryoWe.Visible = IsSunap And modCommon.BaseListR.외래수납마감.사용 And Trim(CurrentUser.Part) = "9" And Part = "완료"
                                            Else
                                                완료취소JinryoWe.Visible = False
                                            End If

                                            ReceptionContextMenu.Show(Cursor.Position)

                                        Case "검안실"
                                            ' Uses MousePosition rather than Cursor.Position. Both
                                            ' are screen coordinates, so the menu opens at the
                                            ' pointer.
                                            ctms_optometry.Show(MousePosition)

                                        Case "건강검진"
                                            '수검예약, 센터연결
                                            If modCommon.BaseListR.검진실.검진사용 Then
                                                ctms_Gumjin.Show(Cursor.Position)
                                            End If

                                        ' Any other tab ends the handler without showing a menu.
                                        Case Else
                                            Exit Sub

                                    End Select
                                End If
                            End If

                    End Select
                ElseIf e.Button = MouseButtons.Left Then
                    ' On a left-click, the clicked column's Tag decides whether the sheet edits in
                    ' place or selects rows.
                    With sprList.ActiveSheet
                        Select Case PgName
                            Case "병동등록"

                                Select Case Part
                                    Case "LIST", "CONSULT"
                                        ' On the LIST and CONSULT tabs, ExtendedSelect lets
                                        ' several rows be selected. The batch nursing-record
                                        ' handler reads that multi-row selection.
                                        .OperationMode = OperationMode.ExtendedSelect
                                End Select
                            Case "진료실", "한방진료실", "수납등록", "한방수납등록"
                                Dim columnTag As String

                                columnTag = Trim(.Columns(e.Column).Tag)

                                Select Case Trim(.Columns(e.Column).Tag)

                                    ' On the 완료 tab a click here changes nothing. On the other
                                    ' tabs the sheet enters permanent edit mode so this column can
                                    ' be typed into.
                                    Case "내원사유"

                                        If Part = "완료" Then '2016-01-19
                                        Else
                                            sprList.EditModePermanent = True
                                            .OperationMode = OperationMode.Normal
                                        End If

                                    ' The 보 column switches the sheet to normal, non-permanent
                                    ' editing, and its lock state is then decided per cell.
                                    Case "보" '20120227 진료실/수납등록->보 열이 있으면 열을 클릭하여 값변경
                                        sprList.EditModePermanent = False
                                        .OperationMode = OperationMode.Normal
                                        '진료실탭에서 금일진료 환자리스트에서 보열(No.27)을 클릭했을때만 
                                        '보열(No.27) Changing 모드로 사용가능하고 완료된 환자는 readonly
                                        If (Part = "진료" Or Part = "전체" Or Part = "수납") _
                                           Or (Part = "완료" And Public_Main.Weibgu = "2") Then
                                            ' The lock follows Public_Main.Weibgu, not WeibguCode.
                                            ' For example, with Weibgu "2" on 완료 the cell stays
                                            ' editable, while with Weibgu "1" on 진료 it is locked.
                                            .Cells(e.Row, e.Column).Locked = (Public_Main.Weibgu = "1")
                                        Else
                                            .Cells(e.Row, e.Column).Locked = True
                                        End If

                                    Case "바로가기"
                                        sprList.EditModePermanent = False
                                        .OperationMode = OperationMode.Normal
                                    ' Any other column returns the sheet to extended row selection
                                    ' without edit mode.
                                    Case Else
                                        sprList.EditModePermanent = False
                                        .OperationMode = OperationMode.ExtendedSelect
                                End Select
                        End Select
                    End With
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Always reads from the LIST sheet. An empty Chart means no usable row, so nothing opens.
    ''' </summary>
    Private Sub 처방바코드출력_Click(sender As Object, e As EventArgs) Handles 처방바코드출력.Click
        Dim jdr As JdIbRecord

        jdr = GetJdR("LIST", -1)

        If jdr.Chart <> "" Then
            FormManager.Show처방바코드출력(CurrentUser, jdr.Chart, "1", Public_Main.Hanbang, "")
        End If

    End Sub
    '2023-10-23  일괄간호기록입력 로직 수정
    Private Sub 일괄간호기록입력_Click(sender As Object, e As EventArgs) Handles 일괄간호기록입력.Click
        ' Works on the LIST sheet even when another sheet is active.
        With sprList.Sheets("LIST") '2024-08-30
            '[2023-12-26] 병동LIST탭 날짜가 예약일로 되어있어서 심사일이나 다른 날짜에 들어가는거 방지
            Dim fm As New FormContext(Nothing) With {
                    .Owner = Me,
                    .Name = Format(CDate(Public_Main.Schedule), "yyyyMMdd")
                }

            ' The delegate is bound to fm.WriteNursingRecord, and each call passes one row index.
            ' The FormContext name carries Public_Main.Schedule formatted as yyyyMMdd, which fixes
            ' the record date.
            Dim Runprg As New RowFunc(Of Integer, Boolean)(AddressOf fm.WriteNursingRecord)

            ' Batch mode starts when there are several selection ranges, or one range spanning
            ' more than one row. For example, a single 3-row range loops over every row and writes
            ' for the visible ones selected in the active column. Hidden rows are skipped.
            ' Otherwise only the active row is written.
            If .SelectionCount > 0 AndAlso (.SelectionCount > 1 Or .GetSelection(0).RowCount > 1) Then
                For i As Integer = 0 To .RowCount - 1
                    If .Rows(i).Visible AndAlso .IsSelected(i, .ActiveColumnIndex) Then
                        Runprg(i)
                    End If
                Next
            Else
                Runprg(.ActiveRowIndex)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Registers a discharge with the cancel flag False.
    ''' </summary>
    Private Sub 퇴원등록ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 퇴원등록BDList.Click
        DischargePatient(False)
    End Sub

    Private Sub 퇴원등록_Click(sender As Object, e As EventArgs) Handles 퇴원등록.Click, 퇴원등록취소.Click
        ' The sender is matched by Name, so only the cancel item passes True. The late-bound
        ' sender.Name relies on Option Strict Off.
        DischargePatient(sender.Name = 퇴원등록취소.Name)
    End Sub

    ''' <summary>
    ''' Undoes a planned discharge in a fixed order: the jsd row is deleted, the it row's discharge
    ''' fields are reset, the ich row is reset, and finally the EMR summary and sheets are
    ''' refreshed.
    ''' </summary>
    Private Sub 퇴원예정삭제ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 퇴원예정삭제ToolStripMenuItem.Click
        Dim jdr As JdIbRecord
        Dim sSQL As String
        Dim sDate As String

        ' An empty sheet name is passed here. An empty Chart in the result skips all updates.
        jdr = GetJdR("", -1)

        If jdr.Chart <> "" Then
            sSQL = ""
            ' sDate is the schedule date. It limits the ich reset to a discharge planned for that
            ' day.
            sDate = Format(Public_Main.Schedule, "yyyyMMdd")

            jsdDel(jdr)

            ' Clears the discharge fields of the it row matching chart, admission date and
            ' department.
            sSQL = sSQL & String.Format(" UPDATE it SET it_tedaegi = '0' , it_etc17 = '', it_gubun = '0', it_teymd = '', it_incert = '', it_upcert = '' 
             WHERE it_chart = '{0}' AND it_ibymd = '{1}' AND it_jinchal = '{2}' ", jdr.Chart, jdr.Ibymd, jdr.Jinchal)
            My_EXECUTE(modCommon.DbConnection, sSQL, "")

            '입퇴원기록부에서 퇴원예정시 하나만 삭제되게 변경 /20100406
            sSQL = String.Format(" UPDATE ich SET ch_endymd = '', ch_gubun = '0'  
            WHERE ch_chart = '{0}' AND ch_ibymd = '{1}' AND ch_endymd = '{2}' AND ch_gubun = '2' ", jdr.Chart, jdr.Ibymd, sDate)
            ' Only ich rows with ch_gubun '2' and ch_endymd equal to sDate are reset. Records
            ' planned for other dates stay unchanged.
            My_EXECUTE(modCommon.DbConnection, sSQL, "")

            ' After the updates, the EMR discharge-summary state for the selected department is
            ' recalculated, then the sheets are reloaded for this chart.
            EMRByEnty_Sum(sDate, Public_Main.com_Jinchal.SelectedValue) '2024-07-11  EMR 퇴원요약서 작성완료 로직 추가 
            DisplayPatientsInSheets(jdr.Chart, "", "")
        End If

    End Sub

    ''' <summary>
    ''' Deletes the jsd rows matching five fields of the record: chart, jsd date, jsd time, Yuhyung
    ''' and Jinchal. Unlike the other updates in this file, it passes WSREC.DBDir as the third
    ''' argument.
    ''' </summary>
    Private Sub jsdDel(jdR As JdIbRecord)
        Dim sSQL As String
        sSQL = String.Format(" DELETE FROM jsd 
             WHERE jsd_chart = '{0}'
             AND jsd_ymd = '{1}' 
             AND jsd_time = '{2}'
             AND jsd_yuhyung = '{3}'
             AND jsd_jinchal = '{4}' ", jdR.Chart, jdR.jsdYmd, jdR.jsdTime, jdR.Yuhyung, jdR.Jinchal)
        My_EXECUTE(modCommon.DbConnection, sSQL, modCommon.WSREC.DBDir)
    End Sub

    Private Sub 특정기간등록Jinryoib_Click(sender As Object, e As EventArgs) Handles 특정기간등록Jinryoib.Click
        specifyPeriod()
    End Sub

    Private Sub 네임밴드출력JinryoIb_Click(sender As Object, e As EventArgs) Handles 네임밴드출력JinryoIb.Click
        Dim jdr As JdIbRecord

        ' Uses the active sheet's current record. Nothing prints when Chart is empty.
        jdr = GetJdR(sprList.ActiveSheet.SheetName, -1)

        If jdr.Chart <> "" Then
            NameBandPrint(jdr)
        End If
    End Sub

    '환자 바코드 출력 /2018-04-04 ============================================================================================
    Private Sub 환자바코드출력jinryoib_Click(sender As Object, e As EventArgs) Handles 환자바코드출력jinryoib.Click, 환자바코드출력_병동.Click, 환자바코드출력JinWe.Click
        Dim jdr As JdIbRecord

        jdr = GetJdR(sprList.ActiveSheet.SheetName, -1)
        If jdr.Chart <> "" Then
            ' The fourth argument is always the inverse of PBarcodeMsg.
            If Not modCommon.WSREC.PBarcodeMsg Then
                modCommon.Ref.CspModCommon.PatientBarCode(jdr.Chart, jdr.Suname, jdr.BsCode, True)
            Else
                modCommon.Ref.CspModCommon.PatientBarCode(jdr.Chart, jdr.Suname, jdr.BsCode, False)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Shared by the reading-request menu items. A request is sent only when the active sheet
    ''' yields a record with a chart.
    ''' </summary>
    Private Sub RequestReading()
        Dim jdr As JdIbRecord
        jdr = GetJdR(sprList.ActiveSheet.SheetName, -1)

        If jdr.Chart <> "" Then
            cls열람.Request(CurrentUser, jdr.Chart)
        End If
    End Sub

    Private Sub 열람요청_병동_Click(sender As Object, e As EventArgs) Handles 열람요청_병동.Click
        RequestReading()
    End Sub

    ''' <summary>
    ''' Cancels a reception in a fixed order: ddJsCancel runs first, then the exam cancellation when
    ''' jdEtc23 is "1" and exams are in use, then JdDelete with 4, and finally mSearch reloads the
    ''' list.
    ''' </summary>
    Private Sub 접수취소_Click(sender As Object, e As EventArgs) Handles 접수취소_we.Click
        Dim jdr As JdIbRecord
        jdr = GetJdR(sprList.ActiveSheet.SheetName, -1)

        If jdr.Chart <> "" Then

            ddJsCancel(jdr.Chart, jdr.Ymd)

            If jdr.jdEtc23 = "1" AndAlso modCommon.BaseListR.검진실.검진사용 Then
                GumjinCancel(jdr.Chart, jdr.Ymd)
            End If

            JdDelete(jdr.Saup, jdr.Chart, jdr.Yuhyung, jdr.Jinchal, jdr.Ymd, 4, jdr.Bohun)

            mSearch()

        End If
    End Sub

    Private Sub 수납취소_Click(sender As Object, e As EventArgs) Handles 수납취소_we.Click
        Dim jdr As JdIbRecord
        Dim sSQL As String

        jdr = GetJdR(sprList.ActiveSheet.SheetName, -1)

        ' Proceeds on any dialog result other than No. The sd row is identified by date, site,
        ' chart, Yuhyung and Jinchal.
        If jdr.Chart <> "" AndAlso Msg(jdr.Suname & "님의 수납대기를 취소하시겠습니까?", MessageBoxButtons.YesNo, 1, "") <> Windows.Forms.DialogResult.No Then
            sSQL = " DELETE FROM sd "
            sSQL = sSQL & " WHERE sd_ymd = '" & jdr.Ymd & "' "
            sSQL = sSQL & " AND sd_saup = '" & jdr.Saup & "' "
            sSQL = sSQL & " AND sd_chart = '" & jdr.Chart & "' "
            sSQL = sSQL & " AND sd_yuhyung = '" & jdr.Yuhyung & "' "
            sSQL = sSQL & " AND sd_jinchal = '" & jdr.Jinchal & "' "

            ' Only when both setups are "Y" and Yuhyung is "04" or "05" is the delete further
            ' limited to rows whose sd_etc4 equals the record's Bohun.
            If UCase(modCommon.WSREC.Setup122) = "Y" And UCase(modCommon.WSREC.Setup189) = "Y" _
               And (Trim(jdr.Yuhyung) = "04" Or Trim(jdr.Yuhyung) = "05") Then
                sSQL = sSQL & " AND sd_etc4 = '" & jdr.Bohun & "' "
            End If

            My_EXECUTE(modCommon.DbConnection, sSQL, modCommon.WSREC.DBDir)
            mSearch()
        End If

    End Sub

    ''' <summary>
    ''' Looks up ej_auto for the accepted exam registration on the given date and chart, and passes
    ''' it to GumJinDC. If no row matches, nothing is cancelled. If several match, only the first
    ''' row is used.
    ''' </summary>
    Private Sub GumjinCancel(ByVal Chart As String, ByVal Ymd As String)
        Dim sSQl As String
        Dim td As DataTable
        Dim Ej_auto As Double

        sSQl = String.Format(" SELECT ej_auto FROM exam_jupsu
             WHERE ej_ymd = '{0}'
             AND ej_jupsuyn = 'Y'
             AND ej_chart = '{1}' ", Ymd, Chart)
        td = My_SELECT(modCommon.DbConnection, sSQl, "exam")
        If td.Rows.Count = 0 Then Exit Sub
        ' The field is converted to Double implicitly, which Option Strict Off permits.
        Ej_auto = td.Rows(0)("ej_auto")

        GumJinDC(Chart, Ymd, Ej_auto)
    End Sub


End Class
