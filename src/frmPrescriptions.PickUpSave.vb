' Loads standing PRN and insulin orders into the "전체내역" sheet, sets which acting columns show, and
' writes edits back to the monthly jr, jy, ji, ch and gd tables. Rows that PickUpSave reads carry
' a jrRecord in the 코드 cell's Tag, a jyRecord in the 명칭 cell's Tag and a list of "jr,jy,ji"
' strings in the 유형 cell's Tag. Rows added by NewBsPRNLoad carry an odrRecord instead, so the save
' pass skips them. Monthly table names come from "jr", "jy", "ji" or "ch" plus the first six
' characters of a Ymd value. The shared jr_Another_* pair works together: the first returns a mode
' string, which the second takes to update other records of the same visit.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports cspVarSetup.clsVarSetup
Imports cspModCommon.modCommon
Imports cspCalculateStructure.clsCalculateStructure
Imports cspModComRecord.clsModComRecord
Imports cspModCommon
Imports cspModels
Imports cspModComSpread.modComSpread
Imports cspRefInterface

Partial Public Class frmPrescriptions
    Inherits System.Windows.Forms.UserControl
    Implements IByEntrySettingsObserver, IHCheop

    ''' <summary>
    ''' 타이밍 컬럼 Visible 설정
    ''' </summary>
    ''' <param name="ActingSet">처방입력 Yes, 처방등록 or 결과조회 No</param>
    Private Sub ActingColumnSet(ByVal ActingSet As Boolean)
        ' Every step below reads and sets this sheet only, so the other sheets keep their own
        ' column visibility.
        Dim SS As SheetView = PrescriptionSpread.Sheets("전체내역")

        Dim i, Index, LastIndex As Integer
        ' Hides all six T/Nurse/Time column sets first, so that only the sets re-enabled below end
        ' up visible.
        For i = 1 To 6
            SS.Columns("T" & i).Visible = False
            SS.Columns("Nurse" & i).Visible = False
            SS.Columns("Time" & i).Visible = False
        Next

        Dim NonActingSet As Boolean
        NonActingSet = IIf(ActingSet = True, False, True)

        ' P, P. and A columns and the end-date picker are available only when not in acting mode;
        ' acting mode shows the timing columns instead.
        SS.Columns("P").Visible = NonActingSet
        SS.Columns("P.").Visible = NonActingSet
        SS.Columns("A").Visible = NonActingSet
        EndDateInput.Enabled = NonActingSet

        If ActingSet = True Then
            LastIndex = 6
            ' Unless chkAllTime is checked, LastIndex becomes the highest Time column with any
            ' non-blank cell in the data rows. For example, data in Time1 and Time3 only gives 3,
            ' so T1 to T3 show, including the empty Time2. With no timing data at all, LastIndex
            ' drops to 0 and no set is shown.
            If chkAllTime.Checked = False Then
                For Index = 6 To 1 Step -1
                    Dim TimeData As Boolean = False
                    For i = 0 To SS.GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                        If Trim(SS.Cells(i, SS.Columns("Time" & Index).Index).Value) <> "" Then
                            TimeData = True
                            Exit For
                        End If
                    Next
                    If TimeData = True Then Exit For

                    LastIndex -= 1
                Next
            End If


            For i = 1 To LastIndex
                SS.Columns("T" & i).Visible = True
                SS.Columns("Time" & i).Visible = True
                ' Nurse columns follow the same range but appear only when chkNurseShow is
                ' checked.
                If chkNurseShow.Checked = True Then SS.Columns("Nurse" & i).Visible = True
            Next

        End If

        SS = Nothing

    End Sub

    Private Sub NewBsPRNLoad()
        ' New rows are appended after the current last data row, so this must run after the main
        ' rows are filled.
        Dim SS1 As SheetView = PrescriptionSpread.Sheets("전체내역")
        Dim LastRow As Integer = SS1.GetLastNonEmptyRow(NonEmptyItemFlag.Data)


        Dim mSql As String

        ' The first pass reads order types C and D and labels them PRN; the second reads type R
        ' and labels it insulin (orGubun "RI").
        Dim bsGubun() As String = {"'C', 'D'", "'R'"}
        For Gubun = 0 To 1
            Dim Yaksok As String

            Yaksok = bsGubun(Gubun)
            ' Reset per pass rather than per saup, so each pass inserts one header row at its
            ' first shown record, whatever saup it comes from.
            Dim CellColSpan As Boolean = True

            ' Tries five saup slots; SaupSetting returning False skips that slot, and otherwise
            ' fills tSaup with the saup code used in the query.
            For i = 0 To 4

                Dim tSaup As String = ""
                Dim bSaup As Boolean = False

                If SaupSetting(i, CurrentRecord.Saup, tSaup, "", bSaup) = False Then Continue For

                mSql = " SELECT * FROM odr "
                mSql = mSql & " WHERE or_saup = '" & SqlText(tSaup) & "' "
                mSql = mSql & " AND or_chart = '" & SqlText(CurrentRecord.Chart) & "' "
                ' Selects orders that started between Ibymd and the current date and end on or
                ' after the current date, leaving out discontinued ones (or_dc = '1').
                mSql = mSql & " AND or_ymd >= '" & SqlText(_itemRecord.Ibymd) & "' "
                mSql = mSql & " AND or_ymd <= '" & SqlText(CurrentRecord.Ymd) & "' "
                mSql = mSql & " AND or_eymd >= '" & SqlText(CurrentRecord.Ymd) & "' "
                mSql = mSql & " AND or_gubun IN (" & Yaksok & ") "
                mSql = mSql & " AND or_dc <> '1' "
                mSql = mSql & " ORDER BY or_ymd ASC, or_gubun ASC, or_dup ASC "

                Dim RcdSet As DataTable = My_SELECT(DbConnection, mSql, modCommon.WSREC.DBDir)
                If RcdSet.Rows.Count <= 0 Then Continue For


                ' Reset per saup result set, so the date label appears on the first row of each
                ' date within one query's rows.
                Dim mOldYmd As String = ""


                For Each dr As DataRow In RcdSet.Rows

                    Dim odrR As New odrRecord
                    With odrR
                        .orGubun = IIf(Yaksok = "'R'", "RI", "PRN")
                        .Auto = CInt(dr("or_auto"))
                        .Ymd = Trim(dr("or_ymd") & "")
                        .Eymd = Trim(dr("or_eymd") & "")
                        .Code = Trim(dr("or_code") & "")
                        .MYung = Trim(dr("or_myung") & "")
                        .Ilto = CDbl(dr("or_ilto"))
                        .Haesu = CInt(dr("or_haesu"))
                        .Chongto = CInt(dr("or_chongto"))
                        .Yongbup = GetStr(Trim(dr("or_yongbup") & ""), 0)
                        .Chamgo = Trim(dr("or_chamgo") & "")
                        .hCode = Trim(dr("or_hcode") & "")
                        .mCode = Trim(dr("or_mcode") & "")
                        .Username = Trim(dr("or_username") & "")
                        .Indate = Trim(dr("or_indate") & "")
                        ' A row with neither code nor name is skipped before the header or a sheet
                        ' row is made, so an all-blank result set adds nothing.
                        If Trim(.Code) = "" And Trim(.MYung) = "" Then Continue For

                        If CellColSpan = True Then
                            NewBsHeaderSetting(LastRow, IIf(Yaksok = "'R'", "인슐린", "PRN"))
                            CellColSpan = False
                        End If
                        LastRow += 1
                        ' Grows the sheet 100 rows at a time once LastRow reaches RowCount.
                        If LastRow >= SS1.RowCount Then SS1.RowCount += 100

                        If mOldYmd <> .Ymd Then
                            ' Format(Val(.Ymd), "0000-00-00") turns an eight-digit value such as
                            ' "12345678" into "1234-56-78".
                            SS1.Cells(LastRow, SS1.Columns("유형").Index).Value = Format(Val(.Ymd), "0000-00-00")
                            SS1.Cells(LastRow, SS1.Columns("유형").Index).HorizontalAlignment = CellHorizontalAlignment.Center
                            SS1.AddSpanCell(LastRow, SS1.Columns("유형").Index, 1, 2)

                            mOldYmd = .Ymd
                        End If

                        ' The odrRecord in the Tag marks this as an order row; PickUpSave passes
                        ' over it because it is not a jrRecord.
                        SS1.Cells(LastRow, SS1.Columns("코드").Index).Tag = odrR
                        SS1.Cells(LastRow, SS1.Columns("코드").Index).Value = .Code
                        SS1.Cells(LastRow, SS1.Columns("명칭").Index).Value = .MYung
                        SS1.AddSpanCell(LastRow, SS1.Columns("명칭").Index, 1, 2)

                        ' A row with a name but no code is shown as text only: no dose fields, and
                        ' the name in green.
                        If .Code <> "" Then
                            SS1.Cells(LastRow, SS1.Columns("일투").Index).Value = .Ilto
                            SS1.Cells(LastRow, SS1.Columns("D").Index).Value = .Haesu
                            SS1.Cells(LastRow, SS1.Columns("총").Index).Value = .Chongto
                            SS1.Cells(LastRow, SS1.Columns("용법").Index).Value = .Yongbup
                        Else
                            SS1.Cells(LastRow, SS1.Columns("명칭").Index).ForeColor = Color.Green
                        End If


                        SS1.Cells(LastRow, SS1.Columns("OrderDay").Index).Value = "종료일자: " & Format(Val(.Eymd), "0000-00-00")
                        ' Red when the end date is on or before the current date, by string
                        ' comparison of the date text; blue otherwise.
                        SS1.Cells(LastRow, SS1.Columns("OrderDay").Index).ForeColor = IIf(.Eymd <= CurrentRecord.Ymd, Color.Red, Color.Blue)
                        SS1.Cells(LastRow, SS1.Columns("OrderDay").Index).HorizontalAlignment = CellHorizontalAlignment.Center
                        SS1.AddSpanCell(LastRow, SS1.Columns("OrderDay").Index, 1, 2)

                        SS1.Cells(LastRow, SS1.Columns("참고사항").Index).Value = .Chamgo
                        SS1.Cells(LastRow, SS1.Columns("처방일시").Index).Value = .Indate

                        ' Makes every cell from P through 가루X empty and read-only, so no acting
                        ' data can be entered on order rows.
                        SS1.Cells(LastRow, SS1.Columns("P").Index, LastRow, SS1.Columns("가루X").Index).CellType = New EmptyCellType With {.ReadOnly = True}

                    End With
                Next


            Next

        Next


        SS1 = Nothing
    End Sub

    ''' <summary>
    ''' Returns False for an empty sheet and True otherwise. For each row it saves the jy/ji picks
    ''' at once and gathers the jr picks by monthly table. The gathered jr picks are flushed
    ''' whenever the saup changes and once after the loop.
    ''' </summary>
    Public Function PickUpSave(Optional sheetName As String = "") As Boolean
        If sheetName = "" Then
            sheetName = "전체내역"
        End If

        Dim SS1 As SheetView = PrescriptionSpread.Sheets(sheetName)
        If SS1.RowCount = 0 Then Return False

        Dim dicJrTable As New Dictionary(Of String, List(Of String))

        ' One timestamp is shared by every save call in this run, so all writes from one pick-up
        ' carry the same time.
        Dim mDate As String = Format(DateTime.Now, "yyyyMMddHHmmss")
        Dim mJrChart As String = CurrentRecord.Chart

        Dim mJrSaup As String = CurrentRecord.Saup
        Dim mDBName As String = ""
        Dim mOldChart As String = ""
        Dim mOldSaup As String = ""
        Dim OdrHanbang As Boolean = False
        ' Primes mDBName and OdrHanbang from slot 0. Inside the loop they are replaced from
        ' _saupRecords, using each row's saup.
        SaupSetting(0, CurrentRecord.Saup, mJrSaup, mDBName, OdrHanbang)


        For i = 0 To SS1.GetLastNonEmptyRow(NonEmptyItemFlag.Data)
            ' Only rows holding both a jrRecord in 코드 and a jyRecord in 명칭 are saved; any other
            ' row is skipped.
            If Not TypeOf SS1.Cells(i, SS1.Columns("코드").Index).Tag Is jrRecord Then Continue For
            If Not TypeOf SS1.Cells(i, SS1.Columns("명칭").Index).Tag Is jyRecord Then Continue For


            Dim jrR As jrRecord = SS1.Cells(i, SS1.Columns("코드").Index).Tag

            mJrSaup = jrR.Saup

            Dim pyBs As String = Trim(SS1.Cells(i, SS1.Columns("코드").Index).Value)
            '유형 Tag
            Dim TagList As List(Of String) = SS1.Cells(i, SS1.Columns("유형").Index).Tag
            If TagList Is Nothing Then Continue For

            Dim pyUcost As Integer = SS1.Cells(i, SS1.Columns("P").Index).Value

            ' A row with a blank 코드 value saves a unit cost of 1 unless JisiPickup is "Y".
            If pyBs = "" AndAlso WSREC.JisiPickup <> "Y" Then
                pyUcost = 1
            End If


            Dim dicJiTable As New Dictionary(Of String, List(Of String))
            ' When the saup changes, gathered jr picks are written with the previous saup's
            ' database and Hanbang flag before those are replaced below. That is why the
            ' replacement comes after the flush.
            If mOldSaup <> "" AndAlso mOldSaup <> mJrSaup Then
                ActingRecordChecker.JrPickupSave(OdrHanbang, mDBName, dicJrTable, mOldChart, _currentUser.ID, mDate)
                dicJrTable.Clear()
            End If

            mOldChart = mJrChart
            mOldSaup = mJrSaup

            mDBName = _saupRecords(Val(mJrSaup)).DBName
            OdrHanbang = _saupRecords(Val(mJrSaup)).Hanbang

            For j As Integer = 0 To TagList.Count - 1
                ' Each tag entry is "jrAuto,jyAuto,jiAuto". The key is "jr" or "jy" plus the first
                ' six characters of the first field; for example, "123456789" gives "jr123456".
                Dim mTagList() As String = Split(TagList(j), ",")

                Dim jrAuto As String = mTagList(0)
                Dim jyAuto As Integer = Val(mTagList(1))
                Dim jiAuto As Integer = Val(mTagList(2))

                Dim mKey As String = "jr" & Strings.Left(jrAuto, 6)

                If dicJrTable.Keys.Contains(mKey) Then
                    Dim jrAutoListV = dicJrTable(mKey)

                    ' Adds each jy auto to a key only once, so repeated tag entries do not
                    ' duplicate the list.
                    If Not jrAutoListV.Contains(jyAuto) Then
                        jrAutoListV.Add(jyAuto)
                        dicJrTable(mKey) = jrAutoListV
                    End If
                Else
                    Dim jrAutoList As New List(Of String) From {jyAuto}
                    dicJrTable.Add(mKey, jrAutoList)
                End If

                Dim mKeyJi As String = "jy" & Strings.Left(jrAuto, 6)
                If dicJiTable.Keys.Contains(mKeyJi) Then
                    Dim jiAutoListV = dicJiTable(mKeyJi)

                    If Not jiAutoListV.Contains(jiAuto) Then
                        jiAutoListV.Add(jiAuto)
                        dicJiTable(mKeyJi) = jiAutoListV
                    End If
                Else
                    Dim jiAutoList As New List(Of String) From {jiAuto}
                    dicJiTable.Add(mKeyJi, jiAutoList)
                End If
            Next

            ' The ji list is built fresh for each row and saved right away, unlike the jr list,
            ' which builds up across rows.
            ActingRecordChecker.JyPickupSave(OdrHanbang, mDBName, mJrChart, pyBs, dicJiTable, pyUcost, _currentUser.ID, mDate, False, "")
        Next
        ' Final flush for the last saup; with no saved rows it passes an empty dictionary.
        ActingRecordChecker.JrPickupSave(OdrHanbang, mDBName, dicJrTable, mOldChart, _currentUser.ID, mDate)

        SS1 = Nothing

        Return True
    End Function

    Private Sub JrInfoAdd_Save(ByVal jrR As jrRecord)
        ' Returns without writing when the saup's database name is blank.
        Dim mDBName As String = _saupRecords(Val(jrR.Saup)).DBName
        If mDBName = "" Then Exit Sub

        modCommon.jrInfoAdd(mDBName, "jr" & Strings.Left(jrR.Ymd, 6), "jy" & Strings.Left(jrR.Ymd, 6), jrR.Saup, "1", jrR.Chart, jrR.Yuhyung, jrR.Jinchal, jrR.Ymd)
    End Sub

    Private Sub JrTableUpdate_PA(ByVal jrR As jrRecord, Optional ByVal Acting As Boolean = False)
        ' Unlike the other update methods, this builds the database name from DBNAME plus the saup
        ' code rather than from _saupRecords.
        Dim mDBName As String = DBNAME & jrR.Saup
        Dim mSql As String = " UPDATE jr" & Strings.Left(jrR.Ymd, 6) & " SET "
        mSql = mSql & " jr_etc4 = '" & SqlText(jrR.Jr4) & "' "

        ' jr_etc4 is always written. Outside acting mode, etc3, gyobu and etc5 (jrEtc1 and jrEtc2
        ' joined by a tab) are written too.
        If Acting = False Then
            mSql = mSql & " , jr_etc3 = '" & SqlText(jrR.Jr3) & "' "


            mSql = mSql & " , jr_etc5 = '" & SqlText(jrR.jrEtc1) & Chr(9) & SqlText(jrR.jrEtc2) & "' "
            mSql = mSql & " , jr_gyobu = '" & SqlText(jrR.Gyobu) & "' "
        End If


        ' Matches one visit row by auto number and date, in the month table taken from jrR.Ymd.
        mSql = mSql & " WHERE jr_auto = " & jrR.Auto & " "
        mSql = mSql & " AND jr_ymd = '" & SqlText(jrR.Ymd) & "' "

        My_EXECUTE(DbConnection, mSql, mDBName)

    End Sub

    Private Sub JyTableUpdate_P(ByVal jrR As jrRecord, ByVal ListJy As List(Of jyRecord))
        Dim mDBName As String = _saupRecords(Val(jrR.Saup)).DBName
        If mDBName = "" Then Exit Sub
        Dim mSql As String

        For i As Integer = 0 To ListJy.Count - 1
            Dim jyR As jyRecord = ListJy(i)

            mSql = " UPDATE jy" & Strings.Left(jrR.Ymd, 6) & " SET "
            mSql = mSql & " jy_bs = '" & SqlText(jyR.Bs) & "', "
            mSql = mSql & " jy_dilto = '1', "
            mSql = mSql & " jy_etc5 = '" & SqlText(jrR.jrEtc1) & Chr(9) & SqlText(jrR.jrEtc2) & "' "
            ' A numeric Bs above zero also resets jy_changeorder and jy_etc15 to '0'; zero or
            ' non-numeric Bs leaves them as they are.
            If Val(jyR.Bs) > 0 Then
                mSql = mSql & " , jy_changeorder = '0' "
                mSql = mSql & " , jy_etc15 = '0' "
            End If
            mSql = mSql & "  WHERE jy_auto = " & jyR.Auto & " "
            mSql = mSql & "  AND jy_ymd = '" & SqlText(jrR.Ymd) & "' "
            My_EXECUTE(DbConnection, mSql, mDBName)

            '지시수가
            If _saupRecords(Val(jrR.Saup)).Hanbang = False And EmrInsuranceCode > 0 Then
                Dim jiTable As String = "ji" & Strings.Left(jrR.Ymd, 6)

                Dim jiAuto As Integer = modDataSeek.jiAutoSeek(mDBName, jiTable, jrR.Auto, CurrentRecord.Saup, CurrentRecord.Ymd, jyR.ysCode, jyR.Auto, "")
                If jiAuto > 0 Then
                    mSql = " UPDATE " & jiTable & " SET "
                    mSql = mSql & " jy_bs = '" & SqlText(jyR.Bs) & "', "
                    mSql = mSql & " jy_dilto = '1', "
                    mSql = mSql & " jy_etc5 = '" & SqlText(jrR.jrEtc1) & Chr(9) & SqlText(jrR.jrEtc2) & "' "
                    If Val(jyR.Bs) > 0 Then
                        mSql = mSql & " , jy_changeorder = '0' "
                        mSql = mSql & " , jy_etc15 = '0' "
                    End If
                    mSql = mSql & "  WHERE jy_auto = " & jyR.Auto & " "
                    mSql = mSql & "  AND jy_ymd = '" & SqlText(jrR.Ymd) & "' "
                    My_EXECUTE(DbConnection, mSql, mDBName)
                End If
            End If
        Next

    End Sub

    Private Sub JiwonTableUpdate(ByVal jrR As jrRecord, ByVal ListJy As List(Of jyRecord))
        Dim mSql As String
        ' The Hanbang flag of the visit's saup picks the "hch" or "ch" monthly table.
        Dim mTable As String = IIf(_saupRecords(Val(jrR.Saup)).Hanbang = True, "hch", "ch") & Strings.Left(jrR.Ymd, 6)

        For i As Integer = 0 To ListJy.Count - 1
            Dim jyR As jyRecord = ListJy(i)

            mSql = " UPDATE " & mTable & " SET "
            '지시건수
            mSql = mSql & "  ch_etc3 = '" & SqlText(jyR.Bs) & "' "
            mSql = mSql & "  WHERE ch_jyauto = " & jyR.Auto & " "
            mSql = mSql & "  AND ch_chart = '" & SqlText(jrR.Chart) & "' "
            mSql = mSql & "  AND ch_ymd = '" & SqlText(jrR.Ymd) & "' "
            ' Writes each jy row's Bs into ch_etc3 of the row that points at that jy auto, for
            ' this chart and date.
            My_EXECUTE(DbConnection, mSql, WSREC.DBDir)
        Next

        mSql = " SELECT * FROM " & mTable
        mSql = mSql & " WHERE ch_jrauto = " & jrR.Auto
        mSql = mSql & " AND ch_chart = '" & SqlText(jrR.Chart) & "' "
        mSql = mSql & " AND ch_ymd = '" & SqlText(jrR.Ymd) & "' "
        mSql = mSql & " AND ch_dc <> '1' "

        Dim RcdSet As DataTable
        RcdSet = My_SELECT(DbConnection, mSql, WSREC.DBDir)
        ' Only the first non-discontinued ch row of the visit is read. Its ch_gdauto and ch_gubun
        ' pick one gd row ("gd" or "hgd" plus the gubun) to receive Jr3.
        If RcdSet.Rows.Count > 0 Then
            With RcdSet.Rows(0)
                Dim ch_gbServer As Integer = .Item("ch_gdauto")
                Dim ch_gubun As String = .Item("ch_gubun")

                mTable = IIf(_saupRecords(Val(jrR.Saup)).Hanbang = True, "hgd", "gd") & ch_gubun

                mSql = " UPDATE " & mTable & " SET "
                '지시건수
                mSql = mSql & " gd_etc1 = '" & SqlText(jrR.Jr3) & "' "
                mSql = mSql & " WHERE gd_auto = " & ch_gbServer & " "
                My_EXECUTE(DbConnection, mSql, WSREC.DBDir)
            End With
        End If

        RcdSet = Nothing

    End Sub

    Public Shared Function jr_Another_ChojaeChange(ByVal JRTABLE As String, ByVal DBName As String, ByVal JrR As jrRecord, ByVal Ymd As String, ByVal rilsu As Integer, ByVal Chojae As String, ByVal Hanbang As Boolean) As String

        ' Only Weibgu "1" visits are considered; others return Nothing, and the update method
        ' treats that as no change.
        If JrR.Weibgu <> "1" Then Return Nothing

        ' The target type counts as "full" when it is 7 or 8 for Hanbang, or 5 to 8 otherwise.
        ' Then all other records of the visit are updated without asking.
        Dim mChojaeT = If(Hanbang, Val(Chojae) = 7 Or Val(Chojae) = 8, Val(Chojae) >= 5 And Val(Chojae) <= 8)
        If mChojaeT = True Then Return "전체수정"

        ' Reads the type values of the visit's other records from the saup database (DBName plus
        ' saup).
        Dim mChojaeList As List(Of String) = JrRepository.GetChojaeList(DBName & JrR.Saup, JRTABLE, Ymd, JrR, rilsu)

        If mChojaeList.Count <= 0 Then Return Nothing

        Dim mChojaeF = If(Hanbang, mChojaeList.Contains("7") Or mChojaeList.Contains("8"), mChojaeList.Contains("5") Or mChojaeList.Contains("6") Or mChojaeList.Contains("7") Or mChojaeList.Contains("8"))
        If mChojaeT = True AndAlso mChojaeF = True Then Exit Function

        ' If another record already has a type in the same range, the user is asked; Yes gives
        ' "부분수정". For example, a non-Hanbang target "3" with a list holding "6" prompts. In every
        ' other case the function ends with Nothing.
        If mChojaeF = True AndAlso cspModCommon.modCommon.Msg("타과 진료정보가 존재합니다. 타과 진료정보의 입원구분을 수정하시겠습니까?", MessageBoxButtons.YesNo, 2, "") = DialogResult.Yes Then Return "부분수정"


    End Function

    Public Shared Sub jr_Another_ChojaeUpdate(ByVal JRTABLE As String, ByVal DBName As String, ByVal JrR As jrRecord, ByVal Ymd As String, ByVal Another_ChojaeChange As String, ByVal Chojae As String, ByVal PGNAME As String, ByVal Hanbang As Boolean)

        ' A Nothing mode compares equal to "" in Visual Basic, so the Nothing result from
        ' jr_Another_ChojaeChange also exits here.
        If Another_ChojaeChange = "" OrElse JrR.Weibgu <> "1" Then Exit Sub

        Dim mSql As New Text.StringBuilder
        Dim mTable As String
        Dim mDBName As String


        mTable = JRTABLE & Strings.Left(Ymd, 6)
        mDBName = DBName & JrR.Saup

        mSql.AppendLine("UPDATE " & mTable & " SET jr_chojae = '" & SqlText(Chojae) & "' ")
        mSql.AppendLine(" WHERE jr_saup = '" & SqlText(JrR.Saup) & "' ")
        mSql.AppendLine(" AND jr_chart = '" & SqlText(JrR.Chart) & "' ")
        mSql.AppendLine(" AND jr_yuhyung = '" & SqlText(JrR.Yuhyung) & "' ")
        ' Changes every other record of the same saup, chart, type and date (different jinchal),
        ' except discontinued ones. "부분수정" limits this to rows whose type is already 5 to 8.
        mSql.AppendLine(" AND jr_jinchal <> '" & SqlText(JrR.Jinchal) & "' ")
        mSql.AppendLine(" AND jr_ymd = '" & SqlText(Ymd) & "' ")
        mSql.AppendLine(" AND jr_weibgu = '1' ")

        Select Case Another_ChojaeChange
            Case "부분수정"
                mSql.AppendLine(" AND jr_chojae IN ('5', '6', '7', '8') ")
        End Select
        mSql.AppendLine(" AND jr_dc <> '1' ")

        My_EXECUTE(DbConnection, mSql.ToString, mDBName)


        ' The history table is left alone when Setup4 is "Y" and PGNAME ends in 처방등록. The history
        ' update has no dc filter. "부분수정" limits it to types 5 to 8, as for the visit rows.
        If modCommon.WSREC.Setup4 = "Y" And Strings.Right(PGNAME, 4) = "처방등록" Then Exit Sub

        ' The builder is cleared and reused for the history statement, which runs against
        ' WSREC.DBDir rather than the saup database.
        mSql.Clear()

        Dim mHistoryTable As String = HistoryTableNameSeek(JrR.Chart, Hanbang)

        mSql.AppendLine("UPDATE " & mHistoryTable & " SET ")
        mSql.AppendLine(" dd_chojae = '" & SqlText(Chojae) & "' ")
        mSql.AppendLine(" WHERE dd_saup = '" & SqlText(JrR.Saup) & "' ")
        mSql.AppendLine(" AND dd_weibgu = '1' ")
        mSql.AppendLine(" AND dd_chart = '" & SqlText(JrR.Chart) & "' ")
        mSql.AppendLine(" AND dd_yuhyung = '" & SqlText(JrR.Yuhyung) & "' ")
        mSql.AppendLine(" AND dd_jinchal <> '" & SqlText(JrR.Jinchal) & "' ")
        mSql.AppendLine(" AND dd_ymd = '" & SqlText(Ymd) & "' ")
        Select Case Another_ChojaeChange
            Case "부분수정"
                mSql.AppendLine(" AND dd_chojae IN ('5', '6', '7', '8') ")
        End Select

        cspModCommon.modCommon.My_EXECUTE(DbConnection, mSql.ToString, WSREC.DBDir)

    End Sub


End Class
