Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Misc
Imports FarPoint.Win
Imports ComPublic.modEMRWardRecord
Imports cspModCommon
Imports cspModCommon.modCommon
Imports cspModComSpread.modComSpread

Partial Public Class frmIOSheet
    Inherits UserControl

    ''' <summary>
    ''' Nothing is written until every sheet row has passed its checks, because rows are first
    ''' gathered into mList and the SQL runs only in the loop after it; any failed check returns
    ''' False and leaves the database untouched.
    ''' </summary>
    Function mSave() As Boolean
        If Trim(WardRecord.Chart) = "" Then
            Msg("선택된 환자가 없습니다.")
            Return False
        End If

        ' Only an aInsert value of "1" allows saving; any other value, blank included, stops here.
        If Trim(_currentUser.aInsert) <> "1" Then
            Msg(_currentUser.Name & "님은 `입력`권한이 없습니다.!!" & vbCrLf & vbCrLf & "권한관리자에게 문의하세요.!!")
            Return False
        End If

        Dim Rec = New nsIORecord
        ' The day being edited comes from lblDay.Tag, falling back to the ward record's day when
        ' the tag is blank.
        Dim Ymd As String = Trim(lblDay.Tag)
        If Ymd = "" Then
            Ymd = WardRecord.Ymd
        End If
        Dim sSql As String
        Dim mList As List(Of nsIORecord) = New List(Of nsIORecord)

        ' nsIORecordClear gives every string field "", so fields this method never fills, such as
        ' in_FluidTime and Dc, go into the SQL as empty text.
        nsIORecordClear(Rec)

        ' These patient and admission fields are the same for every row saved in this call; only
        ' the per-row fields below are overwritten on each pass.
        Rec.itAuto = 0
        Rec.Ibymd = Trim(WardRecord.Ibymd)
        Rec.Ymd = Ymd
        Rec.Check = "1"
        Rec.Saup = Trim(WardRecord.Saup)
        Rec.Chart = Trim(WardRecord.Chart)
        Rec.Yuhyung = Trim(WardRecord.Yuhyung)
        Rec.Jinchal = Trim(WardRecord.Jinchal)
        Rec.bsCode = Trim(WardRecord.bsCode)
        Rec.Suname = Trim(WardRecord.Suname)
        Rec.Nai = Trim(WardRecord.Nai)
        Rec.Sex = Trim(WardRecord.Sex)
        Rec.Jumin = Trim(WardRecord.Jumin)
        ' Counts the admission day as day 1: a record day two days after Ibymd gives 2 + 1 = 3.
        Rec.ibTerm = DateDiff("d", Dtrim(Rec.Ibymd), Dtrim(Rec.Ymd)) + 1

        With sprIO.Sheets(0)
            For i As Integer = 0 To .RowCount - 1
                ' Only rows whose 구분 starts with D, E, N or M are saved; any other first
                ' character, including the blank entry row the sheet keeps at the end, skips the
                ' row without a message.
                Rec.Shift = UCase(Mid(.Cells(i, .Columns("구분").Index).Value, 1, 1))
                Select Case Rec.Shift
                    Case "D", "E", "N", "M"
                        ' The time is stored without the colon, so "09:30" becomes "0930"; a blank
                        ' time takes the current time as HHmm.
                        Rec.ioTime = Replace(.Cells(i, .Columns("시간").Index).Text, ":", "")
                        If Trim(Rec.ioTime) = "" Then Rec.ioTime = Format(Now, "HHmm")
                        Rec.Nurse = .Cells(i, .Columns("작성자").Index).Value
                        If Trim(Rec.Nurse) = "" Then Rec.Nurse = _currentUser.Name
                        ' The kind is the upper-cased first character of 종류. For kind "F" the
                        ' diet, water and etc intake fields are forced to 0 (etc text to Nothing),
                        ' while the fluid fields below are still read.
                        Rec.in_Index = UCase(Strings.Left(.Cells(i, .Columns("종류").Index).Value, 1))
                        Rec.in_DietG = If(Rec.in_Index = "F", 0, returnDec(.Cells(i, .Columns("Dietg").Index).Value))
                        ' Diet cc is read only when the ward setting Dietcc추가 is on; otherwise it
                        ' is 0 and never counts in the total.
                        If BaseListData.병동.Dietcc추가 Then
                            Rec.in_DietCC = returnDec(CellX(sprIO.Sheets(0), i, "Dietcc").Value)
                        Else
                            Rec.in_DietCC = 0
                        End If
                        Rec.in_DietCal = If(Rec.in_Index = "F", 0, returnDec(.Cells(i, .Columns("Dietkcal").Index).Value))
                        Rec.in_Water = If(Rec.in_Index = "F", 0, returnDec(.Cells(i, .Columns("Watercc").Index).Value))
                        Rec.in_Etc = If(Rec.in_Index = "F", Nothing, .Cells(i, .Columns("Etc내용").Index).Value)
                        Rec.in_EtcCc = If(Rec.in_Index = "F", 0, returnDec(.Cells(i, .Columns("Etccc").Index).Value))
                        Rec.in_EtcCal = If(Rec.in_Index = "F", 0, returnDec(.Cells(i, .Columns("Etckcal").Index).Value))
                        Rec.in_FluidName = .Cells(i, .Columns("Fluid종류").Index).Value
                        Rec.in_FluidCc = returnDec(.Cells(i, .Columns("Fluidcc").Index).Value)
                        Rec.in_Fluid = returnDec(.Cells(i, .Columns("Fluidkcal").Index).Value)
                        ' With IOSheet수분섭취량포함안함 set, diet grams leave the cc total: DietG 200,
                        ' Water 100, EtcCc 50 and FluidCc 500 give 650 (plus diet cc if Dietcc추가
                        ' is on); without the setting, diet grams count as cc and the same row
                        ' gives 850.
                        If BaseListData.병동.IOSheet수분섭취량포함안함 Then
                            If BaseListData.병동.Dietcc추가 Then
                                Rec.in_TotalCc = Rec.in_DietCC + Rec.in_Water + Rec.in_EtcCc + Rec.in_FluidCc
                            Else
                                Rec.in_TotalCc = Rec.in_Water + Rec.in_EtcCc + Rec.in_FluidCc
                            End If
                        Else
                            Rec.in_TotalCc = Rec.in_DietG + Rec.in_Water + Rec.in_EtcCc + Rec.in_FluidCc
                        End If

                        ' in_Fluid holds the fluid kcal from Fluidkcal, so the calorie total is
                        ' diet, etc and fluid kcal.
                        Rec.in_TotalCal = Rec.in_DietCal + Rec.in_EtcCal + Rec.in_Fluid

                        ' Any kind letter outside O, L, N, G, P, F, J or blank drops the row
                        ' silently, even after its totals were worked out.
                        Select Case Rec.in_Index
                            Case "O", "L", "N", "G", "P", "F", "J", ""
                            Case Else
                                Continue For
                        End Select

                        ' A blank kind is allowed only when the row has no intake amount;
                        ' otherwise the whole save stops.
                        If Rec.in_Index = "" AndAlso (Rec.in_TotalCc > 0 OrElse Rec.in_TotalCal > 0) Then
                            Msg("InTake 종류를 선택하세요.!!")
                            Return False

                        End If
                        Rec.out_UrineFreq = returnDec(.Cells(i, .Columns("Urine횟수").Index).Value)
                        Rec.out_Urine = returnDec(.Cells(i, .Columns("Urinecc").Index).Value)
                        Rec.out_StoolNum = returnDec(.Cells(i, .Columns("Stool횟수").Index).Value)
                        Rec.out_Stool = returnDec(.Cells(i, .Columns("Stool").Index).Value)
                        Rec.out_Vomit = returnDec(.Cells(i, .Columns("Vomit").Index).Value)
                        Rec.out_Etc = returnDec(.Cells(i, .Columns("Etc").Index).Value)
                        ' The output total adds only the cc fields; the urine and stool counts
                        ' stay out of it.
                        Rec.out_Total = Rec.out_Urine + Rec.out_Stool + Rec.out_Vomit + Rec.out_Etc

                        Rec.Etc1 = CellX(sprIO.Sheets(0), i, "Diet종류").Value
                        Rec.Etc2 = .Cells(i, .Columns("비고").Index).Value
                        'userid
                        Rec.inUser = .Cells(i, .Columns("Username").Index).Value
                        If Trim(Rec.inUser) = "" Then Rec.inUser = _currentUser.ID
                        ' Auto carries the row's io_auto; a value above 0 selects the UPDATE
                        ' branch below, 0 the REPLACE branch.
                        Rec.Auto = returnDec(.Cells(i, .Columns("Auto").Index).Value)
                        Rec.inDate = .Cells(i, .Columns("입력일시").Index).Value
                        Rec.Batch = .Cells(i, .Columns("일괄").Index).Value
                        ' Batch is normalized to "1" or "0", and the batch time (colon removed) is
                        ' kept only for batch rows.
                        If Trim(Rec.Batch) <> "1" Then Rec.Batch = "0"
                        Rec.batchTime = Replace(.Cells(i, .Columns("일괄입력시간").Index).Value, ":", "")
                        If Trim(Rec.Batch) <> "1" Then Rec.batchTime = ""

                        ' A row whose intake totals, output total and both counts are all 0 aborts
                        ' the whole save, so a row with only a kind or time set is rejected.
                        If Rec.in_TotalCc = 0 And Rec.in_TotalCal = 0 And Rec.out_Total = 0 And Rec.out_UrineFreq = 0 And Rec.out_StoolNum = 0 Then
                            Msg("자료를 입력하세요.!!")
                            Return False
                        End If
                        mList.Add(Rec)
                End Select
            Next
        End With
        For i As Integer = 0 To mList.Count - 1
            Rec = mList(i)
            ' The UPDATE leaves io_chart, io_ymd, io_jumin, io_batch, io_batchtime, io_indate and
            ' io_inuser as first stored, and stamps io_update and io_upuser instead.
            If Rec.Auto > 0 Then
                sSql = ""
                sSql = sSql & vbCrLf & " UPDATE nsiosheet SET "
                sSql = sSql & vbCrLf & "  io_shift = '" & Rec.Shift & "' "
                sSql = sSql & vbCrLf & ", io_etc2 = '" & SqlText(Rec.Etc2) & "'"
                sSql = sSql & vbCrLf & ", io_ibymd = '" & Rec.Ibymd & "'"
                sSql = sSql & vbCrLf & ", io_check = '" & Rec.Check & "'"
                sSql = sSql & vbCrLf & ", io_saup = '" & Rec.Saup & "'"
                sSql = sSql & vbCrLf & ", io_yuhyung = '" & Rec.Yuhyung & "'"
                sSql = sSql & vbCrLf & ", io_jinchal = '" & Rec.Jinchal & "'"
                sSql = sSql & vbCrLf & ", io_bscode = '" & Rec.bsCode & "'"
                sSql = sSql & vbCrLf & ", io_suname = '" & Rec.Suname & "'"
                sSql = sSql & vbCrLf & ", io_nai = '" & Rec.Nai & "'"
                sSql = sSql & vbCrLf & ", io_sex = '" & Rec.Sex & "'"
                sSql = sSql & vbCrLf & ", io_ibterm = " & Rec.ibTerm
                sSql = sSql & vbCrLf & ", io_time = '" & SqlText(Rec.ioTime) & "'"
                sSql = sSql & vbCrLf & ", io_nurse = '" & SqlText(Rec.Nurse) & "'"
                sSql = sSql & vbCrLf & ", io_in_index = '" & Rec.in_Index & "'"
                sSql = sSql & vbCrLf & ", io_in_dietg = " & Rec.in_DietG
                sSql = sSql & String.Format(", io_in_dietcc = {0} ", Rec.in_DietCC)
                sSql = sSql & vbCrLf & ", io_in_dietcal = " & Rec.in_DietCal
                sSql = sSql & vbCrLf & ", io_in_water = " & Rec.in_Water
                sSql = sSql & vbCrLf & ", io_in_etc = '" & SqlText(Rec.in_Etc) & "'"
                sSql = sSql & vbCrLf & ", io_in_etccc = " & Rec.in_EtcCc
                sSql = sSql & vbCrLf & ", io_in_etccal = " & Rec.in_EtcCal
                sSql = sSql & vbCrLf & ", io_in_fluidname = '" & SqlText(Rec.in_FluidName) & "'"
                sSql = sSql & vbCrLf & ", io_in_fluidtime = '" & SqlText(Rec.in_FluidTime) & "'"
                sSql = sSql & vbCrLf & ", io_in_fluidcc = " & Rec.in_FluidCc
                sSql = sSql & vbCrLf & ", io_in_fluid = " & Rec.in_Fluid
                sSql = sSql & vbCrLf & ", io_in_totalcc = " & Rec.in_TotalCc
                sSql = sSql & vbCrLf & ", io_in_totalcal = " & Rec.in_TotalCal
                sSql = sSql & vbCrLf & ", io_out_UrineFreq = " & Rec.out_UrineFreq
                sSql = sSql & vbCrLf & ", io_out_urine = " & Rec.out_Urine
                sSql = sSql & vbCrLf & ", io_out_stool = " & Rec.out_Stool
                sSql = sSql & vbCrLf & ", io_out_vomit = " & Rec.out_Vomit
                sSql = sSql & vbCrLf & ", io_out_etc = " & Rec.out_Etc
                sSql = sSql & vbCrLf & ", io_out_total = " & Rec.out_Total
                sSql = sSql & vbCrLf & ", io_update = DATE_FORMAT(now(),'%Y%m%d%H%i%s')"
                sSql = sSql & vbCrLf & ", io_upuser = '" & _currentUser.ID & "' "
                sSql = sSql & vbCrLf & ", io_etc1 = '" & SqlText(Rec.Etc1) & "' "
                sSql = sSql & vbCrLf & ", io_etc2 = '" & SqlText(Rec.Etc2) & "' "
                ' io_etc3 holds the stool count as text, in both the UPDATE and the insert.
                sSql = sSql & vbCrLf & ", io_etc3 = '" & Rec.out_StoolNum & "' "
                sSql = sSql & vbCrLf & "WHERE io_auto = " & Rec.Auto & " "
                My_EXECUTE(DbConnection, sSql, WSREC.DBDir)
            Else
                sSql = ""
                ' The column list and the value lists below must stay in the same order. io_jumin
                ' is written as '', io_indate gets the server time as yyyyMMddHHmmss, and
                ' io_update, io_dcdate and all sign and cert columns start empty.
                sSql = sSql & vbCrLf & "REPLACE INTO nsiosheet "
                sSql = sSql & vbCrLf & "  ( io_auto, io_itauto, io_ibymd, io_ymd, io_check, io_saup, io_chart, io_yuhyung, io_jinchal, io_bscode, io_suname, io_nai, io_sex, io_jumin"
                sSql = sSql & vbCrLf & ", io_ibterm, io_shift, io_time, io_nurse, io_batch, io_batchtime, io_in_index, io_in_dietg, io_in_dietcc, io_in_dietcal, io_in_water, io_in_etc, io_in_etccc"
                sSql = sSql & vbCrLf & ", io_in_etccal, io_in_fluidname, io_in_fluidtime, io_in_fluidcc, io_in_fluid, io_in_totalcc, io_in_totalcal, io_in_spare1, io_in_spare2"
                sSql = sSql & vbCrLf & ", io_in_spare3, io_in_spare4, io_in_spare5, io_out_urinefreq, io_out_urine, io_out_stool, io_out_vomit, io_out_etc, io_out_total, io_out_spare1"
                sSql = sSql & vbCrLf & ", io_out_spare2, io_out_spare3, io_out_spare4, io_out_spare5, io_dc, io_indate, io_update, io_dcdate, io_inuser, io_upuser, io_dcuser"
                sSql = sSql & vbCrLf & ", io_insign, io_upsign, io_dcsign, io_incert, io_upcert, io_dccert, io_etc1, io_etc2, io_etc3, io_etc4, io_etc5 ) "
                sSql = sSql & vbCrLf & " VALUES ( "
                sSql = sSql & vbCrLf & "  " & Rec.Auto & ", " & Rec.itAuto & ", '" & Rec.Ibymd & "', '" & Rec.Ymd & "', '" & Rec.Check & "', '" & Rec.Saup & "', '" & Rec.Chart & "', '" & Rec.Yuhyung & "'"
                sSql = sSql & vbCrLf & ", '" & Rec.Jinchal & "', '" & Rec.bsCode & "', '" & Rec.Suname & "', '" & Rec.Nai & "', '" & Rec.Sex & "', '', " & Rec.ibTerm & ", '" & Rec.Shift & "'"
                sSql = sSql & vbCrLf & ", '" & SqlText(Rec.ioTime) & "', '" & SqlText(Rec.Nurse) & "', '" & Rec.Batch & "', '" & SqlText(Rec.batchTime) & "', '" & Rec.in_Index & "', " & Rec.in_DietG & ", " & Rec.in_DietCC & ", " & Rec.in_DietCal
                sSql = sSql & vbCrLf & ", " & Rec.in_Water & ", '" & SqlText(Rec.in_Etc) & "', " & Rec.in_EtcCc & ", " & Rec.in_EtcCal & ", '" & SqlText(Rec.in_FluidName) & "', '" & SqlText(Rec.in_FluidTime) & "'"
                sSql = sSql & vbCrLf & ", " & Rec.in_FluidCc & ", " & Rec.in_Fluid & ", " & Rec.in_TotalCc & ", " & Rec.in_TotalCal & ", " & Rec.in_Spare1 & ", " & Rec.in_Spare2 & ", " & Rec.in_Spare3
                sSql = sSql & vbCrLf & ", " & Rec.in_Spare4 & ", " & Rec.in_Spare5 & ", " & Rec.out_UrineFreq & ", " & Rec.out_Urine & ", " & Rec.out_Stool & ", " & Rec.out_Vomit & ", " & Rec.out_Etc
                sSql = sSql & vbCrLf & ", " & Rec.out_Total & ", " & Rec.out_Spare1 & ", " & Rec.out_Spare2 & ", " & Rec.out_Spare3 & ", " & Rec.out_Spare4 & ", " & Rec.out_Spare5 & ", '" & Rec.Dc & "'"
                sSql = sSql & vbCrLf & ", DATE_FORMAT(now(),'%Y%m%d%H%i%s'), '', '', '" & SqlText(Rec.inUser) & "', '', '', '', '', '', '', '', '', '" & SqlText(Rec.Etc1) & "', '" & SqlText(Rec.Etc2) & "', '" & Rec.out_StoolNum & "', '', '' ) "

                My_EXECUTE(DbConnection, sSql, WSREC.DBDir)
            End If
        Next


        ' Reloads the day from the database once all rows are written, so the sheet shows what was
        ' stored.
        mSearch()
        Return True
    End Function
    ''' <summary>
    ''' Saves first through Transaction, then opens the clsSprDisp display from cspEMRManagement.dll
    ''' for the ward record's day, not for lblDay.Tag.
    ''' </summary>
    Sub mPrint()
        Dim FClass = DllReflection("cspEMRManagement.dll", "clsSprDisp", {WardRecord.Chart, WardRecord.Ymd, WardRecord.Ibymd})
        Transaction(DbConnection, AddressOf mSave)

        FClass.IOSheetFormDisplay(WardRecord.Ymd, WardRecord.Ymd)

    End Sub
    ''' <summary>
    ''' Discontinues, rather than deletes, every live row of the patient's day once the patient,
    ''' delete permission and a Yes answer are checked, in that order.
    ''' </summary>
    Private Sub mDelete()
        If Trim(WardRecord.Chart) = "" Then
            Msg("선택된 환자가 없습니다.")
            Exit Sub
        End If
        Dim Ymd As String = Trim(lblDay.Tag)
        If Ymd = "" Then
            Ymd = WardRecord.Ymd
        End If
        If Trim(_currentUser.aDelete) <> "1" Then
            Msg(_currentUser.Name & "님은 `삭제`권한이 없습니다.!!" & vbCrLf & vbCrLf & "권한관리자에게 문의하세요.!!")
            Exit Sub
        End If
        If Msg(WardRecord.Suname & "(" & WardRecord.Chart & ") 님의 " & Format(Val(Ymd), "0000년 00월 00일") & " 데이터를 모두 삭제하시겠습니까?", MessageBoxButtons.YesNo) = DialogResult.No Then Exit Sub

        Dim mSql As String
        ' The io_dc <> '1' filter keeps the first io_dcdate and io_dcuser of rows that were
        ' discontinued before.
        mSql = " UPDATE nsiosheet SET 
             io_dc = '1', 
             io_dcdate = DATE_FORMAT(now(),'%Y%m%d%H%i%s'), 
             io_dcuser = @Mid
             WHERE io_chart = @Chart
             AND io_ymd = @Ymd 
             AND io_dc <> '1' "

        DpExecute(DbConnection, mSql, New With {.Mid = _currentUser.ID, .Chart = WardRecord.Chart, .Ymd = Ymd}, "cs2002")

        mSearch()
    End Sub
    ''' <summary>
    ''' Discontinues one row by io_auto with no patient, permission or confirmation check of its
    ''' own; with no io_dc filter, repeating it overwrites io_dcdate and io_dcuser.
    ''' </summary>
    Private Sub mDeleteByAuto(ByVal Auto As Integer)
        Dim mSql As String
        mSql = " UPDATE nsiosheet SET 
             io_dc = '1', 
             io_dcdate = DATE_FORMAT(now(),'%Y%m%d%H%i%s'), 
             io_dcuser = @Mid 
             WHERE io_auto = @Auto "
        DpExecute(DbConnection, mSql, New With {.Mid = _currentUser.ID, .Auto = Auto}, "cs2002")
    End Sub
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Call Transaction(DbConnection, AddressOf mDelete)
    End Sub
    Private Sub sprIO_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles sprIO.KeyDown, sprIOHistory.KeyDown
        ' The Delete key removes a row from either grid only while InputPanel is shown.
        If e.KeyCode = Keys.Delete AndAlso InputPanel.Visible Then
            With CType(sender, FpSpread)
                With .Sheets(0)
                    ' RowCount is used as a condition, so any nonzero count is True and an empty
                    ' sheet does nothing.
                    If .RowCount Then
                        LineDelete(CType(sender, FpSpread), .ActiveRowIndex, True)
                    End If

                End With
            End With
        End If
    End Sub
End Class
