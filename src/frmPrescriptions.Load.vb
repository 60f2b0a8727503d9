' Sets up the prescription spread when the user control loads and reloads its sheets for a
' patient. The Load handler reads client setup values and wires a button-click handler, then
' BaseSetting runs SheetDisplay, SpreadColumnDisplay and SpreadBaseSetting in that order, so sheet
' visibility is settled before columns are shown, hidden or given check-box cell types. mSearch is
' the per-patient entry point: it stops the order timer, optionally clears the sheets through
' SpreadClear, copies shared records from Public_Main into form fields, fills rows through one of
' several read paths, and writes _jyRecords back to Public_Main.JY. FormLoadChk is set True at the
' end of loading and is held False while SheetVisible changes the option buttons.
Option Explicit On

Imports cspAI.Contracts
Imports cspCalculateStructure
Imports cspCalculateStructure.clsCalculateStructure
Imports cspModCommon
Imports cspModCommon.modCommon
Imports cspModComSpread
Imports cspRefInterface
Imports cspVarSetup
Imports cspVarSetup.clsVarSetup
Imports DevComponents.DotNetBar


Partial Public Class frmPrescriptions
    Inherits System.Windows.Forms.UserControl
    Implements IByEntrySettingsObserver
    Implements IHCheop

    ''' <summary>
    ''' Builds a check-box cell type in which the normal, pressed and disabled pictures of each
    ''' state share one image, so a cell looks the same when clicked or locked. With ThreeState
    ''' False the Indeterminate image is assigned but the state cannot occur. For example, (True,
    ''' ChkRed1, ChkRed0, ChkGray1) gives red checked and unchecked boxes and a gray indeterminate
    ''' box.
    ''' </summary>
    Private Function Make_SpreadChkCellType(Optional ThreeState As Boolean = False, Optional TrueImage As Image = Nothing, Optional FalseImage As Image = Nothing, Optional Indeterminate As Image = Nothing) As FarPoint.Win.Spread.CellType.CheckBoxCellType
        '컬럼의 셀타입 생성 및 변경
        Dim chkCellType As New FarPoint.Win.Spread.CellType.CheckBoxCellType With {
            .FocusRectangle = FarPoint.Win.FocusRectangle.Cell,
            .ThreeState = ThreeState
        }
        With chkCellType.Picture
            .True = TrueImage
            .TruePressed = TrueImage
            .TrueDisabled = TrueImage
            .False = FalseImage
            .FalsePressed = FalseImage
            .FalseDisabled = FalseImage
            .Indeterminate = Indeterminate
            .IndeterminatePressed = Indeterminate
            .IndeterminateDisabled = Indeterminate
        End With
        Return chkCellType
    End Function

    ''' <summary>
    ''' The order matters here: setup values and the button handler are in place before BaseSetting
    ''' builds the sheets, and FormLoadChk becomes True only after all setup has run.
    ''' </summary>
    Private Sub frmPrescriptions_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        _saupRecords = SetSaupRecord()
        SETUPGROUPTREE = clientSetupRead("0002", "98")
        ' Setup 0002/98 compared case-insensitively: "Y" wires SprNode_ButtonClicked, "N" wires
        ' nothing, and any other value, including blank, wires SprNode_ButtonClicked_Desc.
        Select Case UCase(SETUPGROUPTREE)
            Case "Y"
                AddHandler PrescriptionSpread.ButtonClicked, AddressOf SprNode_ButtonClicked
            Case "N"
                '그냥통과
            Case Else
                AddHandler PrescriptionSpread.ButtonClicked, AddressOf SprNode_ButtonClicked_Desc
        End Select

        Call BaseSetting()

        ' The order timer starts only when UseBlink is set; OrderTimerStop later stops it and
        ' clears the tab colors.
        If UseBlink = True Then
            OrderTimer.Start()
        End If
        FormLoadChk = True
    End Sub

    ''' <summary>
    ''' Recomputed on every read from the current 진료내역 rows, so it always reflects what is on
    ''' screen; GetGiwangString does the formatting.
    ''' </summary>
    Private ReadOnly Property GetJrEtc14 As String
        Get
            Return GetGiwangString(GetGiwangListFromSpread)
        End Get
    End Property

    ''' <summary>
    ''' Scans 진료내역 from row 0 to the last row holding data and collects trimmed 기왕 values, skipping
    ''' blanks and "0". Rows "1", " ", "0", "2 " give {"1", "2"}. Duplicates are kept in row order.
    ''' </summary>
    Private Function GetGiwangListFromSpread() As List(Of String)
        Dim sh = PrescriptionSpread.Sheets("진료내역")
        Dim str As String
        Dim giwangList As New List(Of String)
        For r = 0 To sh.GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data)
            str = Trim(CellX(sh, r, "기왕").Value)
            If str = "" Then Continue For
            If str = "0" Then Continue For
            giwangList.Add(str)
        Next
        Return giwangList
    End Function

    ''' <summary>
    ''' Shows and activates the named sheet, then checks the option button matching Gubun, compared
    ''' case-insensitively. Any other Gubun leaves both options as they are.
    ''' </summary>
    Public Sub SheetVisible(ByVal SheetName As String, Optional ByVal Gubun As String = "")
        With PrescriptionSpread
            .Sheets.Item(SheetName).Visible = True
            .ActiveSheet = .Sheets.Item(SheetName)
        End With

        FormLoadChk = False
        Select Case UCase(Gubun)
            Case "PICKUP"
                optPickup.Checked = True
            Case "ACTING"
                optActing.Checked = True

        End Select
        ' FormLoadChk ends True whatever its value was before the call.
        FormLoadChk = True
    End Sub

    ''' <summary>
    ''' 전체적으로 호출 = 폼로드
    ''' </summary>
    Sub BaseSetting()
        ' SheetDisplay runs first. SpreadColumnDisplay makes columns visible again before hiding
        ' some of them, so calling BaseSetting again restores a consistent column layout.
        SheetDisplay()           '시트별 표시할 것/숨길 것
        SpreadColumnDisplay()    '스프레드 칼럼 표시하고 숨기기
        SpreadBaseSetting()      '스프레드 설정      
    End Sub

    ''' <summary>
    ''' 스프레드 초기 설정
    ''' </summary>
    Private Sub SpreadBaseSetting()
        With PrescriptionSpread
            ' P and A are three-state columns: red or yellow for checked and unchecked, gray for
            ' indeterminate.
            .Sheets("진료내역").Columns("P").CellType = Make_SpreadChkCellType(True, ChkRed1, ChkRed0, ChkGray1)
            .Sheets("진료내역").Columns("A").CellType = Make_SpreadChkCellType(True, ChkYellow1, ChkYellow0, ChkGray1)
            ' One instance is shared by every two-state green column on all sheets, so changing
            ' its properties changes every one of those columns.
            Dim ChkGreenCell = Make_SpreadChkCellType(False, ChkGreen1, ChkGreen0)
            .Sheets("진료내역").Columns("공").CellType = ChkGreenCell
            .Sheets("진료내역").Columns("응").CellType = ChkGreenCell
            .Sheets("진료내역").Columns("검").CellType = ChkGreenCell

            ' ThreeState is omitted and defaults to False, so 가루X has only checked and unchecked
            ' red states.
            .Sheets("진료내역").Columns("가루X").CellType = Make_SpreadChkCellType(, ChkRed1, ChkRed0)
            .Sheets("Verbal Order").Columns("C").CellType = ChkGreenCell

            .Sheets("타과오더").Columns("공").CellType = ChkGreenCell
            .Sheets("타과오더").Columns("응").CellType = ChkGreenCell
            .Sheets("타과오더").Columns("검").CellType = ChkGreenCell
            .Sheets("처치및수술").Columns("C").CellType = ChkGreenCell
            .Sheets("처치및수술").Columns("검").CellType = ChkGreenCell
            .Sheets("검사").Columns("C").CellType = ChkGreenCell
            .Sheets("검사").Columns("검").CellType = ChkGreenCell
            .Sheets("방사선").Columns("C").CellType = ChkGreenCell
            .Sheets("방사선").Columns("검").CellType = ChkGreenCell
            .Sheets("투석").Columns("C").CellType = ChkGreenCell
            .Sheets("투석").Columns("검").CellType = ChkGreenCell
            .Sheets("한방투약처방").Columns("C").CellType = ChkGreenCell
            .Sheets("한방투약처방").Columns("검").CellType = ChkGreenCell
            .Sheets("한방시술료").Columns("C").CellType = ChkGreenCell
            .Sheets("한방시술료").Columns("검").CellType = ChkGreenCell
            .Sheets("한방검사료").Columns("C").CellType = ChkGreenCell
            .Sheets("한방검사료").Columns("검").CellType = ChkGreenCell
            ' In 한방 mode 야 uses the shared two-state type; otherwise it gets its own three-state
            ' type with a gray indeterminate image.
            If Hanbang Then
                .Sheets("진료내역").Columns("야").CellType = ChkGreenCell
            Else
                .Sheets("진료내역").Columns("야").CellType = Make_SpreadChkCellType(True, ChkGreen1, ChkGreen0, ChkGray1)
            End If

            With .Sheets("Acting")
                Dim mRowCell = Make_SpreadChkCellType(True, ChkGreen1, ChkGreen0, ChkGray1)
                ' Acting columns C1 through C6 share one three-state type. Only in 병동등록 are 간호사1-6
                ' and 시간1-6 unlocked, and nothing here locks them again.
                For i As Integer = 1 To 6
                    .Columns("C" & i).CellType = mRowCell
                    If PGNAME = "병동등록" Then
                        .Columns("간호사" & i).Locked = False
                        .Columns("시간" & i).Locked = False
                    End If
                Next
            End With
        End With
    End Sub
    ''' <summary>
    ''' CB탭 오른쪽 칼럼 표시여부
    ''' </summary>
    ''' <param name="bool"></param>
    ''' <remarks></remarks>
    Private Sub CBSpread_VisibleColumns(ByVal bool As Boolean)
        ' Covers the column after docUser through the last column. With docUser at index 20 and 30
        ' columns, columns 21 to 29 are shown or hidden together.
        With PrescriptionSpread.Sheets("진료내역").Columns(PrescriptionSpread.Sheets("진료내역").Columns("docUser").Index + 1, PrescriptionSpread.Sheets("진료내역").ColumnCount - 1)
            .Visible = bool
        End With
    End Sub

    ''' <summary>
    ''' 스프레드 부분적 칼럼 표시 or 비표시
    ''' </summary>
    Private Sub SpreadColumnDisplay()
        ' Every 진료내역 column is made visible first so the hiding below starts from a known state.
        ' The first character of setup 0002/16 equal to "Y" shows the columns right of docUser;
        ' anything else hides them.
        With PrescriptionSpread
            '다 보이게 한다
            .Sheets("진료내역").Columns(0, .Sheets("진료내역").ColumnCount - 1).Visible = True


            'CB탭 오른쪽 칼럼 표시여부 setup값 Mid(sGS.Setup16, 1, 1) -> 첫번째 숫자 
            CBSpread_VisibleColumns(CBool(Mid(clientSetupRead("0002", "16"), 1, 1) = "Y"))

            '다 보이게 한다
            .Sheets("DC 처방").Columns(0, .Sheets("DC 처방").ColumnCount - 1).Visible = True
            ' These sheets are likewise reset to fully visible before the 한방 or non-한방 hiding
            ' below.
            .Sheets("타과오더").Columns(0, .Sheets("타과오더").ColumnCount - 1).Visible = True
            .Sheets("OrderDay").Columns(0, .Sheets("OrderDay").ColumnCount - 1).Visible = True

            '한방에서 필요없는 칼럼 숨기기
            If Hanbang Then
                ' In 한방 mode only 진료내역 loses these four columns; the other sheets keep theirs.
                .Sheets("진료내역").Columns("예").Visible = False
                .Sheets("진료내역").Columns("응").Visible = False
                .Sheets("진료내역").Columns("가루X").Visible = False
                .Sheets("진료내역").Columns("따로포장").Visible = False
            Else
                ' Outside 한방 mode the 가감, 침술 and 혈 columns are hidden on each of these five
                ' sheets.
                Dim arr() As String = {"진료내역", "DC 처방", "타과오더", "OrderDay", "Verbal Order"}
                Dim nSheet As String
                For Each nSheet In arr
                    .Sheets(nSheet).Columns("가감").Visible = False
                    .Sheets(nSheet).Columns("가감코드").Visible = False
                    .Sheets(nSheet).Columns("침술").Visible = False
                    .Sheets(nSheet).Columns("혈1").Visible = False
                    .Sheets(nSheet).Columns("혈2").Visible = False
                    .Sheets(nSheet).Columns("혈3").Visible = False
                Next
            End If

            '병동
            Select Case PGNAME

                ' In 병동등록, P and A stay visible only when WSREC.Setup153 is "Y". 야 and 공 are
                ' always hidden, and PRN and 인슐린처방 become read-only by locking every column.
                Case "병동등록"
                    If WSREC.Setup153 <> "Y" Then
                        With .Sheets("진료내역")
                            .Columns("P").Visible = False
                            .Columns("A").Visible = False
                        End With
                    End If

                    With .Sheets("진료내역")
                        .Columns("야").Visible = False
                        .Columns("공").Visible = False
                        If Not Hanbang Then
                            .Columns("응").Visible = False
                            .Columns("단가").Visible = False
                        End If
                    End With
                    With .Sheets("PRN")
                        .Columns(0, .ColumnCount - 1).Locked = True
                    End With
                    With .Sheets("인슐린처방")
                        .Columns(0, .ColumnCount - 1).Locked = True
                    End With

                ' All other programs always hide P and A, and hide Acting columns from Date
                ' through the last column.
                Case Else
                    With .Sheets("진료내역")
                        .Columns("P").Visible = False
                        .Columns("A").Visible = False
                    End With
                    With .Sheets("Acting")
                        .Columns(.Columns("Date").Index, .ColumnCount - 1).Visible = False
                    End With

            End Select
        End With
    End Sub

    ''' <summary>
    ''' 선택된 시트명(SelectSheetName)에 따라 시트표시
    ''' </summary>
    Sub SheetDisplay()
        With PrescriptionSpread
            ' In 전체내역 mode only pnlTop and the active sheet change; the visibility of the other
            ' sheets is left as it was.
            If SelectSheetName = "전체내역" Then
                pnlTop.Visible = True
                Call Trim(Public_Main.frmjd_ib.tab_Main.SelectedTab.Tag)
                .ActiveSheet = .Sheets.Item("전체내역")
            Else
                pnlTop.Visible = False
                ' Every sheet is made visible first, then hidden selectively. The later 한방 and
                ' Setup153 checks run after the program-specific case and override it: for
                ' example, in 진료실 with Weibgu "1" Acting stays visible, but it is still hidden
                ' when Setup153 is not "Y".
                For i = 0 To .Sheets.Count - 1
                    .Sheets(i).Visible = True
                Next
                .Sheets("전체내역").Visible = False
                .Sheets.Item("Acting").Columns.Item("유형").Visible = False
                .Sheets.Item("Acting").Columns.Item("진료실").Visible = False

                ' The docUser column is labeled "User" when Is입원수납별도생성 is set, otherwise
                ' "docUser".
                PrescriptionSpread.Sheets("진료내역").Columns("docUser").Label = If(Is입원수납별도생성, "User", "docUser")
                Select Case PGNAME

                    Case "병동등록"
                        .Sheets("처치및수술").Visible = False
                        .Sheets("검사").Visible = False
                        .Sheets("방사선").Visible = False
                        .Sheets("투석").Visible = False
                        .Sheets("Verbal Order").Visible = False
                        If NewBs Then
                            .Sheets("Acting").Visible = False
                        End If

                    ' For these programs the inpatient-only sheets and the OrderDay and Order일수
                    ' columns appear only when Public_Main.Weibgu is "1".
                    Case "진료실", "수납등록", "처방등록", "한방진료실", "한방수납등록", "한방처방등록"
                        .Sheets("OrderDay").Visible = False
                        If Public_Main.Weibgu <> "1" Then
                            .Sheets("PRN").Visible = False
                            .Sheets("인슐린처방").Visible = False
                            .Sheets("Acting").Visible = False
                            .Sheets("Verbal Order").Visible = False
                            .Sheets("진료내역").Columns("OrderDay").Visible = False
                            .Sheets("진료내역").Columns("Order일수").Visible = False
                        Else
                            .Sheets("진료내역").Columns("OrderDay").Visible = True
                            .Sheets("진료내역").Columns("Order일수").Visible = True
                        End If

                    ' Both branches hide the same group of sheets. With PRN selected, 진료내역 is
                    ' hidden as well, so PRN is the sheet left; otherwise 진료내역 is left and PRN is
                    ' hidden.
                    Case "처방일괄입력"
                        If SelectSheetName = "PRN" Then
                            .Sheets("진료내역").Visible = False
                            .Sheets("처치및수술").Visible = False
                            .Sheets("검사").Visible = False
                            .Sheets("방사선").Visible = False
                            .Sheets("투석").Visible = False
                            .Sheets("인슐린처방").Visible = False
                            .Sheets("Acting").Visible = False
                            .Sheets("Verbal Order").Visible = False
                            .Sheets("DC 처방").Visible = False
                            .Sheets("OrderDay").Visible = False
                            .Sheets("타과오더").Visible = False
                        Else
                            .Sheets("처치및수술").Visible = False
                            .Sheets("검사").Visible = False
                            .Sheets("방사선").Visible = False
                            .Sheets("투석").Visible = False
                            .Sheets("PRN").Visible = False
                            .Sheets("인슐린처방").Visible = False
                            .Sheets("Acting").Visible = False
                            .Sheets("Verbal Order").Visible = False
                            .Sheets("DC 처방").Visible = False
                            .Sheets("OrderDay").Visible = False
                            .Sheets("타과오더").Visible = False
                        End If
                End Select

                ' Exactly one of the two sheet families stays: 한방 mode hides the general
                ' treatment, test, PRN and insulin sheets, and other modes hide the three 한방
                ' sheets.
                If Hanbang = False Then
                    .Sheets("한방투약처방").Visible = False
                    .Sheets("한방시술료").Visible = False
                    .Sheets("한방검사료").Visible = False
                Else
                    .Sheets("처치및수술").Visible = False
                    .Sheets("검사").Visible = False
                    .Sheets("방사선").Visible = False
                    .Sheets("투석").Visible = False
                    .Sheets("PRN").Visible = False
                    .Sheets("인슐린처방").Visible = False
                End If

                If WSREC.Setup153 <> "Y" Then
                    .Sheets("Acting").Visible = False
                End If
            End If
        End With
    End Sub

    Public Sub SpreadClear()

        ' 진료내역 is kept only when JcReading is set, and JcReading is reset right after, so the skip
        ' applies to a single call.
        If JcReading = False Then
            PrescriptionSpread.Sheets("진료내역").RowCount = 0
            PrescriptionSpread.Sheets("진료내역").RowCount = 1000
        End If

        JcReading = False

        '수술/처치
        PrescriptionSpread.Sheets("처치및수술").RowCount = 0
        ' Setting RowCount to 0 drops all rows. PRN and 인슐린처방 are then refilled with 1000 blank
        ' rows, 진료내역 also gets 1000 when cleared, 전체내역 gets 50, and the remaining sheets stay
        ' empty until data is loaded.
        PrescriptionSpread.Sheets("검사").RowCount = 0
        PrescriptionSpread.Sheets("방사선").RowCount = 0
        'prn
        PrescriptionSpread.Sheets("PRN").RowCount = 0
        PrescriptionSpread.Sheets("PRN").RowCount = 1000

        '인슐린
        PrescriptionSpread.Sheets("인슐린처방").RowCount = 0
        PrescriptionSpread.Sheets("인슐린처방").RowCount = 1000

        'Acting
        PrescriptionSpread.Sheets("Acting").RowCount = 0

        'Verbal Order
        PrescriptionSpread.Sheets("Verbal Order").RowCount = 0

        'DC 처방
        PrescriptionSpread.Sheets("DC 처방").RowCount = 0

        'OrderDay
        PrescriptionSpread.Sheets("OrderDay").RowCount = 0

        '타과오더
        PrescriptionSpread.Sheets("타과오더").RowCount = 0

        '한방
        PrescriptionSpread.Sheets("한방투약처방").RowCount = 0
        PrescriptionSpread.Sheets("한방시술료").RowCount = 0
        PrescriptionSpread.Sheets("한방검사료").RowCount = 0

        '전체내역
        PrescriptionSpread.Sheets("전체내역").RowCount = 0
        PrescriptionSpread.Sheets("전체내역").RowCount = 50

    End Sub

    ''' <summary>
    ''' Runs the sprCb_LeaveCell logic for the active cell of the named sheet by building the event
    ''' arguments by hand, with -1 as the new row and column.
    ''' </summary>
    Private Sub LeaveRowEvent(ByVal Spread As FarPoint.Win.Spread.FpSpread, ByVal nSheet As String)
        With Spread.Sheets(nSheet)
            Dim crow = .ActiveRowIndex
            Dim ccol = .ActiveColumnIndex

            Dim e As New FarPoint.Win.Spread.LeaveCellEventArgs(Spread.GetRootWorkbook, crow, ccol, -1, -1)
            sprCb_LeaveCell(Spread, e)
        End With
    End Sub

    ''' <summary>
    ''' Stops the blink timer, clears the PRN, insulin and 타과오더 flags, and resets each tab's
    ''' BackColor to Color.Empty. Tabs are indexed by sheet index.
    ''' </summary>
    Private Sub OrderTimerStop()

        OrderTimer.Stop()

        PRNExists = False
        InsulinExists = False
        TaOrderExists = False
        For i = 0 To PrescriptionSpread.Sheets.Count - 1
            PrescriptionSpread.TabStrip.Item(i).BackColor = Color.Empty
        Next


    End Sub

    ''' <summary>
    ''' Passing WereRepeat False means the sheets are cleared and JyRead runs.
    ''' </summary>
    Public Sub mSearch(ByVal tJR As jrRecord, ByVal tKBYS As kibonRecord, ByVal Ymd As String,
                           Optional ByVal Ibymd As String = "", Optional ByVal Teymd As String = "")
        mSearch(tJR, tKBYS, Ymd, Ibymd, Teymd, False)
    End Sub

    ''' <summary>
    ''' Layout is suspended for the whole reload and resumed in reverse order at the end. The timer
    ''' is stopped before rows change so no tab color from the previous patient remains.
    ''' </summary>
    Public Sub mSearch(ByVal tJR As jrRecord, ByVal tKBYS As kibonRecord, ByVal Ymd As String,
                           ByVal Ibymd As String, ByVal Teymd As String, ByVal WereRepeat As Boolean)
        _diseaseRecommander.HideForm()
        Me.SuspendLayout()
        PrescriptionSpread.SuspendLayout()
        OrderTimerStop()
        ' With WereRepeat True the existing rows are kept and JyRead is skipped further down, so
        ' only the display and side lists are refreshed.
        If WereRepeat = False Then SpreadClear()
        ' Shared records are copied from Public_Main into form fields before any read, because the
        ' read routines below run after this point.
        _itemRecord = CType(Public_Main.IT, ittRecord)
        OrderData = CType(Public_Main.WJ, wjtRecord)
        _jyRecords = CType(Public_Main.JY, jyRecord())
        KBYS = tKBYS
        JINSU = CBool(Public_Main.JINSU)
        EmrInsuranceCode = CInt(Public_Main.EMRJINSU)
        _currentUser = CType(Public_Main.mUsrR, userRecord)
        EMRSignAuto = CStr(Public_Main.EMRSignAuto)
        ' PJINCHAL and EMRDocSignAuto are set only for users whose Bu is "06"; for others they
        ' keep their previous values.
        If Trim(_currentUser.Bu) = "06" Then
            PJINCHAL = _currentUser.Jinchal
            EMRDocSignAuto = EMRSignAuto
        End If

        ' With a blank chart nothing is loaded and Public_Main.JY is not written back, although
        ' clearing and the field copies above have already happened.
        If Trim(CurrentRecord.Chart) <> "" Then

            ' 전체내역 loads by date range: NewBsYmdSetting runs first, then the two date inputs are
            ' formatted as yyyyMMdd, for example 20240105.
            If SelectSheetName = "전체내역" Then
                Call NewBsYmdSetting()
                Dim Symd = Format(dtiSymd.Value, "yyyyMMdd")
                Dim Eymd = Format(EndDateInput.Value, "yyyyMMdd")
                Call LoadPrescriptions(Symd, Eymd)
            Else

                ''구병동에서 ACTING탭을 클릭한경우..
                If Is구병동 AndAlso Trim(Public_Main.frmJd_Ib.Tab_Main.SelectedTab.Tag) = "ACTING" Then
                    Call actingRead(Ymd)
                Else
                    If Not WereRepeat Then JyRead(Ymd)

                    If PGNAME = "병동등록" Then
                        orderDayList()
                    End If

                    Call SheetDataDisplay()
                    Call DC_ColorCheck(Ymd)

                    'PRN 처방 읽기
                    If Hanbang = False And Trim(CurrentRecord.Weibgu) = "1" Then
                        Call prnRead(Ymd, CurrentRecord.Jinchal, False)
                        Call prnRead(Ymd, CurrentRecord.Jinchal, True)
                    End If
                End If

                ' otherJinryoList runs on both single-sheet paths, including the Acting-only path.
                Call otherJinryoList()

            End If

            ' _jyRecords is written back so Public_Main holds the records this control loaded or
            ' edited.
            Public_Main.JY = _jyRecords
        End If

        PrescriptionSpread.ResumeLayout()
        Me.ResumeLayout()
    End Sub

End Class
