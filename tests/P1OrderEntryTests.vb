Imports System.Reflection
Imports Xunit
Imports cspModCommon
Imports FarPoint.Win.Spread
Imports P1 = ComPublic.Tests.P1PrescriptionTests

''' <summary>The order sheet as the doctor works it: a right click on a line's usage, a repeat code or a bundle code typed
''' and entered (the sheet's own key and click handlers, as the grid raises them), the host's save and a reopening.</summary>
Public Class P1OrderEntryTests
    ''' <summary>
    ''' Cast to the concrete screen class, because its handlers and menus are non-public members
    ''' that reflection finds only on that type.
    ''' </summary>
    Private Shared Function Screen(host As ComPublicStart.MainForm) As ComPublic.frmPrescriptions
        Return CType(host.frmPrescription, ComPublic.frmPrescriptions)
    End Function

    Private Shared Sub Raise(host As ComPublicStart.MainForm, handler As String, e As Object)
        ' Runs a private handler of the screen by name, with the spread as sender, just as the
        ' grid would raise it; a misspelled handler name makes GetMethod return Nothing, and the
        ' Invoke then fails the test with a NullReferenceException.
        GetType(ComPublic.frmPrescriptions).GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Screen(host), {Screen(host).PrescriptionSpread, e})
    End Sub

    ''' <summary>Enter in the sheet's active cell, after typing text there when given.</summary>
    Private Shared Sub Enter(host As ComPublicStart.MainForm, Optional text As String = Nothing)
        Dim sv = P1.Sheet(host)
        ' The value goes straight into the cell before the key handler runs, so the handler sees
        ' it as typed text; with no text, Enter acts on what the cell already holds, which is how
        ' the second Enter of a repeat or bundle confirms the line.
        If text IsNot Nothing Then sv.Cells(sv.ActiveRowIndex, sv.ActiveColumnIndex).Value = text
        ' Return goes through the DialogKey handler, the path the sheet's own Enter takes, rather
        ' than through a key-down message.
        Raise(host, "sprCb_DialogKey", New DialogKeyEventArgs(Keys.Return))
    End Sub

    ''' <summary>Types a code in the code cell of the row and enters it.</summary>
    Private Shared Sub Code(host As ComPublicStart.MainForm, row As Integer, text As String)
        Dim sv = P1.Sheet(host)
        ' The active cell is moved to the 코드 column of the given row, so the Enter acts on that
        ' line's code cell.
        sv.SetActiveCell(row, sv.Columns("코드").Index)
        Enter(host, text)
    End Sub

    Private Shared Function Find(Of T As Control)(f As Control, name As String) As T
        ' The search goes recursively through nested containers; if no control has that name,
        ' indexing the empty result throws, so a renamed control fails the test here.
        Return CType(f.Controls.Find(name, True)(0), T)
    End Function

    Private Shared Sub RightClick(host As ComPublicStart.MainForm, row As Integer, col As String, Optional rowHeader As Boolean = False)
        ' The view argument is Nothing and x and y are zero; rowHeader marks the click as one on
        ' the row header, which is how Referral reaches the header's menu.
        Raise(host, "sprCb_CellClick", New CellClickEventArgs(Nothing, row, P1.Sheet(host).Columns(col).Index, 0, 0, MouseButtons.Right, False, rowHeader))
    End Sub

    ''' <summary>The usage codes of the group external-use patient's oral drug (br 12 + code) that the usage dialog lists.</summary>
    Private Shared Sub Usages()
        ' Every br code starting with 12 is removed first, so only these two usages exist in that
        ' range and a rerun sees the same list.
        Exec("DELETE FROM br WHERE br_code LIKE '12%'; INSERT INTO br (br_code, br_myung, br_toyak) VALUES ('1201', '1일 1회 바름', '1'), ('1202', '1일 2회 바름', '11')")
    End Sub

    ''' <summary>A line of T1A (group 02: the usage dialog) whose usage cell is right-clicked; dialog acts on the dialog.</summary>
    Private Shared Function UsageClicked(chart As String, dialog As Action(Of ComPublic.frmYongbupChamgo)) As ComPublicStart.MainForm
        ' The usage rows must exist before the screen opens and the dialog reads them.
        Usages()
        Dim host = P1.Open(chart, "20261207")
        ' Setting YakCodeString and then calling Read_YakCode enters T1A as the sheet's first
        ' line, the line the right click then targets.
        host.YakCodeString = "T1A" : host.Read_YakCode()
        ' The handler is registered before the click because the right click itself opens the
        ' dialog.
        ClsComPublicTests.WhenOpen(dialog)
        RightClick(host, 0, "용법")
        Return host
    End Function

    <Fact>
    Public Sub Usage_ChosenInTheDialogFromTheUsageCell_IsSavedAndShownOnReopening()
        Dim host = UsageClicked("P1O001", Sub(d)
                                                Dim usage = Find(Of ComboBox)(d, "cmbYongbup")
                                                ' FindString is a prefix match, so this picks the
                                                ' first item whose text starts with "02 |".
                                                usage.SelectedIndex = usage.FindString("02 |")
                                                Find(Of Control)(d, "txtChamgo").Text = "취침전"
                                                Find(Of Button)(d, "btnOK").PerformClick()
                                            End Sub)
        ' The note comes back with a leading dash, and the usage cell holds only the code "02",
        ' not the whole item text.
        Assert.Equal({"02", "-취침전"}, {P1.Cell(host, 0, "용법"), P1.Cell(host, 0, "참고사항")})
        host.saveClicked()
        ' Reopening reads the visit back from storage, so the assert proves the save wrote both
        ' the usage and the note.
        Dim again = P1.Reopen("P1O001", "20261207")
        Assert.Equal({"T1A", "02", "-취침전"}, {P1.Cell(again, 0, "코드"), P1.Cell(again, 0, "용법"), P1.Cell(again, 0, "참고사항")})
    End Sub

    <Fact>
    Public Sub Usage_DialogClosedWithoutChoosing_LeavesTheLineAsItWas()
        Dim host = UsageClicked("P1O002", Sub(d) d.Close())
        ' TID is the usage T1A already had when it was entered, which the repeat test's saved
        ' "T1A,TID" also shows; closing the dialog writes nothing over it.
        Assert.Equal({"TID", ""}, {P1.Cell(host, 0, "용법"), P1.Cell(host, 0, "참고사항")})
    End Sub

    <Fact>
    Public Sub Usage_ARateBeforeTheNote_OpensInItsOwnBox()
        Usages()
        Dim cc = "", note = ""
        ClsComPublicTests.WhenOpen(Of ComPublic.frmYongbupChamgo)(Sub(d)
                                                                       ' Both texts are read inside the handler, because
                                                                       ' the dialog is closed right after and only the
                                                                       ' captured variables remain.
                                                                       cc = Find(Of Control)(d, "txtCc").Text : note = Find(Of Control)(d, "txtChamgo").Text
                                                                       d.Close()
                                                                   End Sub)
        ' YongbupLoad is called directly, without the sheet; it returns Nothing when the dialog is
        ' closed, and the usage text "60cc/hr-slow" is split so the rate 60 lands in txtCc and
        ' "slow" in the note, with "cc/hr-" in neither.
        Assert.Null(New ComPublic.clsComPublic().YongbupLoad("T1A", "시험정", "", 1, "", "60cc/hr-slow", "02", "01", "", ""))
        Assert.Equal({"60", "slow"}, {cc, note})
    End Sub

    <Fact>
    Public Sub Repeat_AllOfTheLastVisit_EntersItsLines_AndTheyAreSaved()
        Dim first = P1.Open("P1O003", "20261208")
        ' The earlier visit needs T1A and T1B saved; the assert stops the test here if that setup
        ' fails.
        Assert.True(P1.Saved(first, "T1A", "T1B"))
        Dim host = P1.Open("P1O003", "20261209")
        ' Typing "*6" only shows the repeat line (named 전체 반복); the second Enter below applies it.
        Code(host, 0, "*6")
        Assert.Equal("전체 반복", P1.Cell(host, 0, "명칭"))
        Enter(host)
        ' The repeat line itself is replaced by the last visit's lines, and the third row stays
        ' empty, so no leftover repeat row is left behind.
        Assert.Equal({"T1A", "T1B", ""}, {P1.Cell(host, 0, "코드"), P1.Cell(host, 1, "코드"), P1.Cell(host, 2, "코드")})
        host.saveClicked()
        ' In the expected string, columns are joined with commas and rows with bars; T1B carries
        ' an empty usage, while T1A keeps TID from the earlier visit.
        Assert.Equal("T1A,TID|T1B,", P1.Rows("SELECT jy_yscode, jy_yongbup FROM jy202612 WHERE jy_chart = 'P1O003' AND jy_ymd = '20261209' ORDER BY jy_dup"))
    End Sub

    <Fact>
    Public Sub Repeat_WithoutAnEarlierVisit_DropsTheRepeatLine()
        Dim host = P1.Open("P1O004", "20261209")
        Code(host, 0, "*6")
        ' The Enter runs inside P2BatchChamgoTests.Answering, the same wrapper the refused-bundle
        ' tests use.
        P2BatchChamgoTests.Answering(Sub() Enter(host))
        ' Both the code and the name of row 0 end up blank, so nothing of the repeat line stays.
        Assert.Equal({"", ""}, {P1.Cell(host, 0, "코드"), P1.Cell(host, 0, "명칭")})
    End Sub

    ''' <summary>A right click on the first line's row header and the item of its menu (ctms의뢰기관메뉴) clicked; the institutions'
    ''' picker, where it opens, is filtered to P31D and answered.</summary>
    Private Shared Sub Referral(host As ComPublicStart.MainForm, item As String)
        ' The active cell is set to the first line before the header click, so the menu item acts
        ' on that line.
        P1.Sheet(host).SetActiveCell(0, 0)
        RightClick(host, 0, "코드", rowHeader:=True)
        ' The menu is a non-public property read by reflection; keeping a reference lets the test
        ' click its item and close it afterwards.
        Dim menu = CType(GetType(ComPublic.frmPrescriptions).GetProperty("ctms의뢰기관메뉴", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Screen(host)), ContextMenuStrip)
        Dialogs.Answering(Sub() menu.Items(item).PerformClick(), Sub(d)
                                                                   ' Single throws unless the picker has exactly one
                                                                   ' TextBox; P31D narrows the list before 선택 is
                                                                   ' pressed.
                                                                   d.Controls.OfType(Of TextBox).Single().Text = "P31D"
                                                                   Press("선택")(d)
                                                               End Sub)
        ' Closing the menu keeps it from staying open into the next call.
        menu.Close()
    End Sub

    <Fact>
    Public Sub Referral_PickedFromTheLinesMenu_IsSavedWithTheLine_AndItsCancelClearsIt()
        ' Two institutions of group 01 are seeded, so the pick must choose P31D and its number
        ' 31310001 over P31C.
        Exec("DELETE FROM dp WHERE dp_code IN ('P31C', 'P31D'); INSERT INTO dp (dp_gubun, dp_code, dp_yoyangkiho) VALUES ('01', 'P31C', '31310000'), ('01', 'P31D', '31310001')")
        Dim host = P1.Open("P1O031", "20261213")
        P1.Site("CREATE TABLE IF NOT EXISTS js202612 LIKE js")     ' the month's diagnoses, which the reopened screen hands to its save
        host.YakCodeString = "T1B" : host.Read_YakCode()
        Referral(host, "위탁검사의뢰기관")
        host.saveClicked()
        ' The group, the institution code and its number are all stored on the line's own jy row.
        Assert.Equal("01,P31D,31310001", P1.Rows("SELECT jy_dpgubun, jy_dpcode, jy_sutakkiho FROM jy202612 WHERE jy_chart = 'P1O031'"))
        Dim again = P1.Reopen("P1O031", "20261213")
        Referral(again, "의뢰기관선택취소")
        again.saveClicked()
        ' After the cancel item and a second save, all three fields are empty, giving ",,".
        Assert.Equal(",,", P1.Rows("SELECT jy_dpgubun, jy_dpcode, jy_sutakkiho FROM jy202612 WHERE jy_chart = 'P1O031'"))
    End Sub

    ''' <summary>Bundle P1SET (support group 03, room 01): T1A 2 x 3 for 5 days, T1B and a note line.</summary>
    Private Shared Sub Bundle(Optional stopped As String = "")
        ' mc_jungji holds stopped, which is empty unless a date is passed; kt row 1903 must exist
        ' for the bundle to be taken, as Bundle_OfAGroupWithoutItsSupportRoom shows; the third mce
        ' row has no drug code and carries only a note.
        Exec($"DELETE FROM mc WHERE mc_code = 'P1SET'; INSERT INTO mc (mc_code, mc_myung, mc_hmcode, mc_jungji) VALUES ('P1SET', '시험세트', '0301', '{stopped}');" &
             "DELETE FROM kt WHERE kt_code = '1903'; INSERT INTO kt (kt_code, kt_myung, kt_kita) VALUES ('1903', '약제', '01');" &
             "DELETE FROM mce WHERE mce_code = 'P1SET'; INSERT INTO mce (mce_code, mce_index, mce_dup, mce_yscode, mce_ilto, mce_haesu, mce_chongto, mce_chamgo) VALUES " &
             "('P1SET', 'A', '1', 'T1A', '2', '3', '5', ''), ('P1SET', 'A', '2', 'T1B', '', '', '', ''), ('P1SET', 'A', '3', '', '', '', '', '물 많이')")
    End Sub

    <Fact>
    Public Sub Bundle_CodeEntered_ExpandsIntoItsLines_WhichAreSavedUnderIt()
        Bundle()
        Dim host = P1.Open("P1O005", "20261210")
        Code(host, 0, "P1SET")
        ' Before any Enter, row 0 already shows the bundle's code, its name and M in the G column.
        Assert.Equal({"P1SET", "시험세트", "M"}, {P1.Cell(host, 0, "코드"), P1.Cell(host, 0, "명칭"), P1.Cell(host, 0, "G")})
        ' Two Enters are needed before the bundle's lines appear under row 0.
        Enter(host) : Enter(host)
        ' Rows 1 to 3 follow mce_dup order: T1A takes 3 in D and 5 in 총 from mce_haesu and
        ' mce_chongto, and the note line shows 물 많이 as its name with an empty code.
        Assert.Equal({"T1A", "3", "5", "T1B", "", "물 많이"},
                     {P1.Cell(host, 1, "코드"), P1.Cell(host, 1, "D"), P1.Cell(host, 1, "총"), P1.Cell(host, 2, "코드"), P1.Cell(host, 3, "코드"), P1.Cell(host, 3, "명칭")})
        host.saveClicked()
        ' Only three rows are saved: the bundle head with gu M and its two drug lines with blank
        ' gu, all with mcauto 1; the note-only line is not among them.
        Assert.Equal("P1SET,M,1|T1A,,1|T1B,,1", P1.Rows("SELECT jy_yscode, jy_gu, jy_mcauto FROM jy202612 WHERE jy_chart = 'P1O005' ORDER BY jy_dup"))
    End Sub

    <Fact>
    Public Sub Bundle_RepeatedFromTheLastVisit_KeepsItsLinesUnderIt()
        Bundle()
        Dim first = P1.Open("P1O006", "20261210")
        Code(first, 0, "P1SET") : Enter(first) : Enter(first)
        first.saveClicked()
        Dim host = P1.Open("P1O006", "20261211")
        Code(host, 0, "*6") : Enter(host)
        host.saveClicked()
        Assert.Equal("P1SET,1,1|T1A,2,1|T1B,3,1", P1.Rows("SELECT jy_yscode, jy_milto, jy_mcauto FROM jy202612 WHERE jy_chart = 'P1O006' AND jy_ymd = '20261211' ORDER BY jy_dup"))
    End Sub

    <Fact>
    Public Sub SavedTwice_WithALineAddedBetween_LeavesEachLineOnce()
        Dim host = P1.Open("P1O036", "20261214")
        P1.Site("CREATE TABLE IF NOT EXISTS js202612 LIKE js")
        host.YakCodeString = "T1A" : host.Read_YakCode()
        ' Typing "." in the next free code cell saves the sheet, as the jy rows read below show
        ' without any saveClicked.
        Code(host, 1, ".")
        host.YakCodeString = "T1B" : host.Read_YakCode()
        Code(host, 2, ".")
        ' The second save, after T1B was added, does not write T1A again, so ordering by jy_auto
        ' gives each code once.
        Assert.Equal("T1A|T1B", P1.Rows("SELECT jy_yscode FROM jy202612 WHERE jy_chart = 'P1O036' ORDER BY jy_auto"))
    End Sub

    <Fact>
    Public Sub Bundle_Stopped_IsNotTakenAsABundle()
        ' The stop date 20261201 falls before the visit of 20261210.
        Bundle("20261201")
        Dim host = P1.Open("P1O007", "20261210")
        ' The refusal runs inside P2BatchChamgoTests.Answering, so the typed code is checked
        ' without the bundle expanding.
        P2BatchChamgoTests.Answering(Sub() Code(host, 0, "P1SET"))
        Assert.NotEqual("M", P1.Cell(host, 0, "G"))
        ' No lines are entered under row 0 when the bundle is not taken.
        Assert.Equal("", P1.Cell(host, 1, "코드"))
    End Sub

    <Fact>
    Public Sub Bundle_OfAGroupWithoutItsSupportRoom_EntersNothing()
        Bundle()
        ' Deleting kt 1903 after seeding leaves the bundle's group without its support room, which
        ' is the only difference from the expanding case.
        Exec("DELETE FROM kt WHERE kt_code = '1903'")
        Dim host = P1.Open("P1O008", "20261210")
        P2BatchChamgoTests.Answering(Sub() Code(host, 0, "P1SET"))
        Assert.NotEqual("M", P1.Cell(host, 0, "G"))
    End Sub

    ''' <summary>A listed psychotropic drug (03 10, 약구 3, the ingredient of the chart's 190 past days) typed and its total of
    ''' 60 entered: the line's note opens in the note panel the host handed over, and the day list is asked.</summary>
    <Fact>
    Public Sub Psychotropic_TotalEntered_OpensTheLinesNoteInTheNotePanel_AndTheDayList()
        ' The ys row gives group 03 10, yakgu 3 and ingredient 2481001TB; jk links it to Y23Y, and
        ' medilist lists Y23Y with flag 1.
        Exec("DELETE FROM ys WHERE ys_code = 'H23Y'; INSERT INTO ys (ys_code, ys_myung, ys_hcode, ys_mcode, ys_yakgu, ys_sungbun, ys_ilto, ys_haesu) VALUES ('H23Y', '시험수면정', '03', '10', '3', '2481001TB', 1, 1);" &
             "DELETE FROM jk WHERE jk_code = 'H23Y'; INSERT INTO jk (jk_code, jk_ymd, jk_kormyung, jk_bodanga, jk_ycode) VALUES ('H23Y', '20200101', '시험수면정', 300, 'Y23Y');" &
             "DELETE FROM medilist WHERE ml_code = 'Y23Y'; INSERT INTO medilist (ml_gubun, ml_code, ml_ymd, ml_flag) VALUES ('0', 'Y23Y', '20200101', '1')")
        P1OrderCheckTests.PastDays("H23P01", ("20260801", 100), ("20261001", 90))
        Dim host = P1.Open("H23P01", "20261214"), sv = P1.Sheet(host)
        ' Typed into the line's cell as the grid hands it on: the edit, then Enter.
        Dim typed = Sub(col As String, text As String)
                        sv.SetActiveCell(0, sv.Columns(col).Index) : sv.Cells(0, sv.Columns(col).Index).Value = text
                        ' EditChange is raised before Enter so the screen treats the cell as
                        ' edited, not just set.
                        Raise(host, "sprCb_EditChange", New EditorNotifyEventArgs(Nothing, Nothing, 0, sv.Columns(col).Index))
                        Enter(host)
                    End Sub
        typed("코드", "H23Y")
        ' Entering the total 60 must open only the day list, which is answered with 확인.
        Assert.Equal({"frmEMRHYDayList"}, Answering(Sub() typed("총", "60"), Press("확인")))
        ' The host's note panel becomes visible and holds the line's code and name.
        Assert.Equal({"True", "H23Y", "시험수면정"}, {host.frmChamgo.Visible.ToString(), host.frmChamgo.txt_Yscode.Text, host.frmChamgo.txt_Ysmyung.Text})
    End Sub

    ''' <summary>Enter pressed on a line's dose with nothing typed there, as the keyboard hands it to the grid: the sheet's own
    ''' Enter moves on to the total.</summary>
    <Fact>
    Public Sub Enter_OnAnUntouchedDose_RunsTheSheetsEnter()
        Dim host = P1.Open("H40E01", "20261214"), sv = P1.Sheet(host)
        host.YakCodeString = "T1A" : host.Read_YakCode()
        sv.SetActiveCell(0, sv.Columns("일투").Index)
        ' A raw key-down message (0x100) for Return goes to the grid's first child control, the
        ' way the keyboard hands Enter to the grid, and not through the DialogKey handler.
        Dim grid = Screen(host).PrescriptionSpread.Controls(0), m = Message.Create(grid.Handle, &H100, New IntPtr(Keys.Return), IntPtr.Zero)
        ' PreProcessMessage returns True when the message was handled there.
        Assert.True(grid.PreProcessMessage(m))
        ' Enter on the untouched dose moves straight from 일투 to the 총 column.
        Assert.Equal(sv.Columns("총").Index, sv.ActiveColumnIndex)
    End Sub

    ''' <summary>The line delete: a saved line and a typed one, selected together and deleted from the line's menu (줄지우기),
    ''' leave the sheet, and the save marks the saved one deleted in jy; a typed line goes with Delete on its code cell.</summary>
    <Fact>
    Public Sub LineDelete_OfASavedAndATypedLine_MarksTheSavedOneDeletedOnTheSave_AndDeleteTakesATypedLine()
        Dim host = P1.Open("H39D01", "20261214"), sv = P1.Sheet(host), col = sv.Columns("코드").Index
        P1.Site("CREATE TABLE IF NOT EXISTS js202612 LIKE js")
        host.YakCodeString = "T1A" : host.Read_YakCode()
        Code(host, 1, ".")
        host.YakCodeString = "T1B" : host.Read_YakCode()
        ' AddSelection takes a row, a column and their counts, so this selects the code cells of
        ' rows 0 and 1, with row 0 active.
        sv.SetActiveCell(0, col) : sv.AddSelection(0, col, 2, 1)
        RightClick(host, 1, "코드")
        Dim menu = CType(GetType(ComPublic.frmPrescriptions).GetProperty("ctms처방메뉴", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Screen(host)), ContextMenuStrip)
        ' 처방줄지우기 deletes every selected line, and the menu is closed after the click.
        menu.Items("처방줄지우기").PerformClick() : menu.Close()
        ' The saved line is hidden but keeps T1A so the save can mark it; the typed line's code is
        ' cleared.
        Assert.Equal({"False", "T1A", ""}, {sv.Rows(0).Visible.ToString(), P1.Cell(host, 0, "코드"), P1.Cell(host, 1, "코드")})
        Code(host, 1, ".")
        ' The "." save writes T1A with jy_dc 1 rather than removing its row.
        Assert.Equal("T1A,1", P1.Rows("SELECT jy_yscode, jy_dc FROM jy202612 WHERE jy_chart = 'H39D01'"))
        host.YakCodeString = "T1B" : host.Read_YakCode()
        ' After that save, the next line entered lands in row 0.
        Assert.Equal("T1B", P1.Cell(host, 0, "코드"))
        sv.SetActiveCell(0, col)
        ' Delete goes through the same DialogKey handler as Enter and clears the typed line's
        ' code.
        Raise(host, "sprCb_DialogKey", New DialogKeyEventArgs(Keys.Delete))
        Assert.Equal("", P1.Cell(host, 0, "코드"))
    End Sub

    ''' <summary>A Korean-medicine doctor room's visit with a line of pharmacopuncture for multiple minor injuries (04 52),
    ''' whose substitute names come from the presets (baselist 약침술).</summary>
    Private Shared Function Pharmacopuncture(chart As String) As ComPublicStart.MainForm
        ' The visit is opened once before the hys, hjk and baselist rows are seeded; the tests
        ' then use the screen from the Reopen below with "1".
        P1.Open(chart, "20261212")
        Exec("DELETE FROM hys WHERE ys_code = 'P1YAK'; DELETE FROM hjk WHERE jk_code = 'P1YAK';" &
             "INSERT INTO hys (ys_code, ys_hcode, ys_mcode, ys_hmcode, ys_ilto, ys_haesu) VALUES ('P1YAK', '04', '52', '0452', '1', '1');" &
             "INSERT INTO hjk (jk_code, jk_ymd, jk_kormyung, jk_bodanga, jk_ycode) VALUES ('P1YAK', '20200101', '약침술', 5000, 'Y1YAK');" &
             "DELETE FROM baselist WHERE bl_gubun = '약침술'; INSERT INTO baselist (bl_gubun, bl_code, bl_myung) VALUES ('약침술', '1', '12345678/중성어혈/요추부/2cc')")
        Dim host = P1.Reopen(chart, "20261212", "1")
        host.YakCodeString = "P1YAK" : host.Read_YakCode()
        ' The first line is made active, because the 준용명칭등록 handler acts on the active line.
        P1.Sheet(host).SetActiveCell(0, 0)
        Return host
    End Function

    Private Shared Sub Run(o As Object, handler As String, ParamArray args As Object())
        ' Works on any object's runtime type, so the same helper drives private handlers of the
        ' screen and of its dialogs; args pass through unchanged.
        o.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(o, args)
    End Sub

    ''' <summary>The line's menu item 준용명칭등록, with the dialog handled by dialog.</summary>
    Private Shared Sub SubstituteNames(host As ComPublicStart.MainForm, dialog As Action(Of ComPublic.frmJunYongName))
        ClsComPublicTests.WhenOpen(dialog)
        ' The handler is registered first, since the click handler shows the dialog; the sender is
        ' Nothing.
        Run(Screen(host), "처방준용명칭등록_Click", Nothing, EventArgs.Empty)
    End Sub

    ''' <summary>A double click on the first preset: it fills the first free row of the line's names.</summary>
    Private Shared Sub TakePreset(d As ComPublic.frmJunYongName)
        ' A left double click on row 0, column 0 of sprJY takes the first and only preset.
        Run(d, "sprJY_CellDoubleClick", Nothing, New CellClickEventArgs(Nothing, 0, 0, 0, 0, MouseButtons.Left, False, False))
    End Sub

    <Fact>
    Public Sub SubstituteName_TakenFromAPreset_IsSavedWithTheLineAndShownOnReopening()
        Dim host = Pharmacopuncture("P1O009")
        SubstituteNames(host, Sub(d)
                                  ' btnReg writes the taken names back to the line.
                                  TakePreset(d) : Run(d, "btnReg_Click", Nothing, EventArgs.Empty)
                              End Sub)
        Assert.Equal("12345678/중성어혈/요추부/2cc", P1.Cell(host, 0, "준용명칭"))
        host.saveClicked()
        ' The substitute name is stored in jy_etc23, in the same slash-separated form.
        Assert.Equal("P1YAK,12345678/중성어혈/요추부/2cc", P1.Rows("SELECT jy_yscode, jy_etc23 FROM jy202612 WHERE jy_chart = 'P1O009'"))
        Assert.Equal("12345678/중성어혈/요추부/2cc", P1.Cell(P1.Reopen("P1O009", "20261212", "1"), 0, "준용명칭"))
    End Sub

    <Fact>
    Public Sub SubstituteName_Cancelled_ClearsTheLinesName()
        Dim host = Pharmacopuncture("P1O010")
        P1.Sheet(host).Cells(0, P1.Sheet(host).Columns("준용명칭").Index).Value = "/a/b/c"
        Dim shown = ""
        SubstituteNames(host, Sub(d)
                                  ' Splitting the line's "/a/b/c" on slashes gives an empty first
                                  ' part, and the dialog's list shows "a" in row 0, column 1.
                                  shown = CStr(Find(Of FpSpread)(d, "sprList").Sheets(0).Cells(0, 1).Value)
                                  Run(d, "btnCancel_Click", Nothing, EventArgs.Empty)
                              End Sub)
        Assert.Equal("a", shown)
        ' The cancel clears the line's name, not just the dialog.
        Assert.Equal("", P1.Cell(host, 0, "준용명칭"))
    End Sub

    <Fact>
    Public Sub SubstituteName_WithASlashInADose_StillOpensTheDialog()
        Dim host = Pharmacopuncture("P1O012")
        ' The extra slash inside "1/2cc" gives five slash-separated parts instead of the preset's
        ' four.
        P1.Sheet(host).Cells(0, P1.Sheet(host).Columns("준용명칭").Index).Value = "12345678/중성어혈/요추부/1/2cc"
        Dim opened = False
        SubstituteNames(host, Sub(d)
                                  opened = True
                                  Run(d, "btnCancel_Click", Nothing, EventArgs.Empty)
                              End Sub)
        Assert.True(opened)
    End Sub

    <Fact>
    Public Sub SubstituteName_SavedAgainAsAPreset_IsRefused()
        Dim host = Pharmacopuncture("P1O011")
        SubstituteNames(host, Sub(d)
                                  TakePreset(d)
                                  ' Column 4 of sprList holds the button that saves row 0 as a
                                  ' preset; it runs under P2BatchChamgoTests.Answering.
                                  P2BatchChamgoTests.Answering(Sub() Run(d, "sprList_ButtonClicked", Nothing, New EditorNotifyEventArgs(Nothing, Nothing, 0, 4)))
                                  Run(d, "btnExit_Click", Nothing, EventArgs.Empty)
                              End Sub)
        ' The 약침술 presets still number exactly one, so the name taken from the existing preset was
        ' not added again.
        Assert.Equal(1, CInt(My_SELECT(DbConnection, "SELECT COUNT(*) FROM baselist WHERE bl_gubun = '약침술'", WSREC.DBDir).Rows(0)(0)))
    End Sub
End Class
