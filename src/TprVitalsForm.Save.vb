' Saves the TPR vital-sign grid to the nstpr table and handles the grid's keyboard and mouse
' focus. The save button passes NTPRYmdSave to the Transaction helper and then calls mSearch. The
' save walks the sheet in four-column day blocks, builds one escaped INSERT ... ON DUPLICATE KEY
' UPDATE per block, executes it and writes a log entry for it. The key and cell handlers share the
' selectedColumn and isKeyDownPressed fields, so that Enter moves down within the column the user
' last entered or clicked.
Imports MySql.Data.MySqlClient
Imports FarPoint.Win.Spread
Imports cspModCommon

Partial Public Class TprVitalsForm
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Each saved block takes patient fields from Public_Main.Gan and measurements from fixed sheet
    ''' rows. Most rows give four cells (col to col+3); intake/output rows give three, and several
    ''' rows give only col or col and col+2. Time cells are read through Text with ":" stripped, so
    ''' a time shown as "08:30" is stored as "0830".
    ''' </summary>
    Private Sub NTPRYmdSave()
        '차트번호와 입력일자로 데이터를 별도 가져온 경우 새로 입력 하기위한 기능

        Dim sqlstring As String = ""
        ' tn, ct and ft are passed as named variables, not literals, to TableExist.
        Dim tn As String = "cs2002log"
        Dim ct As String = "nstprlog"
        Dim ft As Boolean = False

        ' The log table is created before the loop, so it exists before any CsLog.Save call below
        ' runs.
        If TableExist(DbConnection, sqlstring, tn, ct, ft) = False Then
            TableCreate(modCommon.DbConnection, "", "cs2002log", "nstprlog")
        End If

        ' The same Gan values fill the identity columns (ibymd, ymd, saup, chart, name and so on)
        ' of every block saved in this call.
        Dim Gan = Public_Main.Gan

        Dim sh As SheetView = VitalSpread.Sheets(0)

        Dim ntpr_auto As Double
        Dim nstprlogauto As Double

        ' nstprlogauto is computed once, before any block is written, and is only used to pick the
        ' log entry for the today block.
        nstprlogauto = NTPRAutoValue(Gan.Chart, Gan.Ymd)

        With sh
            ' The today column is the first column of the newest day block; earlier days sit at
            ' four-column intervals to its left.
            Dim todaycol = .Columns("today").Index

            ' The loop steps back one day block at a time. With today at 12 it visits 12, 8, 4 and
            ' 0; with today at 9 it visits 9, 5 and 1 and stops, because -3 is below 0.
            For col As Integer = todaycol To 0 Step -4
                ' Row 0 Tag holds the block's stored row key. Val turns an empty or non-numeric
                ' Tag into 0.
                Dim keyAutoNumber As Double = Val(.Cells(0, col).Tag)

                ' The today block is always written. Older blocks are written only when they carry
                ' a nonzero key, so empty past days add no rows.
                If todaycol = col OrElse keyAutoNumber <> 0 Then
                    ' When row 52 is blank, nursesign1 falls back to the logged-in user's ID.
                    Dim nursestationcoe = Trim(sh.Cells(52, col).Value)
                    nursestationcoe = If(nursestationcoe = "", Public_Main.mUsrR.ID, nursestationcoe)


                    ' Every placeholder except {0} and {11} sits inside quotes, so SqlSafeArgs
                    ' must escape the strings. String.Format writes Nothing as an empty string, so
                    ' an empty cell is stored as ''. The update list leaves the identity columns
                    ' (chart, ymd, saup, suname, ibterm and the rest) unchanged on an existing
                    ' key, while the etc columns are reset to ''. Meal data is read as a 3x3
                    ' square: rows 31-33 give breakfast, lunch and dinner in col, tube1-3 in col+1
                    ' and tubefeeding1-3 in col+2.
                    Dim sb As String = String.Format("
INSERT nstpr SET 
  ntpr_auto = {0}
, ntpr_itauto = 0
, ntpr_ibymd = '{1}'
, ntpr_ymd = '{2}'
, ntpr_check = '1'
, ntpr_gubun = '0'
, ntpr_saup = '{3}'
, ntpr_chart = '{4}'
, ntpr_yuhyung = '{5}'
, ntpr_jinchal = '{6}'
, ntpr_bscode = '{7}'
, ntpr_suname = '{8}'
, ntpr_nai = '{9}'
, ntpr_sex = '{10}'
, ntpr_jumin = ''
, ntpr_ibterm = {11}
, ntpr_tel = ''
, ntpr_juso = ''
, ntpr_bphigh1 = '{12}'
, ntpr_bphigh2 = '{13}'
, ntpr_bphigh3 = '{14}'
, ntpr_bphigh4 = '{15}'
, ntpr_bplow1 = '{16}'
, ntpr_bplow2 = '{17}'
, ntpr_bplow3 = '{18}'
, ntpr_bplow4 = '{19}'
, ntpr_pulse1 = '{20}'
, ntpr_pulse2 = '{21}'
, ntpr_pulse3 = '{22}'
, ntpr_pulse4 = '{23}'
, ntpr_respire1 = '{24}'
, ntpr_respire2 = '{25}'
, ntpr_respire3 = '{26}'
, ntpr_respire4 = '{27}'
, ntpr_temperature1 = '{28}'
, ntpr_temperature2 = '{29}'
, ntpr_temperature3 = '{30}'
, ntpr_temperature4 = '{31}'
, ntpr_vstime1 = '{32}'
, ntpr_vstime2 = '{33}'
, ntpr_vstime3 = '{34}'
, ntpr_vstime4 = '{35}'
, ntpr_glucosetime1 = '{36}'
, ntpr_glucosetime2 = '{37}'
, ntpr_glucosetime3 = '{38}'
, ntpr_glucosetime4 = '{39}'
, ntpr_glucose1 = '{40}'
, ntpr_glucose2 = '{41}'
, ntpr_glucose3 = '{42}'
, ntpr_glucose4 = '{43}'
, ntpr_insulintime1 = '{44}'
, ntpr_insulintime2 = '{45}'
, ntpr_insulintime3 = '{46}'
, ntpr_insulintime4 = '{47}'
, ntpr_ninsulin1 = '{48}'
, ntpr_ninsulin2 = '{49}'
, ntpr_ninsulin3 = '{50}'
, ntpr_ninsulin4 = '{51}'
, ntpr_insulin1 = '{52}'
, ntpr_insulin2 = '{53}'
, ntpr_insulin3 = '{54}'
, ntpr_insulin4 = '{55}'
, ntpr_oral1 = '{56}'
, ntpr_oral2 = '{57}'
, ntpr_oral3 = '{58}'
, ntpr_parenteral1 = '{59}'
, ntpr_parenteral2 = '{60}'
, ntpr_parenteral3 = '{61}'
, ntpr_totalintake1 = '{62}'
, ntpr_totalintake2 = ''
, ntpr_totalintake3 = ''
, ntpr_urine1 = '{63}'
, ntpr_urine2 = '{64}'
, ntpr_urine3 = '{65}'
, ntpr_stool1 = '{66}'
, ntpr_stool2 = '{67}'
, ntpr_stool3 = '{68}'
, ntpr_stooltimes1 = '{69}'
, ntpr_stooltimes2 = '{70}'
, ntpr_stooltimes3 = '{71}'
, ntpr_drainage1 = '{72}'
, ntpr_drainage2 = '{73}'
, ntpr_drainage3 = '{74}'
, ntpr_totaloutput1 = '{75}'
, ntpr_totaloutput2 = ''
, ntpr_totaloutput3 = ''
, ntpr_fluid1 = '{76}'
, ntpr_fluid2 = '{77}'
, ntpr_fluid3 = '{78}'
, ntpr_mixed1 = '{79}'
, ntpr_mixed2 = '{80}'
, ntpr_mixed3 = '{81}'
, ntpr_breakfirst1 = '{82}'
, ntpr_breakfirst2 = ''
, ntpr_breakfirst3 = ''
, ntpr_lunch1 = '{83}'
, ntpr_lunch2 = ''
, ntpr_lunch3 = ''
, ntpr_dinner1 = '{84}'
, ntpr_dinner2 = ''
, ntpr_dinner3 = ''
, ntpr_tube1 = '{85}'
, ntpr_tube2 = '{86}'
, ntpr_tube3 = '{87}'
, ntpr_tubefeeding1 = '{88}'
, ntpr_tubefeeding2 = '{89}'
, ntpr_tubefeeding3 = '{90}'
, ntpr_cprstart = '{91}'
, ntpr_cprend = '{92}'
, ntpr_oxygenkeep = '{93}'
, ntpr_oxygenout = '{94}'
, ntpr_oxygen = '{95}'
, ntpr_artificialkeep = '{96}'
, ntpr_artificialout = '{97}'
, ntpr_ekgstart = '{98}'
, ntpr_ekgend = '{99}'
, ntpr_ekgspo2 = '{100}'
, ntpr_tintubation = '{101}'
, ntpr_tintubation2 = ''
, ntpr_tintubation3 = ''
, ntpr_tintubation4 = ''
, ntpr_lintubation1 = '{102}'
, ntpr_lintubation2 = ''
, ntpr_lintubation3 = ''
, ntpr_lintubation4 = ''
, ntpr_cintubation1 = '{103}'
, ntpr_cintubation2 = ''
, ntpr_cintubation3 = ''
, ntpr_cintubation4 = ''
, ntpr_foley1 = '{104}'
, ntpr_foley2 = ''
, ntpr_foley3 = ''
, ntpr_foley4 = ''
, ntpr_oxygen1 = ''
, ntpr_oxygen2 = ''
, ntpr_oxygen3 = ''
, ntpr_erorder1 = '{105}'
, ntpr_erorder2 = '{106}'
, ntpr_erorder3 = '{107}'
, ntpr_erorder4 = '{108}'
, ntpr_nursesign1 = '{109}'
, ntpr_nursesign2 = '{110}'
, ntpr_nursesign3 = '{111}'
, ntpr_username = '{112}'
, ntpr_etc1 = ''
, ntpr_etc2 = ''
, ntpr_etc3 = ''
, ntpr_etc4 = ''
, ntpr_etc5 = ''
ON DUPLICATE KEY UPDATE
  ntpr_bphigh1 = VALUES(ntpr_bphigh1)
, ntpr_bphigh2 = VALUES(ntpr_bphigh2)
, ntpr_bphigh3 = VALUES(ntpr_bphigh3)
, ntpr_bphigh4 = VALUES(ntpr_bphigh4)
, ntpr_bplow1 = VALUES(ntpr_bplow1)
, ntpr_bplow2 = VALUES(ntpr_bplow2)
, ntpr_bplow3 = VALUES(ntpr_bplow3)
, ntpr_bplow4 = VALUES(ntpr_bplow4)
, ntpr_pulse1 = VALUES(ntpr_pulse1)
, ntpr_pulse2 = VALUES(ntpr_pulse2)
, ntpr_pulse3 = VALUES(ntpr_pulse3)
, ntpr_pulse4 = VALUES(ntpr_pulse4)
, ntpr_respire1 = VALUES(ntpr_respire1)
, ntpr_respire2 = VALUES(ntpr_respire2)
, ntpr_respire3 = VALUES(ntpr_respire3)
, ntpr_respire4 = VALUES(ntpr_respire4)
, ntpr_temperature1 = VALUES(ntpr_temperature1)
, ntpr_temperature2 = VALUES(ntpr_temperature2)
, ntpr_temperature3 = VALUES(ntpr_temperature3)
, ntpr_temperature4 = VALUES(ntpr_temperature4)
, ntpr_vstime1 = VALUES(ntpr_vstime1)
, ntpr_vstime2 = VALUES(ntpr_vstime2)
, ntpr_vstime3 = VALUES(ntpr_vstime3)
, ntpr_vstime4 = VALUES(ntpr_vstime4)
, ntpr_glucosetime1 = VALUES(ntpr_glucosetime1)
, ntpr_glucosetime2 = VALUES(ntpr_glucosetime2)
, ntpr_glucosetime3 = VALUES(ntpr_glucosetime3)
, ntpr_glucosetime4 = VALUES(ntpr_glucosetime4)
, ntpr_glucose1 = VALUES(ntpr_glucose1)
, ntpr_glucose2 = VALUES(ntpr_glucose2)
, ntpr_glucose3 = VALUES(ntpr_glucose3)
, ntpr_glucose4 = VALUES(ntpr_glucose4)
, ntpr_insulintime1 = VALUES(ntpr_insulintime1)
, ntpr_insulintime2 = VALUES(ntpr_insulintime2)
, ntpr_insulintime3 = VALUES(ntpr_insulintime3)
, ntpr_insulintime4 = VALUES(ntpr_insulintime4)
, ntpr_ninsulin1 = VALUES(ntpr_ninsulin1)
, ntpr_ninsulin2 = VALUES(ntpr_ninsulin2)
, ntpr_ninsulin3 = VALUES(ntpr_ninsulin3)
, ntpr_ninsulin4 = VALUES(ntpr_ninsulin4)
, ntpr_insulin1 = VALUES(ntpr_insulin1)
, ntpr_insulin2 = VALUES(ntpr_insulin2)
, ntpr_insulin3 = VALUES(ntpr_insulin3)
, ntpr_insulin4 = VALUES(ntpr_insulin4)
, ntpr_oral1 = VALUES(ntpr_oral1)
, ntpr_oral2 = VALUES(ntpr_oral2)
, ntpr_oral3 = VALUES(ntpr_oral3)
, ntpr_parenteral1 = VALUES(ntpr_parenteral1)
, ntpr_parenteral2 = VALUES(ntpr_parenteral2)
, ntpr_parenteral3 = VALUES(ntpr_parenteral3)
, ntpr_totalintake1 = VALUES(ntpr_totalintake1)
, ntpr_totalintake2 = VALUES(ntpr_totalintake2)
, ntpr_totalintake3 = VALUES(ntpr_totalintake3)
, ntpr_urine1 = VALUES(ntpr_urine1)
, ntpr_urine2 = VALUES(ntpr_urine2)
, ntpr_urine3 = VALUES(ntpr_urine3)
, ntpr_stool1 = VALUES(ntpr_stool1)
, ntpr_stool2 = VALUES(ntpr_stool2)
, ntpr_stool3 = VALUES(ntpr_stool3)
, ntpr_stooltimes1 = VALUES(ntpr_stooltimes1)
, ntpr_stooltimes2 = VALUES(ntpr_stooltimes2)
, ntpr_stooltimes3 = VALUES(ntpr_stooltimes3)
, ntpr_drainage1 = VALUES(ntpr_drainage1)
, ntpr_drainage2 = VALUES(ntpr_drainage2)
, ntpr_drainage3 = VALUES(ntpr_drainage3)
, ntpr_totaloutput1 = VALUES(ntpr_totaloutput1)
, ntpr_totaloutput2 = VALUES(ntpr_totaloutput2)
, ntpr_totaloutput3 = VALUES(ntpr_totaloutput3)
, ntpr_fluid1 = VALUES(ntpr_fluid1)
, ntpr_fluid2 = VALUES(ntpr_fluid2)
, ntpr_fluid3 = VALUES(ntpr_fluid3)
, ntpr_mixed1 = VALUES(ntpr_mixed1)
, ntpr_mixed2 = VALUES(ntpr_mixed2)
, ntpr_mixed3 = VALUES(ntpr_mixed3)
, ntpr_breakfirst1 = VALUES(ntpr_breakfirst1)
, ntpr_breakfirst2 = VALUES(ntpr_breakfirst2)
, ntpr_breakfirst3 = VALUES(ntpr_breakfirst3)
, ntpr_lunch1 = VALUES(ntpr_lunch1)
, ntpr_lunch2 = VALUES(ntpr_lunch2)
, ntpr_lunch3 = VALUES(ntpr_lunch3)
, ntpr_dinner1 = VALUES(ntpr_dinner1)
, ntpr_dinner2 = VALUES(ntpr_dinner2)
, ntpr_dinner3 = VALUES(ntpr_dinner3)
, ntpr_tube1 = VALUES(ntpr_tube1)
, ntpr_tube2 = VALUES(ntpr_tube2)
, ntpr_tube3 = VALUES(ntpr_tube3)
, ntpr_tubefeeding1 = VALUES(ntpr_tubefeeding1)
, ntpr_tubefeeding2 = VALUES(ntpr_tubefeeding2)
, ntpr_tubefeeding3 = VALUES(ntpr_tubefeeding3)
, ntpr_cprstart = VALUES(ntpr_cprstart)
, ntpr_cprend = VALUES(ntpr_cprend)
, ntpr_oxygenkeep = VALUES(ntpr_oxygenkeep)
, ntpr_oxygenout = VALUES(ntpr_oxygenout)
, ntpr_oxygen = VALUES(ntpr_oxygen)
, ntpr_artificialkeep = VALUES(ntpr_artificialkeep)
, ntpr_artificialout = VALUES(ntpr_artificialout)
, ntpr_ekgstart = VALUES(ntpr_ekgstart)
, ntpr_ekgend = VALUES(ntpr_ekgend)
, ntpr_ekgspo2 = VALUES(ntpr_ekgspo2)
, ntpr_tintubation = VALUES(ntpr_tintubation)
, ntpr_tintubation2 = VALUES(ntpr_tintubation2)
, ntpr_tintubation3 = VALUES(ntpr_tintubation3)
, ntpr_tintubation4 = VALUES(ntpr_tintubation4)
, ntpr_lintubation1 = VALUES(ntpr_lintubation1)
, ntpr_lintubation2 = VALUES(ntpr_lintubation2)
, ntpr_lintubation3 = VALUES(ntpr_lintubation3)
, ntpr_lintubation4 = VALUES(ntpr_lintubation4)
, ntpr_cintubation1 = VALUES(ntpr_cintubation1)
, ntpr_cintubation2 = VALUES(ntpr_cintubation2)
, ntpr_cintubation3 = VALUES(ntpr_cintubation3)
, ntpr_cintubation4 = VALUES(ntpr_cintubation4)
, ntpr_foley1 = VALUES(ntpr_foley1)
, ntpr_foley2 = VALUES(ntpr_foley2)
, ntpr_foley3 = VALUES(ntpr_foley3)
, ntpr_foley4 = VALUES(ntpr_foley4)
, ntpr_oxygen1 = VALUES(ntpr_oxygen1)
, ntpr_oxygen2 = VALUES(ntpr_oxygen2)
, ntpr_oxygen3 = VALUES(ntpr_oxygen3)
, ntpr_erorder1 = VALUES(ntpr_erorder1)
, ntpr_erorder2 = VALUES(ntpr_erorder2)
, ntpr_erorder3 = VALUES(ntpr_erorder3)
, ntpr_erorder4 = VALUES(ntpr_erorder4)
, ntpr_nursesign1 = VALUES(ntpr_nursesign1)
, ntpr_nursesign2 = VALUES(ntpr_nursesign2)
, ntpr_nursesign3 = VALUES(ntpr_nursesign3)
, ntpr_username = VALUES(ntpr_username)
, ntpr_etc1 = VALUES(ntpr_etc1)
, ntpr_etc2 = VALUES(ntpr_etc2)
, ntpr_etc3 = VALUES(ntpr_etc3)
, ntpr_etc4 = VALUES(ntpr_etc4)
, ntpr_etc5 = VALUES(ntpr_etc5) ", _
    SqlSafeArgs(
    keyAutoNumber,
    Gan.Ibymd,
    Gan.Ymd,
    Gan.Saup,
    Gan.Chart,
    Gan.Yuhyung,
    Gan.Jinchal,
    Gan.bsCode,
    Gan.Suname,
    Gan.Nai,
    Gan.Sex,
    Val(.Cells(1, col).Value),
    .Cells(2, col).Value,
    .Cells(2, col + 1).Value,
    .Cells(2, col + 2).Value,
    .Cells(2, col + 3).Value,
    .Cells(3, col).Value,
    .Cells(3, col + 1).Value,
    .Cells(3, col + 2).Value,
    .Cells(3, col + 3).Value,
    .Cells(4, col).Value,
    .Cells(4, col + 1).Value,
    .Cells(4, col + 2).Value,
    .Cells(4, col + 3).Value,
    .Cells(5, col).Value,
    .Cells(5, col + 1).Value,
    .Cells(5, col + 2).Value,
    .Cells(5, col + 3).Value,
    .Cells(6, col).Value,
    .Cells(6, col + 1).Value,
    .Cells(6, col + 2).Value,
    .Cells(6, col + 3).Value,
    .Cells(7, col).Text.Replace(":", ""),
    .Cells(7, col + 1).Text.Replace(":", ""),
    .Cells(7, col + 2).Text.Replace(":", ""),
    .Cells(7, col + 3).Text.Replace(":", ""),
    .Cells(8, col).Text.Replace(":", ""),
    .Cells(8, col + 1).Text.Replace(":", ""),
    .Cells(8, col + 2).Text.Replace(":", ""),
    .Cells(8, col + 3).Text.Replace(":", ""),
    .Cells(9, col).Value,
    .Cells(9, col + 1).Value,
    .Cells(9, col + 2).Value,
    .Cells(9, col + 3).Value,
    .Cells(10, col).Text.Replace(":", ""),
    .Cells(10, col + 1).Text.Replace(":", ""),
    .Cells(10, col + 2).Text.Replace(":", ""),
    .Cells(10, col + 3).Text.Replace(":", ""),
    .Cells(11, col).Value,
    .Cells(11, col + 1).Value,
    .Cells(11, col + 2).Value,
    .Cells(11, col + 3).Value,
    .Cells(12, col).Value,
    .Cells(12, col + 1).Value,
    .Cells(12, col + 2).Value,
    .Cells(12, col + 3).Value,
    .Cells(15, col).Value,
    .Cells(15, col + 1).Value,
    .Cells(15, col + 2).Value,
    .Cells(16, col).Value,
    .Cells(16, col + 1).Value,
    .Cells(16, col + 2).Value,
    .Cells(17, col).Value,
    .Cells(19, col).Value,
    .Cells(19, col + 1).Value,
    .Cells(19, col + 2).Value,
    .Cells(20, col).Value,
    .Cells(20, col + 1).Value,
    .Cells(20, col + 2).Value,
    .Cells(21, col).Value,
    .Cells(21, col + 1).Value,
    .Cells(21, col + 2).Value,
    .Cells(22, col).Value,
    .Cells(22, col + 1).Value,
    .Cells(22, col + 2).Value,
    .Cells(23, col).Value,
    .Cells(24, col).Value,
    .Cells(25, col).Value,
    .Cells(26, col).Value,
    .Cells(27, col).Value,
    .Cells(28, col).Value,
    .Cells(29, col).Value,
    .Cells(31, col).Value,
    .Cells(32, col).Value,
    .Cells(33, col).Value,
    .Cells(31, col + 1).Value,
    .Cells(32, col + 1).Value,
    .Cells(33, col + 1).Value,
    .Cells(31, col + 2).Value,
    .Cells(32, col + 2).Value,
    .Cells(33, col + 2).Value,
    .Cells(35, col).Text.Replace(":", ""),
    .Cells(35, col + 2).Text.Replace(":", ""),
    .Cells(37, col).Value,
    .Cells(37, col + 2).Value,
    .Cells(38, col).Value,
    .Cells(40, col).Text.Replace(":", ""),
    .Cells(40, col + 2).Text.Replace(":", ""),
    .Cells(42, col).Value,
    .Cells(42, col + 2).Value,
    .Cells(43, col).Value,
    .Cells(44, col).Value,
    .Cells(45, col).Value,
    .Cells(46, col).Value,
    .Cells(47, col).Value,
    .Cells(48, col).Value,
    .Cells(49, col).Value,
    .Cells(50, col).Value,
    .Cells(51, col).Value,
    nursestationcoe,
    .Cells(53, col).Value,
    .Cells(54, col).Value,
    Public_Main.mUsrR.Name
                        ))

                    ' ntpr_auto is not assigned anywhere else in this method. The v5 log branches
                    ' below filter on its value after this call.
                    My_EXECUTE(modCommon.DbConnection, sb, WSREC.DBDir, ntpr_auto)

                    ' For the today block, the kind of log entry depends on nstprlogauto, which
                    ' was read before the loop, not on the block's Tag key. For older blocks it
                    ' depends on keyAutoNumber.
                    If todaycol = col Then

                        'log 2
                        If nstprlogauto > 0 Then
                            CsLog.Save(WSREC.DBDir, "nstpr", cspModCommon.SaveLogKind.v4, Public_Main.mUsrR.ID, $"AND ntpr_auto = {nstprlogauto}")
                        Else
                            CsLog.Save(WSREC.DBDir, "nstpr", cspModCommon.SaveLogKind.v5, Public_Main.mUsrR.ID, $"AND ntpr_auto = {ntpr_auto}")
                        End If

                    Else
                        'log 1
                        If keyAutoNumber > 0 Then
                            ' Older blocks reach this point only with a nonzero key. The v5 branch
                            ' below is therefore taken only when the Tag parses to a negative
                            ' number.
                            CsLog.Save(WSREC.DBDir, "nstpr", cspModCommon.SaveLogKind.v4, Public_Main.mUsrR.ID, $"AND ntpr_auto = {keyAutoNumber}")
                        Else
                            CsLog.Save(WSREC.DBDir, "nstpr", cspModCommon.SaveLogKind.v5, Public_Main.mUsrR.ID, $"AND ntpr_auto = {ntpr_auto}")
                        End If

                    End If

                End If

            Next
        End With


    End Sub

    ''' <summary>
    ''' Escapes only the String arguments for use inside quoted SQL literals. Numbers, such as the
    ''' Double key and ibterm, and any other non-string cell values are formatted by String.Format
    ''' as they are.
    ''' </summary>
    Private Shared Function SqlSafeArgs(ParamArray values As Object()) As Object()
        For i As Integer = 0 To values.Length - 1
            If TypeOf values(i) Is String Then
                ' The array is changed in place and then returned. A ParamArray call builds a
                ' fresh array each time, so the caller's cell values are not touched.
                values(i) = MySqlHelper.EscapeString(CStr(values(i)))
            End If
        Next
        Return values
    End Function


    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' The save routine is passed as a delegate so the Transaction helper controls when it runs
        ' on the shared connection. mSearch runs after the helper returns.
        Transaction(DbConnection, AddressOf NTPRYmdSave)
        mSearch()
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        ' Deletion follows the same pattern: the Transaction helper runs RecordDeleteByDay, and
        ' mSearch runs afterwards.
        Transaction(DbConnection, AddressOf RecordDeleteByDay)
        mSearch()
    End Sub

    ''' <summary>
    ''' 엔터키로 포커스가 이동하도록
    ''' </summary>
    ''' <param name="e"></param>
    Private Sub EnterFocusKeyEvent(ByVal e As Object)
        ' e is typed Object and KeyCode is resolved late-bound, so both DialogKeyEventArgs and
        ' KeyEventArgs work here. Each of them exposes a KeyCode property.
        If e.KeyCode = Keys.Enter Then
            ' The flag has to be set before SetActiveCell, because moving the cell raises
            ' EnterCell. That handler uses the flag to skip overwriting selectedColumn.
            isKeyDownPressed = True
            With VitalSpread.ActiveSheet
                ' The next row is taken in selectedColumn rather than in the active column, so
                ' repeated Enter presses stay in the column chosen last.
                .SetActiveCell(.ActiveRowIndex + 1, selectedColumn)
            End With
        End If
    End Sub

    Private Sub spr_Tpr_DialogKey(sender As Object, e As DialogKeyEventArgs) Handles VitalSpread.DialogKey
        EnterFocusKeyEvent(e)
    End Sub

    Private Sub spr_Tpr_KeyDown(sender As Object, e As KeyEventArgs) Handles VitalSpread.KeyDown
        EnterFocusKeyEvent(e)
    End Sub

    '셀 포커스 할당 이벤트
    Private Sub spr_Tpr_EnterCell(sender As Object, e As EnterCellEventArgs) Handles VitalSpread.EnterCell
        ' A cell entered through the Enter handler clears the flag and keeps the current
        ' selectedColumn. Only entries made by other means record a new column.
        If isKeyDownPressed = True Then
            isKeyDownPressed = False
            Exit Sub
        End If

        selectedColumn = e.Column
    End Sub

    '마우스로 행 이동시
    Private Sub spr_Tpr_CellClick(sender As Object, e As CellClickEventArgs) Handles VitalSpread.CellClick
        ' A click records its column whichever mouse button was used, so a later Enter continues
        ' in the clicked column.
        selectedColumn = e.Column

        '우클릭 이벤트 코드 최종본
        If e.Button = System.Windows.Forms.MouseButtons.Right Then

            ' Row 0 is the row whose Tag holds each day block's key. A right-click anywhere else
            ' shows no menu.
            If e.Row = 0 Then '내가 지정한 셀(날짜칼럼)에서 우클릭이 감지된 경우
                ContextMenu.Show(Cursor.Position) '마우스 위치 = 우클릭 이벤트 위치
            End If

        End If

    End Sub

End Class
