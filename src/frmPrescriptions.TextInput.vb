' Handles typed input from the txtSpread box that sits over PrescriptionSpread, plus the
' context-menu actions on that grid. On Enter, the box's Tag names the target column, and the
' typed value is written across the eligible rows of the active sheet. Each sheet and column has
' its own row filter. Writes on "진료내역" then go through LeaveRow once, and focus returns to the
' grid. Leaving the box discards its text, so input takes effect only through Enter.
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports cspModCommon
Imports cspModComSpread.modComSpread
Imports cspControls
Imports DevExpress.XtraEditors
Imports cspModels.clsModels
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors.Repository
Imports cspModCommon.modCommon
Imports cspCalculateStructure.clsCalculateStructure
Imports GrapeCity.Win.PluginInputMan
Imports Newtonsoft.Json.Linq
Imports Newtonsoft.Json
Imports FarPoint.Win.Chart
Imports cspRefInterface.Reference
Imports cspAI.clsAI
Imports DevComponents.DotNetBar.Controls

Partial Public Class frmPrescriptions
    Inherits UserControl
    Implements IByEntrySettingsObserver, IHCheop

    ''' <summary>
    ''' Only Enter does anything; other keys pass through. The handler chooses a branch first by the
    ''' active sheet's name, then by the trimmed Tag.
    ''' </summary>
    Private Sub txtSpread_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSpread.KeyDown
        Dim curColumn As String = Trim(txtSpread.Tag)


        Dim sheets As FarPoint.Win.Spread.SheetView = PrescriptionSpread.ActiveSheet
        ' Every GetCol call resolves a column tag against the sheet that was active when the key
        ' was pressed.
        Dim GetCol As New ColumnIndexLookup(Of String, Integer)(Function(tag) sheets.Columns(tag).Index)

        If e.KeyCode = Keys.Enter Then


            Select Case PrescriptionSpread.ActiveSheet.SheetName
                Case "진료내역"
                    Select Case curColumn
                        Case "예"

                            Dim lastRow As Integer
                            Dim r As Integer
                            Dim sGobu As String
                            Dim sPresCode As String
                            Dim sJaeyong As String

                            With sheets
                                sGobu = Trim(txtSpread.Text)

                                ' com_Gyobu holds text of the form "code:suffix". If the part
                                ' before the colon is not numeric, a code is fetched from
                                ' MaxGyobuQuery for the record date and written back as "code:0",
                                ' so later presses reuse it; e.g. a query result of 12 makes the
                                ' box read "12:0".
                                If Not IsNumeric(Split(Public_Main.com_Gyobu.Text, ":")(0)) Then
                                    sPresCode = MaxGyobuQuery(CurrentRecord.Ymd)
                                    Public_Main.com_Gyobu.Text = sPresCode & ":" & 0
                                Else
                                    sPresCode = Split(Public_Main.com_Gyobu.Text, ":")(0)
                                End If

                                ' The loop runs from row 0 to this index inclusive, so every row
                                ' holding data is visited.
                                lastRow = sheets.GetLastNonEmptyRow(NonEmptyItemFlag.Data)

                                For r = 0 To lastRow
                                    ' Only coded rows whose "항" is "03" and whose "약구" is greater
                                    ' than "2" take the typed "예" value. The "약구" test is a text
                                    ' comparison, and all other rows keep their value.
                                    If Trim(Me.PrescriptionSpread.ActiveSheet.Cells(r, GetCol("코드")).Value) <> "" Then
                                        Dim sJang As String = Trim(Me.PrescriptionSpread.ActiveSheet.Cells(r, GetCol("항")).Value)
                                        Dim sMok As String = Trim(Me.PrescriptionSpread.ActiveSheet.Cells(r, GetCol("목")).Value)
                                        sJaeyong = Trim(Me.PrescriptionSpread.ActiveSheet.Cells(r, GetCol("약구")).Value)
                                        If Trim(sJang) = "03" And Trim(sJaeyong) > "2" Then
                                            .Cells(r, GetCol("예")).Value = sGobu
                                            ' A blank entry also copies the com_Gyobu code into
                                            ' "번호" and may run the drug check below. A non-blank
                                            ' entry leaves "번호" untouched.
                                            If Trim(sGobu) = "" Then
                                                .Cells(r, GetCol("번호")).Value = sPresCode
                                                If Not Hanbang Then  '한방인경우는 보류 2022.04.06
                                                    ' Dates are compared as yyyyMMdd strings, which
                                                    ' order chronologically. The check needs both the
                                                    ' record date and today's date to be on or after the
                                                    ' cutoff, and PGNAME must be one of the two named
                                                    ' screens.
                                                    If CurrentRecord.Ymd >= "20240614" Then
                                                        If Now.ToString("yyyyMMdd") >= "20240614" AndAlso (PGNAME = "진료실" Or PGNAME = "수납등록") Then
                                                            ' YsRead loads row r into a one-element array, and
                                                            ' the typed "예" value is stamped onto that entry
                                                            ' before the check sees it.
                                                            Dim arr_jy = New jyRecord(0) {}, jyrow As Integer = -1
                                                            YsRead(arr_jy, jyrow, r, CurrentRecord.Ymd, False)
                                                            arr_jy(0).Yewe = sGobu
                                                            ' Saup is read with Val as a 1-based position; Saup
                                                            ' "2" selects element 1 of 마약류투약내역조회.
                                                            Dim iRow As Integer = Val(CurrentRecord.Saup) - 1
                                                            If BaseListR.마약류투약내역조회 IsNot Nothing Then
                                                                If BaseListR.마약류투약내역조회(iRow).인증키 <> "" Then
                                                                    PreventDrugShoppingChk(arr_jy(0), 0, False, PJINCHAL)
                                                                    ' When PDSFail is raised, the row's "예" is reset to
                                                                    ' its "pWecode" value. The flag is then cleared so
                                                                    ' the next row's check starts fresh.
                                                                    If PDSFail Then    '마약류 처방실패시 처방초기화
                                                                        Dim shts As SheetView = PrescriptionSpread.ActiveSheet
                                                                        CellX(shts, r, "예").Value = CellX(shts, r, "pWecode").Value

                                                                        PDSFail = False
                                                                    End If
                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                Next
                                ' LeaveRow runs once after all rows are updated, not per row.
                                LeaveRow(CurrentRecord, False, False)
                            End With
                        ' Unblocked mode, so the value comes from txtSpread and applies to every
                        ' eligible row.
                        Case "일투", "D"
                            Call ilto_Divide_Input(curColumn)
                        Case "총"
                            Dim gack As String

                            ' Non-numeric text exits before the focus handling at the end of this
                            ' branch, so the box keeps focus.
                            gack = Trim(txtSpread.Text)
                            If IsNumeric(gack) Then
                                If Trim(CurrentRecord.Weibgu) = "1" Then
                                    ' When Weibgu is "1", the total cannot exceed MaxDays.
                                    ' The box stays focused with its text selected, and no row is
                                    ' changed.
                                    If MaxDays(False) < gack Then
                                        Msg("총투는 " & MaxDays(False) & "일까지 설정이 가능합니다.", MessageBoxButtons.OK, 1, "")
                                        Me.txtSpread.SelectAll()
                                        Me.txtSpread.Focus()
                                        Exit Sub
                                    End If
                                End If
                                Dim lastRow As Integer
                                Dim r As Integer
                                Dim sPresCode As String
                                Dim sCode As String
                                Dim sBunho As Integer
                                Dim sOrderDay As String
                                Dim chongtoMsg As String

                                With sheets
                                    lastRow = .GetLastNonEmptyRow(NonEmptyItemFlag.Data)

                                    For r = 0 To lastRow
                                        ' A row is skipped when its "총" cell is locked or when
                                        ' Yakguk_Locked or Acting_Locked reports it on "진료내역".
                                        If Not .Cells(r, .Columns("총").Index).Locked AndAlso Not Yakguk_Locked(r, "진료내역") AndAlso Not Acting_Locked(r, "진료내역") Then

                                            sPresCode = Trim(Me.PrescriptionSpread.ActiveSheet.Cells(r, GetCol("코드")).Value)
                                            sCode = Trim(Me.PrescriptionSpread.ActiveSheet.Cells(r, GetCol("명칭")).Value)
                                            sBunho = Convert.ToInt32(NumericV(Me.PrescriptionSpread.ActiveSheet.Cells(r, GetCol("Auto")), 0))
                                            sOrderDay = Replace(Trim(Me.PrescriptionSpread.ActiveSheet.Cells(r, GetCol("OrderDay")).Value), "-", "")
                                            ' A message from ChongtoCheck is shown, and that row
                                            ' alone is left unchanged while the loop moves on. In
                                            ' VB an empty string also equals Nothing, so "" counts
                                            ' as allowed.
                                            chongtoMsg = ChongtoCheck(r, gack)
                                            If chongtoMsg <> Nothing Then
                                                Msg(chongtoMsg, MessageBoxButtons.OK, 1, "")
                                            Else
                                                If Trim(sPresCode) <> "" Or Trim(sCode) <> "" Then
                                                    Dim sGubun As String = Trim(Me.PrescriptionSpread.ActiveSheet.Cells(r, GetCol("G")).Value)
                                                    Dim sJang As String = Trim(Me.PrescriptionSpread.ActiveSheet.Cells(r, GetCol("항")).Value)
                                                    Dim sMok As String = Trim(Me.PrescriptionSpread.ActiveSheet.Cells(r, GetCol("목")).Value)
                                                    ' When Weibgu is "1" and Setup65 is Y or A in any
                                                    ' letter case, Setup65 decides which rows change.
                                                    ' Otherwise only rows with "항" 03 and "목" 10 receive
                                                    ' the total.
                                                    If Trim(CurrentRecord.Weibgu) = "1" And (Trim(UCase(WSREC.Setup65)) = "Y" Or Trim(UCase(WSREC.Setup65)) = "A") Then
                                                        Select Case UCase(WSREC.Setup65)
                                                            Case "Y"
                                                                ' And binds tighter than Or, so this accepts "항" 02,
                                                                ' 04 or 06; 03 with "목" 10 or 40; 08 with "목"
                                                                ' starting "1"; or any named row without a code. For
                                                                ' example "항" 08 with "목" 12 qualifies, while "목" 22
                                                                ' does not.
                                                                If sJang = "02" Or
                                                                    (sJang = "03" AndAlso (sMok = "10" Or sMok = "40")) Or
                                                                    sJang = "04" Or sJang = "06" Or
                                                                    sJang = "08" And sMok.StartsWith("1") _
                                                                    Or sPresCode = "" And sCode <> "" Then
                                                                    .Cells(r, GetCol("총")).Value = CDec(gack)
                                                                Else
                                                                    Continue For
                                                                End If
                                                            ' "A" sets the total on every coded or named row
                                                            ' that passed the lock and ChongtoCheck tests.
                                                            Case "A"
                                                                .Cells(r, GetCol("총")).Value = CDec(gack)
                                                        End Select
                                                    ElseIf Trim(sJang) = "03" And Trim(sMok) = "10" Then
                                                        .Cells(r, GetCol("총")).Value = CDec(gack)
                                                    End If
                                                End If
                                            End If
                                        End If

                                    Next
                                End With
                                ' SCHONGTO records the entered total even if ChongtoCheck rejected
                                ' every row.
                                Public_Main.SCHONGTO = gack
                                LeaveRow(CurrentRecord, False, False)
                            Else
                                Exit Sub
                            End If
                        Case Else
                            Exit Sub
                    End Select
                    ' Reached only after "예", "일투"/"D" or a numeric "총". Case Else exits earlier
                    ' and leaves focus in the box.
                    Me.PrescriptionSpread.Focus()
                    LastFocus(Nothing, False)
                ' On these sheets only "일투" is handled. The value is rounded to 4 decimals and
                ' written to every coded row with no lock checks.
                Case "PRN", "인슐린처방"
                    If curColumn = "일투" Then
                        Dim iltoText As String = txtSpread.Text
                        If Not IsNumeric(iltoText) Then Exit Sub
                        Dim ilto As Double = RoundD(CDbl(iltoText), 4, False, "")

                        For r As Integer = 0 To sheets.GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                            If Trim(sheets.Cells(r, GetCol("코드")).Value) <> "" Then
                                sheets.Cells(r, GetCol("일투")).Value = ilto
                            End If
                        Next
                    End If
                    Me.PrescriptionSpread.Focus()
                    LastFocus(Nothing, False)
                Case "Acting"

                    ' Colons are stripped, then the first two characters become the hour and the
                    ' next two the minutes. "1230" and "12:30" both give "12:30", while "930"
                    ' becomes "93:0", fails IsDate and shows the format message.
                    Dim Tm As String = Trim(Replace(txtSpread.Text, ":", ""))
                    Tm = Strings.Left(Tm, 2) & ":" & Mid(Tm, 3, 2)
                    If Not IsDate(Tm) Then
                        Msg("값을 시간형태로 입력해주세요." & vbCrLf & "예) 1230 or 12:30", MessageBoxButtons.OK, 1, "")
                        Exit Sub
                    End If

                    ' All rows are scanned, but only cells that already hold a time are
                    ' overwritten, so empty rows stay empty. Unlike the other branches, LastFocus
                    ' is not called here.
                    For r As Integer = 0 To sheets.RowCount - 1
                        If Trim(Replace(sheets.Cells(r, sheets.Columns(curColumn).Index).Text, ":", "")) <> "" Then
                            sheets.Cells(r, sheets.Columns(curColumn).Index).Value = Tm
                        End If
                    Next
                    Me.PrescriptionSpread.Focus()
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Sets "일투" or "D" on "진료내역" rows with "항" 03 and "목" 10 or 90; other sheets are ignored. In
    ''' Blocked mode the value comes from an InputBox and is applied only if the active column is
    ''' SelCol and row SelRow qualifies. Otherwise the value is taken from txtSpread.
    ''' </summary>
    Private Sub ilto_Divide_Input(ColTag As String, Optional Blocked As Boolean = False, Optional SelRow As Integer = 0, Optional SelCol As Integer = 0)
        Dim sheets As FarPoint.Win.Spread.SheetView = PrescriptionSpread.ActiveSheet
        Dim GetCol As ColumnIndexLookup(Of String, Integer) = (New ColumnIndexLookup(Of String, Integer)(Function(tag) sheets.Columns(tag).Index))

        Dim ilto As Decimal

        If sheets.SheetName = "진료내역" Then
            If Blocked Then
                If sheets.ActiveColumnIndex <> SelCol Then Exit Sub
                Dim selJang As String = Trim(sheets.Cells(SelRow, GetCol("항")).Value)
                Dim selMok As String = Trim(sheets.Cells(SelRow, GetCol("목")).Value)
                If Not (selJang = "03" And (selMok = "10" Or selMok = "90")) Then Exit Sub
                Dim iltoStr As String = InputBox("`" & ColTag & "`의 값을 입력해주세요.", "일투 또는 횟수를 입력해주세요.")
                ' InputBox returns an empty string on Cancel, so cancelling and a blank entry both
                ' exit silently.
                If Trim(iltoStr) = "" Then Exit Sub
                If Not IsNumeric(iltoStr) Then
                    Msg("숫자형식만 입력해주세요.", MessageBoxButtons.OK, 1, "")
                    Exit Sub
                End If
                ilto = CDec(iltoStr)
            Else
                Dim inputText As String
                inputText = Trim(txtSpread.Text)
                If Not IsNumeric(inputText) Then Exit Sub
                ilto = CDec(inputText)
            End If

            ' "일투" is rounded to 4 decimals after passing through Single. "D" is rounded to a
            ' whole number with Math.Round's default to-even rule, so 2.5 gives 2 and 3.5 gives 4;
            ' any other tag keeps the raw value.
            Select Case ColTag
                Case "일투"
                    ilto = modCommon.Round(CSng(ilto), 4, False, "")
                Case "D"
                    ilto = Math.Round(ilto, 0)
            End Select

            With sheets
                Dim lastRow As Integer = .GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                For r As Integer = 0 To lastRow
                    If Not .Cells(r, .Columns(ColTag).Index).Locked AndAlso Not Yakguk_Locked(r, "진료내역") AndAlso Not Acting_Locked(r, "진료내역") Then
                        ' In Blocked mode with a block selection, a row changes only if its cell
                        ' in the active column is selected; without one, only the active row
                        ' changes.
                        If Blocked Then
                            If IsBlockedSpread(PrescriptionSpread, PrescriptionSpread.ActiveSheetIndex) Then
                                If Not .IsSelected(r, .ActiveColumnIndex) Then Continue For
                            ElseIf r <> .ActiveRowIndex Then
                                Continue For
                            End If
                        End If
                        If Trim(Trim(.Cells(r, GetCol("코드")).Value)) <> "" Then
                            Dim sJang As String = Trim(.Cells(r, GetCol("항")).Value)
                            Dim sMok As String = Trim(.Cells(r, GetCol("목")).Value)
                            If sJang = "03" And (sMok = "10" Or sMok = "90") Then
                                Dim Ma As String = Trim(.Cells(r, GetCol("코드.")).Value)
                                Dim sAuto As Integer = Convert.ToInt32(NumericV(.Cells(r, GetCol("Auto")), 0))
                                If Not Hanbang Then
                                    Dim sChart, sYmd, sSchok As String
                                    Dim Weight As Double
                                    Dim idan As Integer

                                    sChart = CurrentRecord.Chart
                                    sYmd = CurrentRecord.Ymd
                                    sSchok = "01"
                                    Weight = 0
                                    idan = 0
                                    ' Outside Hanbang, JojeChk is called with the row's "코드."
                                    ' value, both Auto numbers, chart, date, "01", zero weight and
                                    ' zero idan. When it returns True, the value may stay the same
                                    ' or decrease but not rise. For example, with "D." at 7, 10 is
                                    ' refused with a 1-based row message and 5 is written.
                                    If ReimbursementLog.DrugQuantityAdjuster.JojeChk(Ma, CurrentRecord.Auto, sAuto, sChart, sYmd, False, sSchok, Weight, idan, False) Then
                                        Dim ilto_ As Double, Total As Integer
                                        ilto_ = NumericV(.Cells(r, GetCol("일투.")), 0)
                                        Total = NumericV(.Cells(r, GetCol("D.")), 0)

                                        ' And binds tighter than Or, so this reads as an "일투"
                                        ' increase or a "D" increase.
                                        If ColTag = "일투" And Convert.ToDouble(ilto) > ilto_ Or ColTag = "D" And ilto > Total Then
                                            Msg((r + 1) & "줄은 이미 조제완료된 건입니다. 값을 증가할 수 없습니다.!!", MessageBoxButtons.OK, 1, "")
                                            Continue For
                                        Else
                                            .Cells(r, GetCol(ColTag)).Value = ilto
                                            Continue For
                                        End If
                                    End If

                                End If
                                ' Reached for Hanbang rows and for rows where JojeChk returned
                                ' False; those paths write without the increase check.
                                .Cells(r, GetCol(ColTag)).Value = ilto
                            End If
                        End If
                    End If
                Next
                ' LeaveRow is called once after the loop, even when no row changed.
                LeaveRow(CurrentRecord, False, False)
            End With
        End If

    End Sub
    ''' <summary>
    ''' Any text not confirmed with Enter is discarded when focus leaves the box.
    ''' </summary>
    Private Sub txtSpread_Leave(sender As Object, e As EventArgs) Handles txtSpread.Leave
        txtSpread.Text = ""
        txtSpread.Visible = False
    End Sub
    Private Sub 처방줄지우기_Click(sender As Object, e As EventArgs) Handles 처방줄지우기.Click

        ' Both delete actions require the user's aDelete flag to equal "1" after trimming.
        If Trim(_currentUser.aDelete) <> "1" Then
            MsgBox(_currentUser.Name & "님은 `삭제`권한이 없습니다.!!" & vbCrLf & vbCrLf & "권한관리자에게 문의하세요.!!")
            Exit Sub
        End If


        ' Without a block selection on sheet 0, only the active row of "진료내역" goes through
        ' oneDelete; otherwise MultiBlockDelete handles the selection.
        If Not IsBlockedSpread(PrescriptionSpread, 0) Then
            oneDelete(PrescriptionSpread.Sheets!진료내역.ActiveRowIndex, False, 0)
        Else
            MultiBlockDelete(False)
        End If

    End Sub

    Private Sub 처방모두지우기_Click(sender As Object, e As EventArgs) Handles 처방모두지우기.Click
        Dim Yjy As String
        If Trim(_currentUser.aDelete) <> "1" Then
            MsgBox(_currentUser.Name & "님은 `삭제`권한이 없습니다.!!" & vbCrLf & vbCrLf & "권한관리자에게 문의하세요.!!")
            Exit Sub
        Else
            ' Yjy is the schedule date as yyyyMMdd. It is used only by the closing check below,
            ' which runs when CanDataUpdate is set and Setup22 starts with "Y".
            Yjy = Format(Public_Main.Schedule, "yyyyMMdd")

            If CanDataUpdate Then
                If Strings.Left(WSREC.Setup22, 1) = "Y" Then ' 오더마감이 행해졌다면
                    ' If JiwonAllExists returns True, the clear-all is cancelled without a
                    ' message.
                    If JiwonAllExists(CurrentRecord.Saup, CurrentRecord.Weibgu, CurrentRecord.Chart, CurrentRecord.Suname, CurrentRecord.Yuhyung, CurrentRecord.Jinchal, Yjy, Hanbang) Then
                        Exit Sub
                    End If
                End If
            End If
        End If

        ' Reached when the user has delete rights and the closing check did not cancel; focus is
        ' restored afterwards.
        MultiBlockDelete(True)
        LastFocus(Nothing, False)
    End Sub

    Private Sub 처방주요증상지정_Click(sender As Object, e As EventArgs) Handles 처방주요증상지정.Click
        Dim sheet As FarPoint.Win.Spread.SheetView = PrescriptionSpread.Sheets!진료내역
        Dim GetCol As New ColumnIndexLookup(Of String, Integer)(Function(tag) sheet.Columns(tag).Index)

        With sheet

            ' Despite its name, lastRow is the active row of "진료내역".
            Dim lastRow As Integer = .ActiveRowIndex
            ' Only text-only rows (no code, non-empty name) are used. Rows with a code, or with a
            ' blank name, do nothing.
            If Trim(Trim(.Cells(lastRow, GetCol("코드")).Value)) <> "" Then Exit Sub

            Dim SelectedName As String

            SelectedName = Trim(.Cells(lastRow, GetCol("명칭")).Value)
            If Trim(SelectedName) = "" Then Exit Sub

            ' The name is appended to txt_FirstCC on a new line, or becomes its whole text when
            ' the box is empty; e.g. "A" plus "B" gives "A", a line break, then "B".
            If Trim(Public_Main.txt_FirstCC.Text) = "" Then
                Public_Main.txt_FirstCC.Text = SelectedName
            Else
                Public_Main.txt_FirstCC.Text = Public_Main.txt_FirstCC.Text & vbCrLf & SelectedName
            End If
        End With
    End Sub

End Class
