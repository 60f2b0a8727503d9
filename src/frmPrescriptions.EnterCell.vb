' Handles editing-time behavior of the prescription grid. It fills default dates on the PRN and
' insulin sheets, tags rows of the 진료내역 sheet with an outside-referral category and institution,
' applies a dosage method (용법) to several selected rows at once, and opens a modal dialog to pick
' a method and note for one row. Referral clicks flow from 의뢰종류 through a lookup and a rate search
' into dpCodeSetting. dpCodeSetting writes the three 위탁 columns, may raise 일투 and colours the row.
' Most routines read the shared CurrentRecord for the visit date and chart, and address
' PrescriptionSpread's sheets by column name.
Option Explicit On
Option Strict Off

Imports cspModCommon
Imports cspModCommon.modCommon
Imports cspModCommon.clsCalcModule
Imports cspModComSpread.modComSpread
Imports ConvenientLib.WinForm.Utils

Partial Public Class frmPrescriptions
    Inherits System.Windows.Forms.UserControl
    Implements IByEntrySettingsObserver
    Implements IHCheop

    ''' <summary>
    ''' For a row on the PRN or 인슐린처방 sheet that has a 명칭 but no 코드, fills a blank 날짜 with the visit
    ''' date from CurrentRecord and a blank 종료일자 from Set_PrnEndDate; rows with a code, and other
    ''' sheets, are left untouched.
    ''' </summary>
    Private Sub SetPrnDate(ByVal spread As FarPoint.Win.Spread.FpSpread, ByVal row As Integer)
        With spread.ActiveSheet
            Select Case .SheetName
                Case "PRN", "인슐린처방"
                    Dim PrnCode, PrnMyung As String
                    PrnCode = Trim(CellX(spread.ActiveSheet, row, "코드").Value)
                    PrnMyung = Trim(CellX(spread.ActiveSheet, row, "명칭").Value)
                    If PrnCode = "" And PrnMyung <> "" Then
                        If Trim(CellX(spread.ActiveSheet, row, "날짜").Value) = "" Then
                            CellX(spread.ActiveSheet, row, "날짜").Value = Trim(CurrentRecord.Ymd)
                        End If
                        ' The start date is read only after 날짜 may have been defaulted, so a
                        ' freshly filled date also feeds the end date; dashes are stripped from
                        ' the displayed text before it is passed on.
                        Dim StartDate As String
                        StartDate = Replace(CellX(spread.ActiveSheet, row, "날짜").Text, "-", "")
                        If Replace(CellX(spread.ActiveSheet, row, "종료일자").Text, "-", "") = "" Then
                            CellX(spread.ActiveSheet, row, "종료일자").Value = Set_PrnEndDate(StartDate)
                        End If
                    End If
            End Select
        End With

    End Sub

    Private Sub 의뢰종류(sender As Object, e As System.EventArgs) Handles 위탁검사의뢰기관.Click,
        방사선판독의뢰기관.Click, 마취전문의.Click, 위탁진료의뢰기관.Click,
        공동시설의뢰기관.Click, 개방병원의뢰기관.Click, 의뢰기관선택취소.Click

        ' The clicked menu item's Tag selects the category: 1 to 6 are referral kinds and 7
        ' cancels; nGubun is the two-digit form, so Tag 4 gives "04".
        Dim Gubun As Integer = Val(sender.Tag), nGubun As String = Format(Gubun, "00")
        Dim NowYoyangKiho As String = "", ynYoyangKiho As String = "", YoyangKiho As String = "", dpGasanyul As Integer
        Select Case Gubun
            Case 1 To 6
                ' If YoyangKiho is still blank after the search, the user made no choice and the
                ' sheet is not changed. ynYoyangKiho, passed to the rate lookup, is what ends up
                ' in the 위탁기관 column.
                DllReflection("cspSeek.dll", "clsSeek").dpSearch(WSREC, DbConnection, NowYoyangKiho, nGubun, YoyangKiho)
                If Trim(YoyangKiho) = "" Then Exit Sub
                dpGasanyul = dpGasanyulSeek(nGubun, YoyangKiho, CurrentRecord.Ymd, CurrentRecord.Yuhyung, ynYoyangKiho)

                ' For category 01, a visit date that sorts before Public_Main.SUJUNGJI (compared
                ' as trimmed strings) gets no rate increase.
                If Trim(nGubun) = "01" And Trim(CurrentRecord.Ymd) < Trim(Public_Main.SUJUNGJI) Then dpGasanyul = 0
            ' Cancel leaves YoyangKiho, ynYoyangKiho and the rate empty or zero, so dpCodeSetting
            ' blanks the three 위탁 columns, keeps 일투 as is and resets the row colour to white.
            Case 7
                nGubun = ""
                NowYoyangKiho = ""
        End Select

        Dim sv As FarPoint.Win.Spread.SheetView = PrescriptionSpread.Sheets("진료내역")
        LicenseConv()
        Dim c = Function(colName As String) sv.Columns(colName).Index
        With sv
            ' With a block selection, every selected row up to the last non-empty one is
            ' processed; otherwise only the active row is. Rows without a 코드 or with G = "M" are
            ' skipped in both paths.
            If IsBlockedSpread(PrescriptionSpread, 0) Then
                For lop As Integer = 0 To .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data)
                    If .IsSelected(lop, c("코드")) Then
                        If Not (Trim(.Cells(lop, c("코드")).Value) = "" Or Trim(.Cells(lop, c("G")).Value) = "M") Then
                            dpCodeSetting(lop, nGubun, YoyangKiho, ynYoyangKiho, dpGasanyul)
                        End If
                    End If
                Next
            Else
                If Not (Trim(.Cells(.ActiveRowIndex, c("코드")).Value) = "" Or Trim(.Cells(.ActiveRowIndex, c("G")).Value) = "M") Then
                    dpCodeSetting(.ActiveRowIndex, nGubun, YoyangKiho, ynYoyangKiho, dpGasanyul)
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Writes the referral category, code and institution into the row and colours columns 1
    ''' through G by category.
    ''' </summary>
    Private Sub dpCodeSetting(ByVal Row As Integer, ByVal dpGubun As String, ByVal dpCode As String, ByVal DpYoyangKiho As String, ByVal dpGasanyul As Integer)
        Dim sv As FarPoint.Win.Spread.SheetView = PrescriptionSpread.Sheets("진료내역")
        Dim c = Function(colName As String) sv.Columns(colName).Index
        Dim dpDalsu As Double = NumericV(sv.Cells(Row, c("기본일투")), 0)

        With sv
            Dim dpChimsulUrok As String = Trim(.Cells(Row, c("항")).Value)
            Dim dpOpName As String = Trim(.Cells(Row, c("목")).Value)
            Dim dpIII As String = Trim(.Cells(Row, c("I/II")).Value)
            Dim dpYakguk As String = Trim(sv.Cells(Row, sv.Columns("약구").Index).Value)
            ' 일투 is recalculated from 기본일투 only when a referral code is set, 약구 is "1" and I/II is
            ' "2". Example: 기본일투 2 with a rate of 50 gives 2 × 1.5 = 3, shown as 3.0000; the
            ' division is floating-point, so a rate like 15 keeps its fraction.
            If Trim(dpCode) <> "" And dpYakguk = "1" And Trim(dpIII) = "2" Then
                Dim DalsuUp As Double = dpDalsu * (1 + CDbl(dpGasanyul / 100))
                .Cells(Row, c("일투")).Value = Format(DalsuUp, "#,##0.0000")
            End If
            .Cells(Row, c("위탁구분")).Value = dpGubun
            .Cells(Row, c("위탁코드")).Value = dpCode
            .Cells(Row, c("위탁기관")).Value = DpYoyangKiho
            Select Case Trim(dpGubun)
                Case "01", "02", "03" '위탁검사
                    sv.Cells(Row, 1, Row, sv.Columns("G").Index).BackColor = Color.FromArgb(227, 254, 201)
                Case "04" '방사선판독의뢰기관
                    sv.Cells(Row, 1, Row, sv.Columns("G").Index).BackColor = Color.FromArgb(201, 220, 254)
                Case "05" '마취전문의
                    sv.Cells(Row, 1, Row, sv.Columns("G").Index).BackColor = Color.FromArgb(254, 216, 214)
                Case "06" '위탁진료의뢰기관
                    sv.Cells(Row, 1, Row, sv.Columns("G").Index).BackColor = Color.FromArgb(236, 194, 254)
                Case Else
                    sv.Cells(Row, 1, Row, sv.Columns("G").Index).BackColor = Color.White
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Applies Yongbup to column Col of every selected row whose sCol cell holds a drug code. With
    ''' YeweAdd, only blank cells are filled and the acting fields are untouched. Each handled row,
    ''' or the active row when nothing is selected, is queued in a SuakCheckInSheetView check. That
    ''' check runs after LeaveRow commits the edits, and the selection is cleared at the end.
    ''' </summary>
    Private Sub MultiYongbupAdd(ByVal sv As FarPoint.Win.Spread.SheetView, ByVal sCol As Integer, ByVal Yongbup As String, ByVal Col As Integer,
                               Optional ByVal YeweAdd As Boolean = False, Optional ByVal ActingTimeStr As String = Nothing,
                               Optional ByVal ActingHaesu As Integer = 0)
        Dim Sheck As New SuakCheckInSheetView(Me)
        With sv
            For i As Integer = 0 To .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data)
                If .IsSelected(i, Col) Then
                    Dim 약품코드 As String = Trim(.Cells(i, sCol).Value)
                    If 약품코드 <> "" Then
                        If YeweAdd Then
                            If Trim(.Cells(i, Col).Value) = "" Then .Cells(i, Col).Value = Trim(Yongbup)
                        Else
                            Dim 일수 As Integer = NumericV(.Cells(i, .Columns("Auto").Index), 0), PrevYongbup As String = ""
                            If .Columns("용법.") IsNot Nothing Then PrevYongbup = Trim(.Cells(i, .Columns("용법.").Index).Value)
                            If Not Hanbang Then
                                Dim cHasJoje As Double = 0
                                Dim cHasJojeCRow As Integer = 0
                                ' Outside herbal mode, a drug that JojeChk reports as already
                                ' dispensed may not move to a method that sorts higher than its
                                ' previous one (plain string comparison). In that case the old
                                ' value is put back into 용법, and the jump skips only the new
                                ' write, so acting time and count are still applied.
                                If ReimbursementLog.DrugQuantityAdjuster.JojeChk(약품코드, CurrentRecord.Auto, 일수, CurrentRecord.Chart, CurrentRecord.Ymd, True, "01", cHasJoje, cHasJojeCRow, True) AndAlso Yongbup > PrevYongbup Then
                                    Msg(String.Format("{0}줄은 이미 약국에서 처리완료된 건입니다. 용법을 변경할수 없습니다.!!", i + 1), MessageBoxButtons.OK, 1, "")
                                    .Cells(i, .Columns("용법").Index).Value = PrevYongbup
                                    GoTo Linje
                                End If
                            End If
                            .Cells(i, Col).Value = Trim(Yongbup)
Linje:
                            ' When the acting-time column is present, it is overwritten even if
                            ' ActingTimeStr is Nothing, which clears it.
                            If .Columns("액팅시간") IsNot Nothing Then
                                .Cells(i, .Columns("액팅시간").Index).Value = ActingTimeStr
                            End If
                            ' VB treats Nothing and an empty string as equal here, so D gets the
                            ' count only for a non-empty time and a positive count.
                            If ActingTimeStr <> Nothing AndAlso ActingHaesu > 0 Then
                                .Cells(i, .Columns("D").Index).Value = ActingHaesu
                            End If
                        End If
                        Sheck.AddRows(i)
                    End If
                End If
            Next
            If sv.SelectionCount = 0 Then
                Sheck.AddRows(sv.ActiveRowIndex)
            End If

            LeaveRow(CurrentRecord, False, False)

            If Sheck.CheckAll Then
                Sheck.PopupMessage()
            End If

            .ClearSelection()
        End With

    End Sub

    ''' <summary>
    ''' Opens frmYongbupChamgo modally, prefilled from the arguments. If the user leaves both the
    ''' method and the extension code empty, the sheet is untouched and False is returned. Otherwise
    ''' 용법 and 참고사항 of Row on the active sheet are overwritten and True is returned. The Using block
    ''' disposes of the dialog.
    ''' </summary>
    Function FluidCheck(ByVal ysCode As String, ByVal Myung As String, ByVal Row As Integer,
                        Optional ByVal brGubun As String = "", Optional ByVal mCode As String = "",
                        Optional ByVal Yongbup As String = "", Optional ByVal Extend As String = "", Optional ByVal Haesu As Integer = 0) As Boolean
        Using Yongbup_frm As New frmYongbupChamgo
        With Yongbup_frm
            .Haesu = Haesu
            .Hanbang = Me.Hanbang
            .txtYsCode.Text = Trim(ysCode)
            .txtMyung.Text = Trim(Myung)
            .txtMCode.Text = Trim(mCode)
            .txtBrGubun.Text = Trim(brGubun)
            .cmbYongbup.Text = Trim(Yongbup)
            .ExtendLoad(Extend)
            .ShowDialog()
            If .Yongbup = "" And .ExtendCode = "" Then
                Return False
            Else
                With PrescriptionSpread.ActiveSheet
                    .Cells(Row, .Columns("용법").Index).Value = Yongbup_frm.Yongbup
                    .Cells(Row, .Columns("참고사항").Index).Value = Yongbup_frm.ExtendCode
                End With
                Return True
            End If
        End With
        End Using
    End Function

    '###############################################################################################
    Private Sub sprCb_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles PrescriptionSpread.EnterCell
        ' Only the 진료내역 sheet runs Yakguk_Locked and Acting_Locked, with the row being entered, so
        ' that row is set up before editing starts there.
        If PrescriptionSpread.ActiveSheet.SheetName = "진료내역" Then
            Yakguk_Locked(e.Row, "진료내역")
            Acting_Locked(e.Row, "진료내역")
        End If
    End Sub

    ''' <summary>
    ''' Both menu entries are hidden and the tag cleared first, so they show only when Is진료실 holds
    ''' and a visible frmDoctorRecords exists on the same form; the found instance is kept in the
    ''' Tag for later use.
    ''' </summary>
    Private Sub Set경과기록에입력ContextMenuVisible()
        처방sep처방경과기록에입력.Visible = False
        처방경과기록에입력.Visible = False
        처방경과기록에입력.Tag = Nothing
        If Is진료실 Then
            Dim 경과기록 = ControlUtils.FindControls(Of frmDoctorRecords)(Me.FindForm).Find(Function(x) x.Visible)
            If 경과기록 IsNot Nothing Then
                처방sep처방경과기록에입력.Visible = True
                처방경과기록에입력.Visible = True
                처방경과기록에입력.Tag = 경과기록
            End If
        End If
    End Sub
End Class
