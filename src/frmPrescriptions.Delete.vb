' Deletes rows from the "진료내역" sheet of PrescriptionSpread, but only after a chain of guards, and
' also deletes the member rows of grouped ("M") codes. oneDelete reads the row's cells through a
' column-tag lookup and runs lock, submission, ownership and department checks; any failing check
' shows a message and stops. A row with an Auto value above 0 is kept, flagged DC = "1" and
' hidden; a row without one is removed and a blank row is appended, so RowCount stays the same.
' Member rows are found by mcSeq through spreadGroupDelete, or by the mce table's mce_yscode list,
' and mcJiwonCheck and FdCheck supply database lookups to the guards. ChamgoAdd fills
' frmConsultation's second tab, and OrderTimer_Tick makes sheet tabs blink while their data flags
' are set.
Option Explicit On
Imports cspModCommon
Imports cspModCommon.modCommon
Imports FarPoint.Win.Spread

Partial Public Class frmPrescriptions
    Inherits UserControl
    Implements IByEntrySettingsObserver, IHCheop
#Region "==================================================소스"
    ''' <summary>
    ''' Row is a sheet row index. blockDelete skips member deletion and the LeaveRow/totals step, so
    ''' a caller deleting many rows can run that step once. RemoveCount goes up only when a
    ''' non-grouped row with no Auto value is physically removed, not when a row is hidden.
    ''' </summary>
    Private Sub oneDelete(ByVal Row As Integer, Optional ByVal blockDelete As Boolean = False, Optional ByRef RemoveCount As Integer = 0)
        Dim Dt As DataTable
        Dim stSql As String
        Dim myYmd As String
        ' The schedule date as yyyyMMdd, used by the ownership cutoff check, JiwonExist,
        ' mcJiwonCheck and FdCheck.
        myYmd = Format(Public_Main.Schedule, "yyyyMMdd")
        ' Columns are found by tag, so reordering the sheet's columns does not change which cell
        ' is read.
        Dim ColIdx As Func(Of String, Integer) = Function(TagStr As String) PrescriptionSpread.Sheets("진료내역").Columns(TagStr).Index
        With PrescriptionSpread.Sheets("진료내역")
            Dim Mycode As String = Trim(CStr(.Cells(Row, ColIdx("코드")).Value))
            Dim MyMyung As String = Trim(CStr(.Cells(Row, ColIdx("명칭")).Value))
            Dim MyG As String = Trim(CStr(.Cells(Row, ColIdx("G")).Value))
            Dim MyUser As String = Trim(CStr(.Cells(Row, ColIdx("User")).Value))
            Dim mySend As String = Trim(CStr(.Cells(Row, ColIdx("전송")).Value))
            Dim MyBubseo As String = Trim(CStr(.Cells(Row, ColIdx("부서")).Value))
            Dim MyHang As String = Trim(CStr(.Cells(Row, ColIdx("항")).Value))
            Dim MyMok As String = Trim(CStr(.Cells(Row, ColIdx("목")).Value))
            ' NumericV falls back to 0, so a blank 순번, mcSeq or Auto cell reads as 0. An Auto
            ' (jAuto) value of 0 decides every later choice between removing a row and hiding it.
            Dim MySeq As Double = Convert.ToDouble(NumericV(.Cells(Row, ColIdx("순번")), 0))
            Dim McSeq As Integer = Convert.ToInt32(NumericV(.Cells(Row, ColIdx("mcSeq")), 0))
            Dim jAuto As Double = Convert.ToDouble(NumericV(.Cells(Row, ColIdx("Auto")), 0))
            Dim Bohogubun As String = Trim(CStr(.Cells(Row, ColIdx("보호구분")).Value))
            ' A row with neither code nor name skips every check. Removing it and adding one row
            ' keeps the sheet's total row count unchanged.
            If Trim(Mycode) = "" And Trim(MyMyung) = "" Then
                .RemoveRows(Row, 1)
                .RowCount += 1
                Exit Sub
            End If

            ' The message shown depends on WSREC.DrugBogoGubun; in both cases the row is left
            ' untouched.
            If Yakguk_Locked(Row, "진료내역") Then
                If WSREC.DrugBogoGubun = "1" Then
                    Msg("조제보고 사용중일 경우 약국 또는 주사실에서 처리된 데이터는 삭제 혹은 변경할 수 없습니다.")
                Else
                    Msg(Mycode & "(" & MyMyung & ")" & " 은(는)" & vbCrLf & "`마약류통합관리시스템`에 보고완료된 데이터입니다.!!" & vbCrLf & "삭제나 수정할 수 없습니다..!!")
                End If
                Exit Sub
            End If
            If Acting_Locked(Row, "진료내역") Then
                Msg("액팅 처리가 된 경우 삭제 혹은 변경할 수 없습니다.")
                Exit Sub
            End If

            '심사관련 Ver 1.2 심평원추나요법 여부
            If UCase(WSREC.UseChuna) = "Y" AndAlso BaseListData.연동관련.한방추나요법 AndAlso Hanbang AndAlso (PGNAME = "한방진료실" Or PGNAME = "한방수납등록" Or PGNAME = "병동등록") AndAlso WSREC.HanbangYn AndAlso
                (Trim(CurrentRecord.Yuhyung) = "04" Or Trim(CurrentRecord.Yuhyung) = "05" Or Trim(CurrentRecord.Yuhyung) = "07") AndAlso (Trim(CurrentRecord.Ymd) >= "20190408") AndAlso Trim(MyHang) = "04" AndAlso (Trim(MyMok) = "53" Or Trim(MyMok) = "54") Then
                ' The outer condition limits this check to 항 "04" with 목 "53" or "54", and 유형 04,
                ' 05 or 07, on or after a cutoff. Dates are yyyyMMdd strings, so the >= string
                ' comparison orders them correctly. The repository lookup runs only when both the
                ' record Auto and the row Auto are above 0.
                If CurrentRecord.Auto > 0 AndAlso jAuto > 0 AndAlso ChunalistRepository.IsSubmit(CurrentRecord.Auto, jAuto, CurrentRecord.Saup, CurrentRecord.Ymd) Then
                    Msg("심평원에 제출된 추나요법이 존재합니다.!!" & vbCrLf & vbCrLf &
                        "삭제할 수 없습니다.!!")
                    Exit Sub
                End If
            End If
            '자동차보험 한방첩약 제출이력 여부
            If BaseListData.연동관련.자동차보험 AndAlso Hanbang AndAlso (PGNAME = "한방진료실" Or PGNAME = "한방수납등록" Or PGNAME = "병동등록") AndAlso Trim(CurrentRecord.Yuhyung) = "07" AndAlso
                (Trim(CurrentRecord.Ymd) >= "20240221") AndAlso Trim(MyHang) = "03" AndAlso
                Trim(MyMok) = "40" Then
                ' Same pattern, for 유형 "07" with 항 "03" and 목 "40" after its own cutoff: a
                ' submitted entry blocks the delete.
                If CurrentRecord.Auto > 0 AndAlso jAuto > 0 AndAlso clsCalcModule.herbsCarIsSubmit(CurrentRecord.Auto, jAuto, CurrentRecord.Saup, CurrentRecord.Ymd) Then
                    Msg("심평원에 제출된 자동차보험 한방첩약이 존재합니다.!!" & vbCrLf & vbCrLf &
                        "삭제할 수 없습니다.!!")
                    Exit Sub
                End If
            End If
            '건강보험 첩약시범 제출이력 여부
            If BaseListR.첩약건보.사용 AndAlso Hanbang AndAlso
                (PGNAME = "한방진료실" Or PGNAME = "한방수납등록") AndAlso
                Trim(CurrentRecord.Weibgu) = "2" AndAlso Trim(CurrentRecord.Yuhyung) = "04" AndAlso Trim(CurrentRecord.Ymd) >= "20240429" AndAlso
                Trim(MyHang) = "03" AndAlso Trim(MyMok) = "11" Then
                ' Same pattern, for 위비구 "2", 유형 "04", 항 "03" and 목 "11"; this check is not offered
                ' on the 병동등록 screen.
                If CurrentRecord.Auto > 0 AndAlso jAuto > 0 AndAlso HerbsRxRepository.herbsIsSubmit(CurrentRecord.Auto, jAuto, CurrentRecord.Saup, CurrentRecord.Ymd) Then
                    Msg("심평원에 제출된 건강보험 첩약시범사업 첩약처방이 존재합니다.!!" & vbCrLf & vbCrLf &
                        "삭제할 수 없습니다.!!")
                    Exit Sub
                End If
            End If

            If UCase(WSREC.Setup94) = "Y" Then
                ' With Setup94 on, a coded row whose User differs from the current user ID
                ' (case-insensitive) cannot be deleted. Exempt cases are rows with a blank User,
                ' schedule dates on or before the cutoff, and users whose Part is "9".
                If Trim(Mycode) <> "" And Trim(MyUser) <> "" And UCase(Trim(_currentUser.ID)) <> UCase(Trim(MyUser)) And Trim(myYmd) > "20041130" And Trim(_currentUser.Part) <> "9" Then
                    Msg("다른 사용자가 등록한 코드는 삭제할수 없습니다.!!")
                    Exit Sub
                End If
            End If
            ' The check runs only when CanDataUpdate is set, Setup22 starts with "Y", at least one
            ' department flag is on, and the row has an Auto value. 부서 is compared as a string, so
            ' "05" and "09" qualify while "06" through "08" do not.
            If CanDataUpdate AndAlso (Strings.Left(WSREC.Setup22, 1) = "Y" _
                And (WSREC.YakukYn Or WSREC.JusasilYn Or WSREC.IhakYn Or WSREC.GumsasilYn Or WSREC.XrayYn Or WSREC.PandokYn) _
                And (Trim(MyBubseo) < "06" Or Trim(MyBubseo) = "09") _
                And jAuto > 0) Then
                Dim mySuname As String = ""
                ' mySuname is passed in empty and then used in the message to name the place that
                ' already handled the row.
                If JiwonExist(CurrentRecord, myYmd, Mycode, jAuto, MyBubseo, mySuname, Hanbang) Then
                    Msg("코드 " & Mycode & " 는  " & mySuname & " 에서 이미 처리된 데이터입니다. " & vbCrLf & mySuname & "에 문의하세요....")
                    Exit Sub
                Else
                    If Trim(MyG) = "M" Then '묶음코드인 경우 묶음에 속한 코드가 지원건이면 삭제 불가
                        ' For a grouped code, each member row is checked too, so an
                        ' already-handled member also blocks deleting the group.
                        If Not mcJiwonCheck(Row, Mycode, myYmd) Then Exit Sub
                    End If
                End If
            End If
            ' Rows under 항 "02" with 목 starting with "9" cannot be deleted once FdCheck finds a
            ' completed flag for them.
            If Trim(MyHang) = "02" And (Strings.Left(MyMok, 1) = "9") AndAlso FdCheck(myYmd, Mycode, jAuto) Then
                Msg("코드 " & Mycode & " 는  배식이 완료된 데이터입니다.!!" & vbCrLf & "영양실에 문의하세요....")
                Exit Sub
            End If
            ' Grouped code: the header row goes first, then its members. With blockDelete set,
            ' this branch is skipped, along with the reference-note removal in the other branch.
            If Trim(MyG) = "M" And Not blockDelete Then
                Dim Chkard As String
                Dim YScode As String
                YScode = "A"
                ' For a patient under 8, mce index 'C' is used if the code has any 'C' row,
                ' otherwise 'A'. For example, at age 5 with 'C' rows present, the member list
                ' comes from the 'C' rows.
                If CurrentRecord.Age < 8 Then
                    stSql = " SELECT 1 FROM " & Tbl("mce")
                    stSql = stSql & " WHERE mce_code= '" & Replace(Replace(Mycode, "\", "\\"), "'", "''") & "' "
                    stSql = stSql & " AND mce_index = 'C' "
                    Dt = My_SELECT(DbConnection, stSql, WSREC.DBDir)
                    If Dt.Rows.Count = 0 Then
                        YScode = "A"
                    Else
                        YScode = "C"
                    End If
                    Dt = Nothing
                End If

                ' The header is hidden or removed before its members are searched. The member
                ' search starts at Row, so it looks only at rows at or below the header.
                If jAuto > 0 Then
                    .Cells(Row, ColIdx("DC")).Value = "1"
                    .Rows(Row).Visible = False
                    VisibleFocus(Row)
                Else
                    .RemoveRows(Row, 1)
                    .RowCount += 1
                End If

                If McSeq > 0 And UCase(SETUPGROUPTREE) <> "N" Then
                    ' When the header row has been removed, its first member has shifted up into
                    ' Row. Passing Row - 1 lets spreadGroupDelete's scan, which stops at sRow + 1,
                    ' still reach it: with the header at 10, the scan covers down to row 10.
                    If jAuto = 0 Then Row = Row - 1
                    spreadGroupDelete(PrescriptionSpread.Sheets("진료내역"), Row, McSeq)
                Else
                    ' Without mcSeq grouping, the member codes come from mce in mce_dup order. For
                    ' each one, the first matching row at or after Row is hidden or removed.
                    stSql = " SELECT mce_yscode FROM " & Tbl("mce")
                    stSql = stSql & " WHERE mce_code = '" & Replace(Replace(Mycode, "\", "\\"), "'", "''") & "' "
                    stSql = stSql & " AND mce_index = '" & YScode & "' "
                    stSql = stSql & " ORDER BY mce_dup ASC "
                    Dt = My_SELECT(DbConnection, stSql, WSREC.DBDir)
                    If Dt.Rows.Count > 0 Then
                        For Each DtR As DataRow In Dt.Rows
                            Chkard = UCase(DtR("mce_yscode") & "")
                            ' grouped item delete
                            For i As Integer = Row To .GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                                ' Skipping rows that are already hidden and flagged DC lets a code
                                ' listed twice in mce reach its second row instead of the first
                                ' again.
                                If Not .Rows(i).Visible And Trim(.Cells(i, ColIdx("DC")).Value) = "1" Then Continue For
                                If UCase(Trim(.Cells(i, ColIdx("코드")).Value)) = UCase(Chkard) Then
                                    jAuto = Convert.ToDouble(NumericV(.Cells(i, ColIdx("Auto")), 0))
                                    If jAuto > 0 Then
                                        .Cells(i, ColIdx("DC")).Value = "1"
                                        .Rows(i).Visible = False
                                        VisibleFocus(i)
                                    Else
                                        .RemoveRows(i, 1)
                                        .RowCount += 1
                                    End If
                                    Exit For
                                End If
                            Next
                        Next 'DtR
                    End If
                    Dt = Nothing
                End If
            Else
                ' For a non-grouped row, the matching reference note is removed from frmChamgo by
                ' code and 순번, except on the 처방일괄입력 screen.
                If Public_Main.PGNAME <> "처방일괄입력" Then
                    CType(Public_Main.frmChamgo, frmConsultation).RemoveJinryoChamgo(Mycode, CInt(MySeq))
                End If
                If jAuto > 0 Then
                    .Cells(Row, ColIdx("DC")).Value = "1"
                    .Rows(Row).Visible = False
                    VisibleFocus(Row)
                Else
                    .RemoveRows(Row, 1)
                    .RowCount += 1
                    RemoveCount += 1
                End If
            End If
            ' LeaveRow is called once after the delete. If the sheet has no data rows left, the
            ' totals SCHONGTO and SHAESU are reset to 0.
            If Not blockDelete Then
                LeaveRow(CurrentRecord, False, False)
                If .GetLastNonEmptyRow(NonEmptyItemFlag.Data) = -1 Then
                    Public_Main.SCHONGTO = 0
                    Public_Main.SHAESU = 0
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Returns True unless a member of group Code that has an Auto value is reported by JiwonExist;
    ''' in that case it shows a message naming both the group and the member. The index ('A' or 'C')
    ''' is chosen by the same age rule as oneDelete. Only the first matching row at or after sRow is
    ''' checked for each member code.
    ''' </summary>
    Private Function mcJiwonCheck(sRow As Integer, Code As String, Ymd As String) As Boolean
        mcJiwonCheck = True
        Dim Chkard As String
        Dim YScode As String
        Dim stSql As String
        Dim dt As DataTable
        YScode = "A"
        If CurrentRecord.Age < 8 Then
            stSql = " SELECT 1 FROM " & Tbl("mce")
            stSql = stSql & " WHERE mce_code= '" & Replace(Replace(Code, "\", "\\"), "'", "''") & "' "
            stSql = stSql & " AND mce_index = 'C' "
            dt = My_SELECT(DbConnection, stSql, WSREC.DBDir)
            If dt.Rows.Count = 0 Then
                YScode = "A"
            Else
                YScode = "C"
            End If
            dt = Nothing
        End If
        stSql = " SELECT mce_yscode FROM " & Tbl("mce")
        stSql = stSql & " WHERE mce_code = '" & Replace(Replace(Code, "\", "\\"), "'", "''") & "' "
        stSql = stSql & " AND mce_index = '" & YScode & "' "
        stSql = stSql & " ORDER BY mce_dup ASC "
        dt = My_SELECT(DbConnection, stSql, WSREC.DBDir)
        If dt.Rows.Count > 0 Then
            Dim aSheet = PrescriptionSpread.Sheets("진료내역")
            Dim ColIdx As Func(Of String, Integer) = Function(TagStr As String) aSheet.Columns(TagStr).Index
            For Each DtR As DataRow In dt.Rows
                Chkard = UCase(DtR("mce_yscode") & "")
                ' grouped item delete
                For i As Integer = sRow To aSheet.GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                    If UCase(Trim(aSheet.Cells(i, ColIdx("코드")).Value)) = UCase(Chkard) Then
                        ' The cell's own trimmed code, in its original case, replaces the
                        ' uppercased mce value, so JiwonExist and the message receive the code as
                        ' it appears in the sheet.
                        Chkard = Trim(aSheet.Cells(i, ColIdx("코드")).Value)
                        Dim Myname As String = Trim(aSheet.Cells(i, ColIdx("명칭")).Value)
                        Dim MyGb As String = Trim(aSheet.Cells(i, ColIdx("G")).Value)
                        Dim MyBubseo As String = Trim(aSheet.Cells(i, ColIdx("부서")).Value)
                        Dim jAuto As Double = Convert.ToDouble(NumericV(aSheet.Cells(i, ColIdx("Auto")), 0))
                        If jAuto > 0 Then
                            Dim mySuname As String = ""
                            If JiwonExist(CurrentRecord, Ymd, Chkard, jAuto, MyBubseo, mySuname, Hanbang) Then
                                Msg("묶음코드(" & Code & ") 에속한 코드 " & Chkard & " 은(는) " & mySuname & " 에서 이미 처리된 데이타입니다. " & vbCrLf & mySuname & "에 문의하세요....")
                                Return False
                            End If
                        End If
                        Exit For
                    End If
                Next
            Next
        End If
        dt = Nothing
    End Function
    ''' <summary>
    ''' Returns True when the fd table has a row for the current Saup, the given date, the chart,
    ''' the code and the jyAuto value with any of the three check flags set to "1". Backslashes and
    ''' quotes in the string values are doubled before they are embedded.
    ''' </summary>
    Private Function FdCheck(Ymd As String, ysCode As String, jyAuto As Double) As Boolean
        Dim stSql As String
        Dim Dt As DataTable
        stSql = " SELECT fd_chart FROM fd "
        stSql = stSql & " WHERE fd_saup = '" & Replace(Replace(CurrentRecord.Saup, "\", "\\"), "'", "''") & "' "
        stSql = stSql & " AND fd_ymd = '" & Replace(Replace(Ymd, "\", "\\"), "'", "''") & "' "
        stSql = stSql & " AND fd_chart = '" & Replace(Replace(CurrentRecord.Chart, "\", "\\"), "'", "''") & "' "
        stSql = stSql & " AND fd_yscode = '" & Replace(Replace(ysCode, "\", "\\"), "'", "''") & "' "
        stSql = stSql & " AND fd_jyauto = " & jyAuto & " "
        stSql = stSql & " AND ( fd_bchk = '1' OR fd_lchk = '1' or fd_dchk = '1' )"
        Dt = My_SELECT(DbConnection, stSql, WSREC.DBDir)
        If Dt.Rows.Count = 0 Then
            FdCheck = False
        Else
            FdCheck = True
        End If
    End Function
    ''' <summary>
    ''' Scans from the last data row up to sRow + 1, bottom-up, so removing a row does not shift
    ''' rows not yet visited. Rows with mcSeq 0 or an existing DC flag are skipped. Rows whose mcSeq
    ''' equals omcSeq are flagged and hidden if they have an Auto value, otherwise removed.
    ''' </summary>
    Public Sub spreadGroupDelete(sv As FarPoint.Win.Spread.SheetView, sRow As Integer, omcSeq As Integer)
        Dim sheet = sv

        ' After a row is hidden, this moves the active cell to the first visible row below it,
        ' keeping the current column.
        Dim Scrollflag As Action(Of Integer) = Sub(tRow As Integer)
                                                   With PrescriptionSpread.Sheets("진료내역")
                                                       For i As Integer = tRow + 1 To .RowCount - 1
                                                           If .Rows(i).Visible Then
                                                               .SetActiveCell(i, .ActiveColumnIndex)
                                                               Exit For
                                                           End If
                                                       Next
                                                   End With
                                               End Sub

        Dim ColIdx As Func(Of String, Integer) = Function(TagStr As String) sheet.Columns(TagStr).Index
        ' grouped item delete
        For Row As Integer = sheet.GetLastNonEmptyRow(NonEmptyItemFlag.Data) To sRow + 1 Step -1
            Dim tmcSeq As Integer = Convert.ToInt32(NumericV(sheet.Cells(Row, ColIdx("mcSeq")), 0))
            If tmcSeq <> 0 Then
                If Trim(sheet.Cells(Row, ColIdx("DC")).Value) = "1" Then Continue For
                Dim jAuto As Double = Convert.ToDouble(NumericV(sheet.Cells(Row, ColIdx("Auto")), 0))
                If tmcSeq = omcSeq Then
                    If jAuto > 0 Then
                        sheet.Cells(Row, ColIdx("DC")).Value = "1"
                        sheet.Rows(Row).Visible = False
                        Scrollflag(Row)
                    Else
                        sheet.RemoveRows(Row, 1)
                        ' Adding a row after each removal keeps the sheet's row count constant, as
                        ' oneDelete also does.
                        sheet.RowCount += 1
                    End If
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Switches frmConsultation to tab index 1, fills its code, sequence, name, reference selection
    ''' and text from the arguments, and makes it visible.
    ''' </summary>
    Public Sub ChamgoAdd(ByVal Row As Integer, ysCode As String, ysMyung As String, spCode As String, jySeq As Integer, Optional jxChamgo As String = "")
        With frmConsultation
            .tab_Main.SelectedTabIndex = 1
            .Tab_Display(1)
            .txt_Yscode.Text = ysCode
            .txt_JyDup.Text = jySeq
            .txt_Ysmyung.Text = ysMyung
            .com_Chamgo.SelectedValue = spCode
            .mTxt_chamgo.Text = jxChamgo
            .Visible = True
        End With
    End Sub
    ''' <summary>
    ''' On each tick, a sheet whose data flag is set has its tab switched between Magenta and the
    ''' default colour, which makes it blink. Sheets whose flag is false are not touched.
    ''' </summary>
    Private Sub OrderTimer_Tick(sender As Object, e As EventArgs) Handles OrderTimer.Tick
        Dim arrSheetList() As String = {"PRN", "인슐린처방", "타과오더"}
        For Each selItem As String In arrSheetList
            ' 클릭된 탭에 해당하는 시트에 데이타가 존재하는지 여부를 체크해서 PRN, Insulin, 타과오더 존재 여부에 따라서 
            ' 탭에 깜빡이는 효과를 부여한다...... 데이타 존재하지않을때는 깜빡이지않음.. 흰색고정..
            If (selItem = "PRN" And PRNExists) Or (selItem = "인슐린처방" And InsulinExists) Or (selItem = "타과오더" And TaOrderExists) Then
                Dim stabIndex As Integer = GetSheetIndex(selItem)
                If PrescriptionSpread.TabStrip(stabIndex).BackColor <> Color.Magenta Then
                    SheetTabColor(selItem, Color.Magenta)
                Else
                    PrescriptionSpread.TabStrip(stabIndex).BackColor = Nothing
                End If
            End If
        Next
    End Sub
#End Region

#Region "==================================================필드"
#End Region
End Class
