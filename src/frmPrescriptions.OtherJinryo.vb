' Fills the 타과오더 sheet with the current patient's same-day orders from other 진료실 entries, and
' appends repeated order bundles to the active prescription sheet. otherJinryoList reads the
' monthly jr table for the patient's other visits. It passes each visit, with a shared row cursor,
' to otherJyList, which reads the monthly jy table with item and price subqueries and writes one
' grid row per order. TaOrderExists is reset when the list starts and set by otherJyList;
' afterwards it decides whether the tab blinks or turns magenta. McRecord forwards to
' OrderInsert_Mc, which appends after the last data row of the active sheet.
Imports cspModCommon
Imports cspModComSpread
Imports MySql.Data.MySqlClient

Partial Public Class frmPrescriptions
    Inherits System.Windows.Forms.UserControl
    Implements IByEntrySettingsObserver
    Implements IHCheop

    Private Sub otherJinryoList()
        Dim SQL As String
        ' The monthly table name is JRTABLE plus the first six characters of CurrentRecord.Ymd, so
        ' every visit date within one month reads the same table.
        Dim JRT As String = JRTABLE & Mid(CurrentRecord.Ymd, 1, 6)
        ' Both resets run before the Saup check, so an early exit still leaves an empty sheet and
        ' no flag left over from the previous patient.
        TaOrderExists = False
        Me.PrescriptionSpread.Sheets("타과오더").RowCount = 0

        If CurrentRecord.Saup = "" Then Exit Sub

        ' Matches the patient on business, weibgu, chart, yuhyung and date but requires a
        ' different jinchal, and skips rows whose jr_dc is '1'. The values are escaped; the table
        ' name is concatenated as is. Sorting by jinchal, then jr_auto, keeps each 진료실's rows
        ' together.
        SQL = String.Format("SELECT * FROM {0} 
                WHERE jr_saup = '{1}' 
                AND jr_weibgu = '{2}' 
                AND jr_chart = '{3}' 
                AND jr_yuhyung = '{4}' 
                AND jr_jinchal <> '{5}' 
                AND jr_ymd = '{6}' 
                AND jr_dc <> '1' 
                ORDER BY jr_jinchal ASC, jr_auto ASC ",
        JRT,
        MySqlHelper.EscapeString(CurrentRecord.Saup & ""), MySqlHelper.EscapeString(CurrentRecord.Weibgu & ""), MySqlHelper.EscapeString(CurrentRecord.Chart & ""), MySqlHelper.EscapeString(CurrentRecord.Yuhyung & ""), MySqlHelper.EscapeString(CurrentRecord.Jinchal & ""), MySqlHelper.EscapeString(CurrentRecord.Ymd & ""))
        Dim dtJR As DataTable

        ' The target database is DBNAME followed by the business code.
        dtJR = modCommon.My_SELECT(modCommon.DbConnection, SQL, DBNAME & CurrentRecord.Saup)

        Dim Rows As Integer
        If dtJR.Rows.Count > 0 Then
            ' The cursor starts at -1 because otherJyList increments it before writing. It is
            ' passed ByRef to every visit, so each block continues below the previous one.
            Rows = -1
            For Each drJR As DataRow In dtJR.Rows
                Dim tJR As cspCalculateStructure.clsCalculateStructure.jrRecord
                tJR = New cspCalculateStructure.clsCalculateStructure.jrRecord
                tJR.Auto = drJR.Item("jr_auto")
                tJR.Saup = Trim(drJR.Item("jr_saup") & "")
                tJR.Weibgu = Trim(drJR.Item("jr_weibgu") & "")
                tJR.Chart = Trim(drJR.Item("jr_chart") & "")
                tJR.Yuhyung = Trim(drJR.Item("jr_yuhyung") & "")
                tJR.Jinchal = Trim(drJR.Item("jr_jinchal") & "")
                tJR.Ymd = Trim(drJR.Item("jr_ymd") & "")
                tJR.Dd = Trim(drJR.Item("jr_dd") & "")
                ' A visit whose jy query returns no rows writes nothing and leaves Rows unchanged.
                otherJyList(tJR, Rows)
            Next

        End If
        dtJR.Dispose()

        ' The flag is raised only when at least one visit produced orders. With UseBlink the timer
        ' is restarted instead of the tab being colored.
        If TaOrderExists Then
            If UseBlink Then
                OrderTimer.Stop()
                OrderTimer.Start()
            Else
                SheetTabColor("타과오더", Color.Magenta)
            End If
        End If

    End Sub

    Private Sub otherJyList(tJR As cspCalculateStructure.clsCalculateStructure.jrRecord, ByRef Row As Integer)
        Dim JYData As cspCalculateStructure.clsCalculateStructure.jyRecord
        JYData = New cspCalculateStructure.clsCalculateStructure.jyRecord

        Dim dtJY As DataTable
        Dim SQL As String
        ' Uses the same month suffix as the jr table.
        Dim JYT As String = JYTABLE & Mid(CurrentRecord.Ymd, 1, 6)
        Dim sJKValue() As String = Nothing
        ' The lambda captures JYData and sJKValue as variables, so each call reads the row being
        ' written at that moment, not the values at declaration.
        Dim Danga As Func(Of Double) = Function() As Double
                                           Return modPublic.GetDanga(JYData.Yuhyung, JYData.Gu, modCommon.Get(Of String)(sJKValue, 4), modCommon.Get(Of String)(sJKValue, 5), modCommon.Get(Of String)(sJKValue, 6))
                                       End Function

        ' Outside Hanbang mode, weibgu "1" with EmrInsuranceCode 2 switches to the "ji" monthly
        ' table.
        If Hanbang = False AndAlso Trim(CurrentRecord.Weibgu) = "1" And EmrInsuranceCode = 2 Then
            JYT = "ji" & Mid(CurrentRecord.Ymd, 1, 6)
        End If

        ' ysdata packs yakgu with ys_notjumsu (Hanbang) or ys_etc4 as "a|b". jkdata takes the
        ' newest price row whose jk_ymd is not after the order date and packs seven fields.
        ' Indices 0 to 6 used below depend on this column order. Both lookup tables are read from
        ' WSREC.DBDir, using hys/hjk in Hanbang mode.
        SQL = String.Format("
            SELECT *,
                   (SELECT CONCAT(ys_yakgu,'|',{0}) FROM {1}.{2} 
                    WHERE ys_code = jy_yscode) ysdata,
                   (SELECT CONCAT(jk_ycode,'|',jk_bogasan,'|',jk_jbgasan,'|',jk_sjgasan,'|',jk_bodanga,'|',jk_jbdanga,'|',jk_ildanga) 
                    FROM {3}.{4} 
                    WHERE jk_code = jy_yscode 
                    AND jk_ymd <= jy_ymd 
                    ORDER BY jk_ymd DESC LIMIT 1) jkdata
            FROM {5}
            WHERE jy_saup = '{6}' 
            AND jy_weibgu = '{7}' 
            AND jy_chart = '{8}' 
            AND jy_yuhyung = '{9}' 
            AND jy_jinchal = '{10}' 
            AND jy_ymd = '{11}' 
            AND jy_dc <> '1' 
            ORDER BY jy_dup ASC ",
            If(Hanbang, "ys_notjumsu", "ys_etc4"), modCommon.WSREC.DBDir, If(Hanbang, "hys", "ys"),
            modCommon.WSREC.DBDir, If(Hanbang, "hjk", "jk"),
            JYT,
            MySqlHelper.EscapeString(tJR.Saup & ""), MySqlHelper.EscapeString(tJR.Weibgu & ""), MySqlHelper.EscapeString(tJR.Chart & ""), MySqlHelper.EscapeString(tJR.Yuhyung & ""), MySqlHelper.EscapeString(tJR.Jinchal & ""), MySqlHelper.EscapeString(tJR.Ymd & ""))
        dtJY = modCommon.My_SELECT(modCommon.DbConnection, SQL, DBNAME & CurrentRecord.Saup)

        If dtJY.Rows.Count > 0 Then
            With Me.PrescriptionSpread.Sheets("타과오더")
                ' The header step moves Row to the next free row and labels its 진료실 cell with the
                ' jinchal and its name on light green. From the second block on, a blue
                ' double-line border is set across that row to separate visits.
                Row = Row + 1
                .RowCount += Row + 1
                .Cells(Row, .Columns("진료실").Index).Value = Trim(tJR.Jinchal) & " " & modCommon.jinchalMyungSeek(tJR.Jinchal, tJR.Ymd, "")
                .Cells(Row, .Columns("진료실").Index).BackColor = System.Drawing.Color.FromArgb(192, 255, 192)
                If Row > 0 Then
                    modComSpread.BorderSet(Me.PrescriptionSpread.Sheets("타과오더"), Row, 0, Row, (.ColumnCount - 1), New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.DoubleLine, Color.Blue), False, True, False, False)
                End If
            End With

            ' Set only when this visit has at least one order row.
            Me.TaOrderExists = True

            ' Stepping back makes the first order share the labelled row. Trace: Rows starts at
            ' -1, so the first visit labels row 0 and fills rows 0 and 1. The next visit then
            ' labels row 2 and starts its orders there.
            Row = Row - 1

            For Each drJY As DataRow In dtJY.Rows
                With Me.PrescriptionSpread.Sheets("타과오더")
                    Dim sYSValue() As String

                    Row = Row + 1
                    ' RowCount is set to exactly Row + 1 for each order, so the sheet ends at the
                    ' last written row whatever the header step added.
                    .RowCount = Row + 1
                    ' A missing subquery value splits into a single empty element; all later reads
                    ' go through modCommon.Get by index.
                    sYSValue = Split(Trim(drJY.Item("ysdata") & ""), "|")
                    sJKValue = Split(Trim(drJY.Item("jkdata") & ""), "|")
                    JYData.Auto = drJY.Item("jy_auto")
                    JYData.jrAuto = drJY.Item("jy_jrauto")
                    JYData.Yuhyung = Trim(drJY.Item("jy_yuhyung") & "")
                    JYData.Jinchal = Trim(drJY.Item("jy_jinchal") & "")
                    JYData.Dup = drJY.Item("jy_dup")
                    JYData.ysCode = Trim(drJY.Item("jy_yscode") & "")
                    JYData.Myung = Trim(drJY.Item("jy_myung") & "")
                    JYData.Gu = Trim(drJY.Item("jy_gu") & "")
                    JYData.Wecode = Trim(drJY.Item("jy_wecode") & "")
                    JYData.Ilto = CDec(drJY.Item("jy_ilto"))
                    JYData.Haesu = drJY.Item("jy_haesu")
                    JYData.Chongto = drJY.Item("jy_chongto")
                    JYData.Htoyak = drJY.Item("jy_htoyak")
                    JYData.Yongbup = GetStr(Trim(drJY.Item("jy_yongbup") & ""), 0)
                    JYData.Chamgo = GetStr(Trim(drJY.Item("jy_chamgo") & ""), 0)
                    JYData.Extendcode = Trim(drJY.Item("jy_extendcode") & "")
                    JYData.hCode = Trim(drJY.Item("jy_hcode") & "")
                    JYData.mCode = Trim(drJY.Item("jy_mcode") & "")
                    JYData.Bs = Trim(drJY.Item("jy_bs") & "")
                    JYData.OrderDay = Trim(drJY.Item("jy_orderday") & "")
                    JYData.OrderChongto = drJY.Item("jy_orderchongto")
                    JYData.Simya = Trim(drJY.Item("jy_simya") & "")
                    JYData.gsChk = Trim(drJY.Item("jy_gschk") & "")
                    ' jy_etc4 carries two flags: its first character feeds the 응 column and its
                    ' second character feeds the 공 column.
                    JYData.Jy6 = Microsoft.VisualBasic.Left(Trim(drJY.Item("jy_etc4") & ""), 1)
                    JYData.Jy7 = Mid(Trim(drJY.Item("jy_etc4") & ""), 2, 1)
                    JYData.Gyobu = drJY.Item("jy_gyobu")
                    JYData.Username = Trim(drJY.Item("jy_username") & "")
                    JYData.Etc2 = Trim(drJY.Item("jy_etc2") & "")
                    JYData.Yakgu = modCommon.Get(Of String)(sYSValue, 0)
                    JYData.NotJumsu = modCommon.Get(Of String)(sYSValue, 1)
                    JYData.yCode = modCommon.Get(Of String)(sJKValue, 0)
                    ' Gasan defaults to index 1 (jk_bogasan).
                    JYData.Gasan = modCommon.Get(Of String)(sJKValue, 1)

                    ' Yuhyung "07" takes index 2 and "08" takes index 3; any other value keeps
                    ' index 1.
                    Select Case JYData.Yuhyung
                        Case "07"
                            JYData.Gasan = modCommon.Get(Of String)(sJKValue, 2)
                        Case "08"
                            JYData.Gasan = modCommon.Get(Of String)(sJKValue, 3)
                    End Select
                    ' GetDanga gets yuhyung, gu and the three danga fields at indices 4 to 6 to
                    ' pick the unit price.
                    JYData.Danga = modPublic.GetDanga(JYData.Yuhyung, JYData.Gu, modCommon.Get(Of String)(sJKValue, 4), modCommon.Get(Of String)(sJKValue, 5), modCommon.Get(Of String)(sJKValue, 6))

                    ' Hanbang rows fill six extra columns; most codes are converted to display
                    ' names by the MyungSetting helpers.
                    If Hanbang Then
                        JYData.Basis = Trim(drJY.Item("jy_basis") & "")
                        JYData.seCode = Trim(drJY.Item("jy_secode") & "")
                        JYData.Chim = Trim(drJY.Item("jy_chim") & "")
                        JYData.Hyul1 = Trim(drJY.Item("jy_hyul1") & "")
                        JYData.Hyul2 = Trim(drJY.Item("jy_hyul2") & "")
                        JYData.Hyul3 = Trim(drJY.Item("jy_hyul3") & "")

                        .Cells(Row, .Columns("가감").Index).Value = BasisMyungSetting(JYData.Basis)
                        .Cells(Row, .Columns("가감코드").Index).Value = JYData.seCode
                        .Cells(Row, .Columns("침술").Index).Value = ChimMyungSetting(JYData.Chim)
                        .Cells(Row, .Columns("혈1").Index).Value = HyulHMyungSetting(JYData.Hyul1)
                        .Cells(Row, .Columns("혈2").Index).Value = HyulHMyungSetting(JYData.Hyul2)
                        .Cells(Row, .Columns("혈3").Index).Value = HyulHMyungSetting(JYData.Hyul3)

                    End If

                    ' Column 0's Tag keeps the row's record next to the displayed cells.
                    .Cells(Row, 0).Tag = JYData
                    .Cells(Row, .Columns("코드").Index).Value = JYData.ysCode
                    .Cells(Row, .Columns("명칭").Index).Value = JYData.Myung
                    .Cells(Row, .Columns("G").Index).Value = JYData.Gu
                    .Cells(Row, .Columns("예").Index).Value = JYData.Wecode
                    ' For example, an ilto of 1.5 is shown as 1.5000.
                    .Cells(Row, .Columns("일투").Index).Value = Format(JYData.Ilto, "#,##0.0000")
                    .Cells(Row, .Columns("D").Index).Value = JYData.Haesu
                    .Cells(Row, .Columns("총").Index).Value = JYData.Chongto
                    .Cells(Row, .Columns("용법").Index).Value = JYData.Yongbup
                    ' 야 holds 1 or 0, while 공, 응 and 검 hold booleans. All four checks compare
                    ' after UCase.
                    .Cells(Row, .Columns("야").Index).Value = IIf(UCase(JYData.Simya) = "Y", 1, 0)
                    .Cells(Row, .Columns("공").Index).Value = IIf(UCase(JYData.Jy7) = "1", True, False)
                    .Cells(Row, .Columns("응").Index).Value = IIf(UCase(JYData.Jy6) = "1", True, False)
                    .Cells(Row, .Columns("검").Index).Value = IIf(UCase(JYData.gsChk) = "Y", True, False)
                    ' With the "#,###" mask, 1234 shows as 1,234 and a zero price shows as an
                    ' empty cell.
                    .Cells(Row, .Columns("단가").Index).Value = Format(Danga(), "#,###")
                    .Cells(Row, .Columns("참고사항").Index).Value = JYData.Chamgo
                    .Cells(Row, .Columns("확인코드").Index).Value = JYData.Extendcode
                    .Cells(Row, .Columns("번호").Index).Value = JYData.Gyobu
                    .Cells(Row, .Columns("User").Index).Value = JYData.Username
                    ' Val turns the stored digits into a number and the mask inserts the
                    ' separators; text with no leading digits becomes 0 and shows as a zero-filled
                    ' mask.
                    .Cells(Row, .Columns("처방일시").Index).Value = Format(Val(JYData.Etc2), "0000-00-00 00:00:00")
                    .Cells(Row, .Columns("OrderDay").Index).Value = Format(Val(JYData.OrderDay), "0000-00-00")
                    .Cells(Row, .Columns("Order일수").Index).Value = JYData.OrderChongto
                    .Cells(Row, .Columns("항").Index).Value = JYData.hCode
                    .Cells(Row, .Columns("약구").Index).Value = JYData.Yakgu
                    .Cells(Row, .Columns("전산코드").Index).Value = JYData.yCode
                End With
            Next
        End If

        dtJY = Nothing

    End Sub

    ''' <summary>
    ''' Returns the trimmed element, or "" when idx is past the array's upper bound.
    ''' </summary>
    Private Function GetTrimmedItem(StrArr() As String, idx As Integer) As String
        If idx <= UBound(StrArr) Then
            GetTrimmedItem = Trim(StrArr(idx))
        Else
            GetTrimmedItem = ""
        End If
    End Function
    ''' <summary>
    ''' A tag equal to "BLOCKED" selects the blocked insert; code, bu and mcSeq pass through
    ''' unchanged.
    ''' </summary>
    Public Sub McRecord(var As cspModCommon.CallVariableModel)

        Call OrderInsert_Mc(var.code, var.bu, var.tag = "BLOCKED", var.mcSeq)

    End Sub
    Public Sub OrderInsert_Mc(Code As String, Bu As String, Optional Blocked As Boolean = False, Optional mcSeq As Integer = 0)
        Dim Row As Integer

        PrescriptionSpread.Focus()

        With Me.PrescriptionSpread.ActiveSheet
            ' LeaveRowEvent runs for the active sheet before the target row is computed.
            LeaveRowEvent(Me.PrescriptionSpread, PrescriptionSpread.ActiveSheet.SheetName)
            ' New rows go directly after the last row holding data; blank rows above it are not
            ' reused.
            Row = .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data) + 1

            ' The PRN and 인슐린처방 sheets accept only bundle code "97", and every other sheet rejects
            ' it. A mismatch shows a message and exits before anything is inserted.
            Select Case PrescriptionSpread.ActiveSheet.SheetName
                Case "PRN", "인슐린처방"
                    If Bu <> "97" Then modCommon.Msg("PRN묶음이 아닌경우 PRN으로 반복할수 없습니다.!!", MessageBoxButtons.OK, 1, "") : Exit Sub
                    PRNSpray(Row, Code, PrescriptionSpread.ActiveSheet.SheetName)
                    .SetActiveCell(Row, .Columns("총투").Index)
                Case Else

                    If Bu = "97" Then modCommon.Msg("PRN묶음은 처방으로 반복할수 없습니다.!!", MessageBoxButtons.OK, 1, "") : Exit Sub

                    ' Code1 is handed to mcCheck and then, when mcSeq is positive, to
                    ' spreadGroupSetting, which always targets the 진료내역 sheet with group type "M".
                    ' The new row is then tinted light orange from the 코드 column to the last
                    ' column.
                    If Blocked Then
                        Dim Code1 As Integer = 0
                        Call mcCheck(Code, Row, CurrentRecord.Ymd, Code1, False, 0)
                        If mcSeq > 0 Then Call modPublic.spreadGroupSetting(SETUPGROUPTREE, PrescriptionSpread.Sheets("진료내역"), Row, 0, "M", Code1, "", False)
                        .Cells(Row, .Columns("코드").Index, Row, .ColumnCount - 1).BackColor = Color.FromArgb(255, 224, 192)

                        Call LastFocus(Nothing, False)
                    Else
                        ' The non-blocked path moves the cursor to the 총 column and runs
                        ' LeaveRowEvent again for the newly inserted row.
                        Call mcCheck(Code, Row, CurrentRecord.Ymd, 0, False, 0)
                        .SetActiveCell(Row, .Columns("총").Index)
                        LeaveRowEvent(Me.PrescriptionSpread, PrescriptionSpread.ActiveSheet.SheetName)
                        Call LastFocus(Nothing, False)
                    End If
            End Select

        End With

    End Sub

End Class
