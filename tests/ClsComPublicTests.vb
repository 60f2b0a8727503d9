Imports Xunit
Imports cspModCommon
Imports cspVarSetup
Imports cspCalculateStructure.clsCalculateStructure
Imports ComPublic

''' <summary>The library's public calls (clsComPublic) as the host makes them. A modal dialog is handled, then closed,
''' from a timer that runs inside its loop.</summary>
Public Class ClsComPublicTests
    ''' <summary>
    ''' Every test signs in as this user. Only the insert, update and delete rights are set to "1",
    ''' and its Bu and Jinchal codes are the same "01" that the visits below use.
    ''' </summary>
    Private Shared ReadOnly User As New clsVarSetup.userRecord With {.ID = "cp1", .Name = "김의사", .Bu = "01", .Jinchal = "01", .aInsert = "1", .aUpdate = "1", .aDelete = "1"}

    ''' <summary>
    ''' Replaces the chart's patient row with one fresh row, so a rerun starts from the same data.
    ''' It returns a visit record for that patient that is saved nowhere; weibgu defaults to "1".
    ''' </summary>
    Private Shared Function Visit(chart As String, Optional weibgu As String = "1") As jrRecord
        Exec($"DELETE FROM wj WHERE wj_chart = '{chart}'; INSERT INTO wj (wj_chart, wj_suname, wj_birthday, wj_sex) VALUES ('{chart}', '김공용', '19800101', '1')")
        Return New jrRecord With {.Saup = "01", .Chart = chart, .Ymd = "20261214", .Weibgu = weibgu, .Yuhyung = "04", .Jinchal = "01", .Suname = "김공용"}
    End Function

    ''' <summary>Runs act on the first shown form of type T once it opens (inside a modal dialog's own loop).</summary>
    Friend Shared Sub WhenOpen(Of T As Form)(act As Action(Of T))
        ' Call this before the call that shows the dialog, because that call blocks until the
        ' dialog closes. A WinForms timer ticks through the message loop, so the modal loop still
        ' raises Tick every 100 ms. If no visible form of type T ever appears, the timer keeps
        ' ticking.
        Dim tm As New Timer With {.Interval = 100}
        AddHandler tm.Tick, Sub()
                                ' Only visible forms count, so a form of type T that is built but
                                ' not yet shown, or is hidden, waits for a later tick.
                                Dim f = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible)
                                If f Is Nothing Then Return
                                ' The timer is stopped and disposed before act runs, so act runs
                                ' once even when it pumps messages or opens another dialog.
                                tm.Stop() : tm.Dispose()
                                act(f)
                            End Sub
        tm.Start()
    End Sub

    ''' <summary>
    ''' Searches every nested level by name and takes the first match. With no match the index
    ''' throws, and the test fails there.
    ''' </summary>
    Private Shared Function Find(Of T As Control)(f As Control, name As String) As T
        Return CType(f.Controls.Find(name, True)(0), T)
    End Function

    Private Shared Sub CloseAll()
        ' A copy is taken first because each Close removes its form from OpenForms, which would
        ' change the collection being looped over.
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            f.Close()
        Next
    End Sub

    <Fact>
    Public Sub FirstChartLoad_OpensThePatientsChart_AndByEntryOpensItReadOnly()
        Dim jr = Visit("CPF001"), host As New Form
        Try
            ' FirstChartLoad returns with the chart window still open, so the test finds it
            ' afterwards. The host form is never shown.
            Call New clsComPublic().FirstChartLoad(host, User, jr, "진료실", "0")
            Dim f = Application.OpenForms.OfType(Of frmFirstChart)().Single()
            Assert.Equal("CPF001", Find(Of Control)(f, "txtChart").Text)
            Assert.True(Find(Of Control)(f, "btnSave").Enabled)
            ' Opening by entry reuses the one open window instead of making a second, and turns
            ' off saving and deleting in it.
            Call New clsComPublic().FirstChartLoadByEntry(host, User, jr, "진료실", "0")
            Assert.Same(f, Application.OpenForms.OfType(Of frmFirstChart)().Single())
            Assert.False(Find(Of Control)(f, "btnSave").Enabled)
            Assert.False(Find(Of Control)(f, "btnDelete").Enabled)
        Finally
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub FirstChartLoad_AfterAReadOnlyOpenOfTheSameWindow_CanSaveAndDeleteAgain()
        Dim jr = Visit("CPF002"), host As New Form
        Try
            ' The read-only open comes first here. The later normal open of the same window has to
            ' turn saving and deleting back on.
            Call New clsComPublic().FirstChartLoadByEntry(host, User, jr, "진료실", "0")
            Call New clsComPublic().FirstChartLoad(host, User, jr, "진료실", "0")
            Dim f = Application.OpenForms.OfType(Of frmFirstChart)().Single()
            Assert.True(Find(Of Control)(f, "btnSave").Enabled)
            Assert.True(Find(Of Control)(f, "btnDelete").Enabled)
        Finally
            CloseAll()
        End Try
    End Sub

    ''' <summary>Opens the inpatient first chart of chart on 2026-12-14 ("headache") as the example host opens it for the
    ''' doctor room, runs act on it (its message boxes answered Yes or OK) and closes it; returns its row and its log.</summary>
    Private Shared Function InFirstChart(chart As String, act As Action(Of frmFirstChart), Optional ccRtf As String = "") As String()
        Visit(chart)
        ' Resets the signing doctor, and the chart's first-chart rows and log, to one known row:
        ' its text is "headache" and it is not deleted. Backslashes in ccRtf are doubled because
        ' MySQL reads a backslash in a quoted literal as an escape, so "\rtf1" is stored as
        ' written.
        Exec("DELETE FROM member WHERE user_id = 'fc26'; INSERT INTO member (user_id, user_name, user_bu, user_jinchal) VALUES ('fc26', '김의사', '01', '01');" &
             $"DELETE FROM firstchartlog WHERE fc_chart = '{chart}'; DELETE FROM firstchart WHERE fc_chart = '{chart}';" &
             $"INSERT INTO firstchart (fc_saup, fc_chart, fc_weibgu, fc_yuhyung, fc_jinchal, fc_fymd, fc_cc, fc_dc, fc_ccrtf) VALUES ('01', '{chart}', '1', '04', '01', '20261214', 'headache', '0', '{ccRtf.Replace("\", "\\")}')")
        ' The visit must also be in the monthly treatment table, made from jr's layout when
        ' missing. That table sits in the treatment database whose name ends with the business
        ' code "01".
        My_EXECUTE(DbConnection, $"CREATE TABLE IF NOT EXISTS jr202612 LIKE jr; DELETE FROM jr202612 WHERE jr_chart = '{chart}';" &
                   $"INSERT INTO jr202612 (jr_saup, jr_chart, jr_ymd, jr_weibgu, jr_yuhyung, jr_jinchal, jr_suname, jr_dc) VALUES ('01', '{chart}', '20261214', '1', '04', '01', '김공용', '0')", WSREC.JinryoDir & "01")
        ' Opens the chart the way the example host does: load the patient by user, chart and day,
        ' then call the library by method name.
        Dim host As New ComPublicStart.MainForm
        host.LoadPatient("fc26", chart, "20261214")
        Try
            host.CallComPublic("FirstChartLoad")
            ' act runs on the one open chart window while message boxes are answered, Yes before
            ' OK. CloseAll in Finally closes the window even when act throws.
            Answering(Sub() act(Application.OpenForms.OfType(Of frmFirstChart)().Single()), Press("Yes", "OK"))
        Finally
            CloseAll()
        End Try
        ' Each row's columns are joined with "|" and the rows with ",". A NULL column becomes an
        ' empty piece, so a row with no delete user ends in "|", as in "headache 3 days|0|fc26|".
        Dim Rows = Function(sql As String) String.Join(",", My_SELECT(DbConnection, sql & $" WHERE fc_chart = '{chart}'", WSREC.DBDir).Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)))
        ' The first string holds the chart's text, deleted flag, last updater and deleting user.
        ' The second holds the kind and text of each log row.
        Return {Rows("SELECT fc_cc, fc_dc, fc_upuser, fc_dcuser FROM firstchart"), Rows("SELECT fc_loggubun, fc_cc FROM firstchartlog")}
    End Function

    <Fact>
    Public Sub FirstChartLoad_AsTheDoctorRoomOpensIt_SavesTheChangedChart_WithItsLog()
        ' One save leaves the chart not deleted, with fc26 as updater and no delete user. It adds
        ' a single "U" log row holding the new text.
        Assert.Equal({"headache 3 days|0|fc26|", "U|headache 3 days"}, InFirstChart("FC26A", Sub(f)
                                                                                             Find(Of Control)(f, "txtCC").Text = "headache 3 days"
                                                                                             Find(Of Button)(f, "btnSave").PerformClick()
                                                                                         End Sub))
    End Sub

    <Fact>
    Public Sub FirstChartLoad_SignsAndKoreanSavedInTheChart_ReopenAsWritten()
        ' Multiplication, degree and Greek signs plus Korean text, all outside ASCII, must come
        ' back unchanged after a save and a new open.
        Const se = "WBC 12×10 T 38°C β-blocker 복용"
        InFirstChart("FC35A", Sub(f)
                                  Find(Of Control)(f, "txtSE").Text = se
                                  Find(Of Button)(f, "btnSave").PerformClick()
                              End Sub)
        Dim host As New ComPublicStart.MainForm
        host.LoadPatient("fc26", "FC35A", "20261214")
        Try
            host.CallComPublic("FirstChartLoad")
            ' Only trailing whitespace is ignored. A fresh host opens the chart again because
            ' InFirstChart has already closed every form.
            Assert.Equal(se, Find(Of Control)(Application.OpenForms.OfType(Of frmFirstChart)().Single(), "txtSE").Text.TrimEnd())
        Finally
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub FirstChartLoad_SavedTwiceMoreAfterItsReload_KeepsTheTextAndRichTextOfTheFirstSave()
        ' Reads fc_cc, fc_ros, fc_pi and the two rich-text columns of the one chart row, joined
        ' with "|".
        Dim Saved = Function() String.Join("|", My_SELECT(DbConnection, "SELECT fc_cc, fc_ros, fc_pi, fc_ccrtf, fc_rosrtf FROM firstchart WHERE fc_chart = 'FC40A'", WSREC.DBDir).Rows(0).ItemArray)
        Dim first = ""
        InFirstChart("FC40A", Sub(f)
                                  Find(Of Control)(f, "txtROS").Text = "no fever"
                                  Find(Of Button)(f, "btnSave").PerformClick()
                                  ' Takes the row right after the first save. The two saves that
                                  ' follow change nothing on screen, so the row must stay the
                                  ' same.
                                  first = Saved()
                                  Find(Of Button)(f, "btnSave").PerformClick()
                                  Find(Of Button)(f, "btnSave").PerformClick()
                              End Sub)
        ' fc_cc keeps the seeded text, fc_ros gets the typed text, fc_pi stays empty and fc_ccrtf
        ' holds RTF.
        Assert.StartsWith("headache|no fever||{\rtf1", first)
        Assert.Equal(first, Saved())
    End Sub

    <Fact>
    Public Sub FirstChartLoad_ChartInThreeSizes_OpensInThem_AndALineTypedIsSavedWithThem()
        Dim rtf = "{\rtf1\ansi\ansicpg1252\deff0\deflang1033" & vbLf & "{\fonttbl{\f0\fnil\fcharset0 DejaVu Sans;}}" & vbLf &
            "{\*\generator Mono RichTextBox;}\pard\f0\fs20 R7 seen today XseenY\par" & vbLf & "\fs18 MORE WBC 12\u215?10 BP \u177?10 \u-10696?\u-14332?\par" & vbLf &
            "T 38\u176?C \u946?-blocker \u-17163?\u-14679?\par" & vbLf & "\fs24 R5 \u-19376?\u-11851? \u-10696?\u-15988? 3\u-14468? \u-13888?\u-15987? R7D\par" & vbLf & "}"
        InFirstChart("FC53A", Sub(f)
                                  Dim cc = Find(Of RichTextBox)(f, "txtCC")
                                  ' An empty selection at the very end puts the typed text into
                                  ' the last paragraph, the \fs24 one.
                                  cc.Select(cc.TextLength, 0)
                                  cc.SelectedText = " Z53"
                                  Find(Of Button)(f, "btnSave").PerformClick()
                              End Sub, rtf)
        Dim saved = My_SELECT(DbConnection, "SELECT fc_ccrtf FROM firstchart WHERE fc_chart = 'FC53A'", WSREC.DBDir).Rows(0)(0) & ""
        ' Each line must keep its size. The typed " Z53" must follow the rest of the \fs24 line in
        ' one run, not start a new run.
        Assert.Contains("\fs20 R7 seen today", saved)
        Assert.Contains("\fs18 MORE WBC 12\u215?10", saved)
        Assert.Contains("\fs24 R5 \u-19376?\u-11851? \u-10696?\u-15988? 3\u-14468? \u-13888?\u-15987? R7D Z53", saved)
    End Sub

    <Fact>
    Public Sub FirstChartLoad_AWordDraggedOverGivenBoldInItsSize_IsSavedWithBoth()
        ' The seeded text is "one two three", with "two" at 18 point (\fs36) between 8 point runs
        ' (\fs16). Counting from 0, positions 4 to 7 are where "two" sits.
        InFirstChart("FC56A", Sub(f)
                                  Dim cc = Find(Of RichTextBox)(f, "txtCC")
                                  cc.Focus()
                                  Drag(cc, 4, 7)
                                  ' The B button sits inside the first child of the font control
                                  ' and is pressed while the word is selected.
                                  Find(Of Control)(f, "RichTextBoxFontControler1").Controls(0).Controls.OfType(Of Button).First(Function(b) b.Text = "B").PerformClick()
                                  Find(Of Button)(f, "btnSave").PerformClick()
                              End Sub, "{\rtf1\ansi\deff0{\fonttbl{\f0\fnil DejaVu Sans;}}\pard\f0\fs16 one \fs36 two\fs16  three\par" & vbLf & "}")
        ' Bold must be added inside the 18 point run, so the size tag stays ahead of the bold tag
        ' and the word.
        Assert.Contains("\fs36 \b two", My_SELECT(DbConnection, "SELECT fc_ccrtf FROM firstchart WHERE fc_chart = 'FC56A'", WSREC.DBDir).Rows(0)(0) & "")
    End Sub

    <Fact>
    Public Sub FirstChartLoad_TheTimeShownInItsTimeBox_IsTheTimeSaved()
        Dim shown = ""
        ' The time box is set as text. The test checks both what the box then shows and what is
        ' stored.
        InFirstChart("FC44B", Sub(f)
                                  Dim t = Find(Of Control)(f, "dtpTime")
                                  t.Text = "14:35"
                                  shown = t.Text
                                  Find(Of Button)(f, "btnSave").PerformClick()
                              End Sub)
        Assert.Equal("14:35", shown)
        ' The colon is dropped when the time is stored: "14:35" is saved as "1435".
        Assert.Equal("1435", My_SELECT(DbConnection, "SELECT fc_time FROM firstchart WHERE fc_chart = 'FC44B'", WSREC.DBDir).Rows(0)(0))
    End Sub

    <Fact>
    Public Sub FirstChartLoad_AsTheDoctorRoomOpensIt_DeletesTheChart_WithItsLog()
        ' Deleting keeps the row. fc_dc becomes "1", the updater is left empty, fc26 is recorded
        ' as deleting user, and a "D" log row keeps the text.
        Assert.Equal({"headache|1||fc26", "D|headache"}, InFirstChart("FC26B", Sub(f) Find(Of Button)(f, "btnDelete").PerformClick()))
    End Sub

    <Fact>
    Public Sub DementiaLoad_OpensTheTestDialogForThePatient_AndNothingForABlankChart()
        Dim jr = Visit("CPD001"), info = ""
        ' Registered before the call because the test dialog is modal. The handler reads the
        ' patient line and closes the dialog, so the call returns.
        WhenOpen(Of frmDementialLoad)(Sub(f)
                                          info = Find(Of Control)(f, "lblInfo").Text
                                          f.Close()
                                      End Sub)
        Call New clsComPublic().DementiaLoad(User, jr, New ittRecord With {.Chart = "CPD001"})
        Assert.Contains("CPD001", info)
        ' A chart of a single space opens no dialog. The earlier timer is already gone, so this
        ' call must return on its own.
        Call New clsComPublic().DementiaLoad(User, New jrRecord With {.Chart = " "}, New ittRecord)
        Assert.Empty(Application.OpenForms.OfType(Of frmDementialLoad)())
    End Sub

    <Fact>
    Public Sub NurseRecordLoad_OpensTheHistory_WithTheSheetHandedOver()
        Visit("CPN001")
        Dim sheet As New FarPoint.Win.Spread.SheetView
        Try
            ' Spread0 is set before the call so that the history window receives the caller's own
            ' sheet object.
            Call New clsComPublic With {.Spread0 = sheet}.NurseRecordLoad(User, "01", "1", "CPN001", "김공용", "04", "20261214", "01", "20261201")
            Dim f = Application.OpenForms.OfType(Of frmNurseRecordLoad)().Single()
            Assert.Same(sheet, f.Spread0)
            ' The last argument, a yyyyMMdd day, must appear in the info label with dashes.
            Assert.Contains("2026-12-01", Find(Of Control)(f, "lblInfo").Text)
        Finally
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub SaveLog_ProgressNote_CopiesTheNoteIntoTheLog_AndAnUnknownNoteWritesNothing()
        Visit("CPL001")
        ' Adds a note with dup 2 without clearing the chart's older notes, so its auto is taken as
        ' the chart's largest.
        Exec("DELETE FROM progressnotelog WHERE prog_chart = 'CPL001'; INSERT INTO progressnote (prog_gubun, prog_saup, prog_weibgu, prog_chart, prog_yuhyung, prog_jinchal, prog_ymd, prog_time, prog_username, prog_progress, prog_dc, prog_dup) VALUES ('A', '01', '1', 'CPL001', '04', '01', '20261214', '09:30', 'cp1', '두통 호전', '0', 2)")
        Dim auto = CInt(My_SELECT(DbConnection, "SELECT MAX(prog_auto) FROM progressnote WHERE prog_chart = 'CPL001'", WSREC.DBDir).Rows(0)(0))
        Dim c As New clsComPublic
        ' The first call names an existing note. The second names an auto with no note behind it.
        c.SaveLog_ProgressNote("U", auto, "cp1", "7")
        c.SaveLog_ProgressNote("U", auto + 1000, "cp1", "7")
        ' Selects the chart's log rows plus any row under the unknown auto. Exactly one row means
        ' the unknown call wrote nothing.
        Dim rows = My_SELECT(DbConnection, "SELECT prog_loggubun, prog_loguser, prog_logsign, prog_auto, prog_ymd, prog_dup, prog_progress FROM progressnotelog WHERE prog_chart = 'CPL001' OR prog_auto = " & (auto + 1000), WSREC.DBDir)
        Assert.Equal(1, rows.Rows.Count)
        ' The log row holds the kind, user and sign passed in, followed by the note's own auto,
        ' day, dup and text copied from progressnote.
        Assert.Equal($"U|cp1|7|{auto}|20261214|2|두통 호전", String.Join("|", rows.Rows(0).ItemArray))
    End Sub

    <Fact>
    Public Sub Get_QuickTime_HandsThePickedTimeToTheCallback()
        Dim picked As String = Nothing
        ' The picker is still open after the call returns. Once an hour and then a minute are
        ' pressed, the callback gets "hour:minute" and the picker closes.
        Call New clsComPublic().Get_QuickTime("S", Sub(t) picked = t, New Point(10, 10))
        Dim f = Application.OpenForms.OfType(Of frmQuickTime)().Single()
        ' The hour panel holds 24 buttons, the minute panel 12.
        Dim button = Function(text As String, count As Integer) f.Controls.OfType(Of FlowLayoutPanel).Single(Function(p) p.Controls.Count = count).Controls.Cast(Of Button).First(Function(b) b.Text = text)
        button("14", 24).PerformClick()
        button("30", 12).PerformClick()
        Assert.Equal("14:30", picked)
        Assert.Empty(Application.OpenForms.OfType(Of frmQuickTime)())
    End Sub

    <Fact>
    Public Sub YongbupLoad_InjectionOpensTheEntryDialogWithItsRate_AndReturnsUsageAndNote()
        Db.Connect()
        Dim brGubun = "", cc = "", chamgo = ""
        ' The dialog is expected to show "19" as its kind, 60 as the rate from the text before
        ' "cc/hr", and the note after the "-". OK is pressed and the form closed, so the call
        ' returns.
        WhenOpen(Of frmYongbupChamgo)(Sub(f)
                                          brGubun = Find(Of Control)(f, "txtBrGubun").Text : cc = Find(Of Control)(f, "txtCc").Text : chamgo = Find(Of Control)(f, "txtChamgo").Text
                                          Find(Of Button)(f, "btnOK").PerformClick()
                                          f.Close()
                                      End Sub)
        Dim result = New clsComPublic().YongbupLoad("INJ001", "생리식염수", "M", 1, "IV", "60cc/hr-천천히", "", "", "", "03")
        Assert.Equal("19|60|천천히", $"{brGubun}|{cc}|{chamgo}")
        ' The result begins with the usage, a Chr(1) separator and the usage text. "IV" plus
        ' Chr(1) is 3 characters, hence the 3 added to the text's length.
        Assert.Equal("IV" & Chr(1) & "60cc/hr-천천히", Strings.Left(result, 3 + Len("60cc/hr-천천히")))
    End Sub

    <Fact>
    Public Sub ColorSave_KeepsOneColourARoomAndCode_InTheFormTheListsReadBack()
        Exec("DELETE FROM hyscolor WHERE yc_code = 'CPC001'")
        ' Blue is saved first and Red second, for the same room and code, each through its own
        ' colour dialog.
        For Each pick In {Color.Blue, Color.Red}
            WhenOpen(Of Form)(Sub(f)
                                  ' When present, the shown form's non-public "owner" field holds
                                  ' the ColorDialog. The pick is set there before the form closes,
                                  ' so the dialog returns with it.
                                  Dim dlg = f.GetType().GetField("owner", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)?.GetValue(f)
                                  If dlg IsNot Nothing Then CType(dlg, ColorDialog).Color = pick
                                  f.Close()
                              End Sub)
            Dim saved As Color
            Call New clsComPublic().ColorSave("01", "CPC001", True, saved)
        Next
        ' GROUP_CONCAT per room shows a single stored value, so the second save replaced the first
        ' instead of adding a row.
        Assert.Equal("01|FF", String.Join("|", My_SELECT(DbConnection, "SELECT yc_jinchal, GROUP_CONCAT(yc_color) FROM hyscolor WHERE yc_code = 'CPC001' GROUP BY yc_jinchal", WSREC.DBDir).Rows(0).ItemArray))
        ' The colour list read back for the room must hold the later pick.
        Assert.Equal(Color.Red.ToArgb(), YsColorRepository.GetDictOfColor("01", True)("CPC001").ToArgb())
    End Sub

    <Fact>
    Public Sub PandokShow_OpensTheReadingOfTheDaysXrayOrder()
        Dim jr = Visit("CPR001")
        ' The code is put in ys and ordered on the visit day in the monthly order table, with
        ' jy_dc "0" and jy_hcode "10".
        Exec("DELETE FROM ys WHERE ys_code = 'CPXR01'; INSERT INTO ys (ys_code, ys_myung, ys_yakgu) VALUES ('CPXR01', '흉부 PA', '1')")
        My_EXECUTE(DbConnection, "CREATE TABLE IF NOT EXISTS jy202612 LIKE jy; DELETE FROM jy202612 WHERE jy_chart = 'CPR001';" &
             "INSERT INTO jy202612 (jy_jrauto, jy_saup, jy_weibgu, jy_chart, jy_yuhyung, jy_jinchal, jy_dd, jy_ymd, jy_yscode, jy_myung, jy_gu, jy_hcode, jy_dc, jy_dup) VALUES (1, '01', '1', 'CPR001', '04', '01', '14', '20261214', 'CPXR01', '흉부 PA', '', '10', '0', 0)", WSREC.JinryoDir & "01")
        Try
            ' The reading window is still open after the call, and its grid must list just this
            ' one order.
            Call New clsComPublic().PandokShow(User, "01", "1", "CPR001", "04", "20261214", "301", "01")
            Dim f = Application.OpenForms.OfType(Of frmReading)().Single()
            Dim sheet = Find(Of FarPoint.Win.Spread.FpSpread)(f, "sprReading").Sheets(0)
            Assert.Equal(1, sheet.RowCount)
            Assert.Equal("CPXR01", sheet.Cells(0, sheet.Columns("검사코드").Index).Value & "")
        Finally
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub ShowBatchChamgo_OpensTheList_WhosePeriodsCarryTheBedMovesRoomAndBed()
        ' Seeds one open admission and an insurance period (ch_etc4 "1") that starts after the
        ' first bed move. It also seeds three bed moves: rooms 301, 305 and 309 under doctors
        ' "01", "02" and "03".
        Exec("DELETE FROM it WHERE it_chart = 'CPB001'; DELETE FROM ich WHERE ch_chart = 'CPB001'; DELETE FROM bsh WHERE bsh_chart = 'CPB001';" &
             "INSERT INTO it (it_chart, it_ibymd, it_teymd, it_dc, it_suname) VALUES ('CPB001', '20261201', '', '0', '김공용');" &
             "INSERT INTO ich (ch_chart, ch_itauto, ch_saup, ch_yuhyung, ch_startymd, ch_endymd, ch_etc4, ch_jabo) SELECT 'CPB001', MAX(it_auto), '01', '04', '20261205', '', '1', '0' FROM it WHERE it_chart = 'CPB001';" &
             "INSERT INTO bsh (bsh_chart, bsh_ibymd, bsh_ymd, bsh_bscode, bsh_jinchal) VALUES ('CPB001', '20261201', '20261201', '301', '01'), ('CPB001', '20261201', '20261204', '305', '02'), ('CPB001', '20261201', '20261210', '309', '03')")
        Try
            Call New clsComPublic().ShowBatchChamgo(User)
            Assert.Single(Application.OpenForms.OfType(Of frmBatchChamgo)())
            ' The period's model must take the room and doctor of the 305 move, the last one made
            ' before the period starts, not the later 309 move. Its 정액구분 comes from ch_etc4.
            Dim m = BatchChamgoRepository.GetModels(2026, 12).Single(Function(x) x.Chart = "CPB001")
            Assert.Equal("01|02|305|1", $"{m.Saup}|{m.Jinchal}|{m.BsCode}|{m.정액구분}")
        Finally
            CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub ShowChamgoInput_HandsTheEnteredCodeAndNoteToTheCallback()
        Db.Connect()
        Dim got As (String, String) = Nothing
        WhenOpen(Of frmChamgoInput)(Sub(f)
                                        ' The code and text are set on the editor directly, not
                                        ' typed.
                                        Dim e = Find(Of cspControls.ChamgoEdit)(f, "chamgoEdit")
                                        e.Code = "JT001" : e.Text = "월초 입원"
                                        ' PerformClick is called through reflection because Find
                                        ' gave back a plain Control. The form is closed only if
                                        ' the click left it open.
                                        Find(Of Control)(f, "btnInput").GetType().GetMethod("PerformClick").Invoke(Find(Of Control)(f, "btnInput"), Nothing)
                                        If f.Visible Then f.Close()
                                    End Sub)
        Call New clsComPublic().ShowChamgoInput(Sub(t) got = t)
        ' The callback must receive the code and the text together as one tuple.
        Assert.Equal(("JT001", "월초 입원"), got)
    End Sub

    <Fact>
    Public Sub Show고혈압당뇨병참고사항입력_ListsTheBloodPressuresOfTheLastHalfYear_WithNoHbA1c()
        ' Three readings: one within the last half year, one older than that, and one on the day
        ' itself whose second value is empty.
        Exec("DELETE FROM kc WHERE kc_chart = 'CPH001'; INSERT INTO kc (kc_chart, kc_yuhyung, kc_ymd, kc_kctime, kc_kc1, kc_kc2) VALUES ('CPH001', '04', '20261120', '0930', '135', '88'), ('CPH001', '04', '20260101', '0930', '150', '95'), ('CPH001', '04', '20261214', '1000', '128', '')")
        BaseListR.고혈압당뇨병.혈압위치1 = "1" : BaseListR.고혈압당뇨병.혈압위치2 = "2"
        Dim rows = -1, first = ""
        WhenOpen(Of frm고혈압당뇨병참고사항)(Sub(f)
                                          Dim s = Find(Of FarPoint.Win.Spread.FpSpread)(f, "sprBase").ActiveSheet
                                          ' Columns 3 and 4 of the first row hold the reading's
                                          ' two values.
                                          rows = s.RowCount : first = s.Cells(0, 3).Value & "/" & s.Cells(0, 4).Value
                                          f.Close()
                                      End Sub)
        Call New clsComPublic().Show고혈압당뇨병참고사항입력(Nothing, "CPH001", "20261214", True, True, False, False)
        ' Only one row is listed: neither the older reading nor the same-day one with an empty
        ' second value appears.
        Assert.Equal("1 135/88", $"{rows} {first}")
    End Sub

    <Fact>
    Public Sub HerbsCarContent_OpensThePatientsConsent()
        Visit("CPK001")
        Dim shown = ""
        ' The handler only records the form's type name and closes it, so the modal call returns.
        WhenOpen(Of frmHerbsCarConsent)(Sub(f)
                                            shown = f.GetType().Name
                                            f.Close()
                                        End Sub)
        Call New clsComPublic().herbsCarContent("CPK001", "20261214", User)
        Assert.Equal("frmHerbsCarConsent", shown)
    End Sub

    <Fact>
    Public Sub HerbsCarContentList_OpensTheConsentList()
        Db.Connect()
        Try
            ' The consent list opens without blocking, and exactly one such window is open
            ' afterwards.
            Call New clsComPublic().herbsCarContentList(User)
            Assert.Single(Application.OpenForms.OfType(Of frmHerbsCarConsentList)())
        Finally
            CloseAll()
        End Try
    End Sub
End Class
