Imports System.Reflection
Imports Xunit
Imports ComPublic
Imports ComPublic.Prescription.Models
Imports cspModCommon
Imports cspModComRecord.modComRecord
Imports cspCalculateStructure.clsCalculateStructure

Public Class P5CodeSearchTests
    ''' <summary>The host's main screen as the pickers see it: what they read late-bound, and the interfaces they hand a choice to.</summary>
    Public Class Host
        Implements IPublicMain, IPublicMainJin, IPublicMainBy
        ''' <summary>
        ''' The visit record the pickers read late-bound; its Ymd uses the same eight-digit day form
        ''' as the rows the tests insert.
        ''' </summary>
        Public JR As New jrRecord With {.Ymd = "20261210", .Chart = "P5"}
        ''' <summary>
        ''' The user record. Only the colour-mark test changes it, setting aInsert to "1" before the
        ''' form is built.
        ''' </summary>
        Public mUsrR As New cspVarSetup.clsVarSetup.userRecord With {.ID = "p5user"}
        Public Hanbang As Boolean = False
        Public Weibgu As String = "2"
        Public PGNAME As String = "진료실"
        Public Schedule As Date = New Date(2026, 12, 10)
        ''' <summary>
        ''' The combo box needs a BindingContext of its own because it is never placed on a form.
        ''' Without one, setting DataSource would give it no items and no selected value.
        ''' </summary>
        Public ReadOnly com_Jinchal As New ComboBox With {.BindingContext = New BindingContext}
        ''' <summary>
        ''' A picked symptom is appended here as a new line when WSREC.Setup60 is "Y".
        ''' </summary>
        Public ReadOnly txt_Jungsang As New RichTextBox
        Public YakCodeString As String = ""
        ''' <summary>
        ''' Each call into Read_Code, Read_Mc, Read_Symptom, the two-argument Read_Nurse and the
        ''' parameterless Read_YakCode adds one string here, in call order. The tests compare the
        ''' whole list, so any extra or missing call fails them.
        ''' </summary>
        Public Got As New List(Of String)
        ''' <summary>
        ''' room becomes the chooser's only entry, used as both key and value. Passing "" gives a
        ''' chooser whose only room is blank, which the register-without-a-room test relies on.
        ''' </summary>
        Sub New(Optional room As String = "95")
            ' DisplayMember and ValueMember are set before DataSource, so the bound KeyValuePair
            ' list shows its Key as both the text and the selected value.
            com_Jinchal.DisplayMember = "Key" : com_Jinchal.ValueMember = "Key"
            com_Jinchal.DataSource = New List(Of KeyValuePair(Of String, String)) From {New KeyValuePair(Of String, String)(room, room)}
        End Sub
        ''' <summary>
        ''' This overload has no parameters and is not part of an interface, so only a late-bound
        ''' call reaches it. It logs YakCodeString as it stands at the moment of the call.
        ''' </summary>
        Public Sub Read_YakCode()
            Got.Add(YakCodeString)
        End Sub
        Public Property JrX As jrRecord Implements IPublicMain.JrX
        Public Property WjX As wjtRecord Implements IPublicMain.WjX
        Public ReadOnly Property CbSpread As FarPoint.Win.Spread.FpSpread Implements IPublicMain.CbSpread
        Public ReadOnly Property JinchalX As String = "95" Implements IPublicMain.JinchalX
        Public ReadOnly Property ScheduleX As Date Implements IPublicMainSchedule.ScheduleX
        Public ReadOnly Property TxtJungsang As RichTextBox Implements IPublicMain.TxtJungsang
        Public ReadOnly Property SetSelected_Consult답변일시 As Object Implements IPublicMain.SetSelected_Consult답변일시
        Public Function SprInputX(dto As SprInputDto) As wysRecord Implements IPublicMain.SprInputX
            Return Nothing
        End Function
        Public Sub CbSkX(dto As CBSKDto) Implements IPublicMain.CbSkX
        End Sub
        Public Sub LeaveRowX(jr As jrRecord, NotGaesan As Boolean, ByRef tewonYakTrue As Boolean) Implements IPublicMain.LeaveRowX
        End Sub
        Public Sub Read_Mc(var As CallVariableModel) Implements IPublicMain.Read_Mc
            ' The 묶음 prefix lets a bundle pick be told apart from a diagnosis pick in Got.
            Got.Add("묶음 " & var.code)
        End Sub
        Public Sub Read_Code(var As CallVariableModel) Implements IPublicMain.Read_Code
            ' The code and its name are logged separated by spaces. For example, code P5K1 with
            ' name P5상병 하나 is logged as "상병 P5K1 P5상병 하나".
            Got.Add("상병 " & var.code & " " & var.myung)
        End Sub
        Public Sub Read_McSk(var As CallVariableModel) Implements IPublicMain.Read_McSk
        End Sub
        Public Sub Read_YakCode(var As CallVariableModel) Implements IPublicMain.Read_YakCode
        End Sub
        Public Sub Read_History(ddR As ddRecord, Optional ByRef Allcancel As Boolean = False, Optional dd As Boolean = False, Optional ByRef AllYes As Boolean = False) Implements IPublicMain.Read_History
        End Sub
        Public Sub SetSelectedTab_당일증상() Implements IPublicMain.SetSelectedTab_당일증상
        End Sub
        Public Sub Read_Symptom(myung As String) Implements IPublicMainJin.Read_Symptom
            Got.Add("증상 " & myung)
        End Sub
        Public Sub ChartLoad(chart As String, ymd As String, weibgu As String, Optional yuhyung As String = Nothing) Implements IPublicMainJin.ChartLoad
        End Sub
        Public Sub Read_Nurse(chk As String, nurseString As String) Implements IPublicMainBy.Read_Nurse
            ' chk is joined to 간호 with no space. Kind "2" with phrase P5 활력 측정 is logged as "간호2
            ' P5 활력 측정".
            Got.Add("간호" & chk & " " & nurseString)
        End Sub
        ''' <summary>
        ''' The three-phrase overload logs nothing, so a pick that arrives through it leaves Got
        ''' unchanged.
        ''' </summary>
        Public Sub Read_Nurse(chk As String, nurseString1 As String, nurseString2 As String) Implements IPublicMainBy.Read_Nurse
        End Sub
        Public Function Read_HistoryToNurse(ddR As ddRecord) As Boolean Implements IPublicMainBy.Read_HistoryToNurse
            Return False
        End Function
    End Class

    ''' <summary>
    ''' Controls.Find searches the whole control tree and the first match is taken. If no control
    ''' has that name, indexing the empty array throws IndexOutOfRangeException, so a renamed
    ''' control fails the test at once.
    ''' </summary>
    Private Shared Function Ctl(Of T As Control)(f As Control, name As String) As T
        Return CType(f.Controls.Find(name, True)(0), T)
    End Function
    ''' <summary>
    ''' The lookup is the same as in Ctl but the result is untyped, so setting Text, Checked or
    ''' SelectedIndex on it binds late.
    ''' </summary>
    Private Shared Function Obj(f As Control, name As String) As Object
        Return f.Controls.Find(name, True)(0)
    End Function
    ''' <summary>
    ''' Invokes an instance method by name, whether public or not. Event handlers get Nothing as
    ''' sender. An overloaded name makes GetMethod throw AmbiguousMatchException, and an unknown
    ''' name makes the Invoke call fail on Nothing.
    ''' </summary>
    Private Shared Function Run(o As Object, name As String, ParamArray args As Object()) As Object
        Return o.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Public).Invoke(o, args)
    End Function
    Private Shared Function Field(o As Object, name As String) As Object
        ' The flags are only NonPublic Or Instance, so this finds private or friend fields such as
        ' _ColorPickerDropDown3 or ctr. A public field with the same name is not found.
        Return o.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(o)
    End Function
    Private Shared Function Enter() As KeyEventArgs
        ' A bare Enter key with no modifiers, the argument every KeyDown handler in this file is
        ' driven with.
        Return New KeyEventArgs(Keys.Enter)
    End Function
    ''' <summary>The texts of one column of a sheet, row by row.</summary>
    Private Shared Function Texts(sheet As FarPoint.Win.Spread.SheetView, column As String) As List(Of String)
        ' The column is found by its header label on every row and its Text is read, so an empty
        ' cell gives "". The blank first row of the symptom list shows this.
        Return Enumerable.Range(0, sheet.RowCount).Select(Function(r) sheet.Cells(r, sheet.Columns(column).Index).Text).ToList()
    End Function

    <Fact>
    Public Sub YsColorRepository_ReadsTheRoomsMarks_SkipsWhiteAndBlack_FallsBackToShared()
        ' The P5T rows are deleted first, so a database that still holds an earlier run's rows
        ' gives the same result.
        Exec("DELETE FROM yscolor WHERE yc_code LIKE 'P5T%';" &
             "INSERT INTO yscolor (yc_code, yc_color, yc_jinchal) VALUES ('P5T01', 'FF', '07'), ('P5T02', 'FFFFFF', '07'), ('P5T03', '0', '07'), ('P5T04', 'FF00', '00')")
        Dim room = YsColorRepository.GetDictOfColor("07", False)
        ' The assertion expects the stored value 'FF' to come back as pure red.
        Assert.Equal(Color.FromArgb(255, 0, 0).ToArgb(), room("P5T01").ToArgb())
        ' The white row and the zero row are both dropped from room 07's marks, and room 00's row
        ' is not listed for room 07.
        Assert.False(room.ContainsKey("P5T02"))
        Assert.False(room.ContainsKey("P5T03"))
        Assert.False(room.ContainsKey("P5T04"))
        ' An empty room asks for the shared marks, and that set does include the room 00 row.
        Assert.True(YsColorRepository.GetDictOfColor("", False).ContainsKey("P5T04"))
    End Sub

    <Fact>
    Public Sub Yscode_TabClick_ListsTheCodesInUseOnTheDay_LeavesOutStoppedAndZZZCodes()
        Exec("DELETE FROM yj WHERE jk_kormyung LIKE 'P5약%';" &
             "INSERT INTO yj (ys_code, jk_ycode, jk_kormyung, ys_hcode, jk_bogu, ys_jungji) VALUES ('P5Y1', '641', 'P5약 가', '03', '1', ''), " &
             "('P5Y2', '642', 'P5약 나', '03', '1', '20261231'), ('P5Y3', '643', 'P5약 다', '03', '1', '20261210'), ('ZZZP5', '644', 'P5약 라', '03', '1', '')")
        Dim f As New frmYscode With {.Public_Main = New Host}
        f.Show()
        Obj(f, "txt_SearchCode").Text = "P5약"
        ' Tab_Click is the call that fills sgc_YsList from txt_SearchCode.
        f.Tab_Click()
        Dim codes = Ctl(Of DevComponents.DotNetBar.SuperGrid.SuperGridControl)(f, "sgc_YsList").PrimaryGrid.Rows.Cast(Of DevComponents.DotNetBar.SuperGrid.GridRow).Select(Function(r) CStr(r.Cells("코드").Value)).ToList()
        f.Close()
        ' Of the four rows, P5Y1 has no stop day and P5Y2 stops after the host's day, so both are
        ' listed. P5Y3 stops on the host's day and ZZZP5 carries the ZZZ prefix, so both are left
        ' out. The order must be exactly this one.
        Assert.Equal({"P5Y1", "P5Y2"}, codes)
    End Sub

    ''' <summary>진료실 약수가로 저장 puts the picked code on the room's list, which then lists it alone; a second save gets the code's message.</summary>
    <Fact>
    Public Sub Yscode_SaveToRoomList_ListsTheCode_ASecondSaveGetsTheMessage()
        ' Leftover ysquery rows for these codes are deleted too, because a room entry left over
        ' from an earlier run would already be on the list before the first save.
        Exec("DELETE FROM yj WHERE ys_code LIKE 'H25Y%'; DELETE FROM ysquery WHERE ys_code LIKE 'H25Y%';" &
             "INSERT INTO yj (ys_code, jk_ycode, jk_kormyung, ys_hcode, ys_mcode, jk_bogu, ys_jungji) VALUES ('H25Y1', '251', 'H25약 가', '03', '01', '1', ''), ('H25Y2', '252', 'H25약 나', '03', '01', '1', '')")
        Dim f As New frmYscode With {.Public_Main = New Host("25")}
        f.Show()
        Obj(f, "txt_SearchCode").Text = "H25약"
        f.Tab_Click()
        ' Wrapped in a lambda so the same click can run twice. It runs once plainly, then inside
        ' Answering with Press("OK"), whose result must be exactly one MessageBoxForm.
        Dim save = Sub() Run(f, "btn_jJinchal_ys_Click", Nothing, EventArgs.Empty)
        ' This first save runs outside Answering, so it must not raise any dialog.
        save()
        Assert.Equal({"MessageBoxForm"}, Answering(save, Press("OK")))
        ' Index 1 of com_gubun switches the grid to room 25's saved codes. Only H25Y1 is there,
        ' even though two codes matched the search.
        Obj(f, "com_gubun").SelectedIndex = 1
        Dim codes = Ctl(Of DevComponents.DotNetBar.SuperGrid.SuperGridControl)(f, "sgc_YsList").PrimaryGrid.Rows.Cast(Of DevComponents.DotNetBar.SuperGrid.GridRow).Select(Function(r) CStr(r.Cells("코드").Value)).ToList()
        f.Close()
        Assert.Equal({"H25Y1"}, codes)
    End Sub

    ''' <summary>A room's colour mark picked as red is shown red when the list is read again.</summary>
    <Fact>
    Public Sub Yscode_RoomColourMark_IsShownInTheColourPicked()
        Exec("DELETE FROM yj WHERE ys_code = 'H25C1'; DELETE FROM yscolor WHERE yc_code = 'H25C1';" &
             "INSERT INTO yj (ys_code, jk_ycode, jk_kormyung, ys_hcode, ys_mcode, jk_bogu, ys_jungji) VALUES ('H25C1', '253', 'H25색 가', '03', '01', '1', '')")
        Dim h As New Host("25")
        ' Sets the insert right on this host's user record; no other host in this file sets it.
        h.mUsrR.aInsert = "1"
        Dim f As New frmYscode With {.Public_Main = h}
        f.Show()
        Obj(f, "txt_SearchCode").Text = "H25색"
        f.Tab_Click()
        ' The colour is set directly on the private picker field. The second Tab_Click then
        ' rereads the list, so the row's colour comes from what was stored and not from the
        ' picker.
        CType(Field(f, "_ColorPickerDropDown3"), DevComponents.DotNetBar.ColorPickerDropDown).SelectedColor = Color.FromArgb(255, 0, 0)
        f.Tab_Click()
        Dim row = Ctl(Of DevComponents.DotNetBar.SuperGrid.SuperGridControl)(f, "sgc_YsList").PrimaryGrid.Rows.Cast(Of DevComponents.DotNetBar.SuperGrid.GridRow).Single()
        f.Close()
        ' Color1 of the row's default background is the shown mark.
        Assert.Equal(Color.FromArgb(255, 0, 0).ToArgb(), row.CellStyles.Default.Background.Color1.ToArgb())
    End Sub

    ''' <summary>The diagnosis search as the host sets it up, searched by name and picked: the code goes to the host's Read_Code.</summary>
    <Fact>
    Public Sub SkCodeSearch_NameSearch_ListsTheCodesValidOnTheVisit_AndAPickGoesToTheHost()
        Exec("DELETE FROM sk WHERE sk_code LIKE 'P5K%'; DELETE FROM sknames WHERE skn_code LIKE 'P5K%';" &
             "INSERT INTO sk (sk_code, sk_ymd, sk_kormyung, sk_kwamok, sk_etc1) VALUES ('P5K1', '20200101', 'P5상병 하나', '01', ''), ('P5K2', '20200101', 'P5상병 둘', '01', '20261201'), ('P5K3', '20270101', 'P5상병 셋', '01', '');" &
             "INSERT INTO sknames (skn_code, skn_ymd, skn_kormyung, skn_ilyun) VALUES ('P5K1', '20200101', 'P5상병 하나', '1'), ('P5K2', '20200101', 'P5상병 둘', '1'), ('P5K3', '20270101', 'P5상병 셋', '1')")
        Dim h As New Host
        Dim c As New CodeSearch.UserSkCodeSearch With {.Public_Main = h}
        ' Every UserSkCodeSearch test in this file calls Environment_Setting right after
        ' construction and before any search.
        c.Environment_Setting()
        Obj(c, "opt전체상병").Checked = True
        Obj(c, "txtSeek2").Text = "P5상병"
        Run(c, "txtSeek2_KeyDown", Nothing, Enter())
        Dim sheet = Ctl(Of FarPoint.Win.Spread.FpSpread)(c, "sprSeek2").Sheets(0)
        ' Only P5K1 is listed. P5K2 has an sk_etc1 day before the host's day, and P5K3's own
        ' sk_ymd comes after it.
        Assert.Equal({"P5K1"}, Texts(sheet, "코드"))
        ' Row 0 goes to SendDataToPrescription on the private ctr field. The host logs the pick
        ' through Read_Code with the code and the Korean name.
        Run(Field(c, "ctr"), "SendDataToPrescription", 0)
        Assert.Equal({"상병 P5K1 P5상병 하나"}, h.Got)
    End Sub

    ''' <summary>The room list shows that room's favourites only; saving works only from the full list and deleting only from the room list.</summary>
    <Fact>
    Public Sub SkFavourites_RoomListShowsTheRoomsCodes_SaveAndDeleteOnlyFromTheirOwnList()
        Exec("DELETE FROM sk WHERE sk_code LIKE 'P5F%'; DELETE FROM sknames WHERE skn_code LIKE 'P5F%'; DELETE FROM skquery WHERE sk_code LIKE 'P5F%';" &
             "INSERT INTO sk (sk_code, sk_ymd, sk_kormyung) VALUES ('P5F1', '20200101', 'P5즐겨 하나'), ('P5F2', '20200101', 'P5즐겨 둘');" &
             "INSERT INTO sknames (skn_code, skn_ymd, skn_kormyung, skn_ilyun) VALUES ('P5F1', '20200101', 'P5즐겨 하나', '1'), ('P5F2', '20200101', 'P5즐겨 둘', '1');" &
             "INSERT INTO skquery (sk_code, sk_jinchal) VALUES ('P5F1', '96'), ('P5F2', '97')")
        Dim c As New CodeSearch.UserSkCodeSearch With {.Public_Main = New Host("96")}
        c.Environment_Setting()
        Obj(c, "opt진료상병").Checked = True
        Obj(c, "txtSeek2").Text = "P5즐겨"
        Run(c, "txtSeek2_KeyDown", Nothing, Enter())
        Dim sheet = Ctl(Of FarPoint.Win.Spread.FpSpread)(c, "sprSeek2").Sheets(0)
        ' Room 96's list holds only P5F1, because P5F2's skquery row belongs to room 97.
        Assert.Equal({"P5F1"}, Texts(sheet, "코드"))
        ' The active cell chooses the row that the next ctr call acts on.
        sheet.SetActiveCell(0, 0)
        ' This save is made while the room list is shown. It runs outside Answering, so no dialog
        ' may appear.
        Run(Field(c, "ctr"), "진료실상병으로저장")
        Obj(c, "opt전체상병").Checked = True
        Run(c, "txtSeek2_KeyDown", Nothing, Enter())
        ' The row is found by its code, because the full list's order decides where P5F1 sits.
        sheet.SetActiveCell(Texts(sheet, "코드").IndexOf("P5F1"), 0)
        Run(Field(c, "ctr"), "진료실상병삭제")
        ' Neither call changed skquery: the save was refused on the room list and the delete on
        ' the full list. So room 96 keeps its one row and the full list still shows both codes.
        Assert.Equal(1, My_SELECT(DbConnection, "SELECT * FROM skquery WHERE sk_jinchal = '96'", WSREC.DBDir).Rows.Count)
        Assert.Equal(2, sheet.RowCount)
    End Sub

    ''' <summary>The full list searched by code with the detail box on lists the codes from the one typed.</summary>
    <Fact>
    Public Sub SkCodeSearch_CodeSearchWithDetail_ListsTheCodesFromTheOneTyped()
        Exec("DELETE FROM sk WHERE sk_code LIKE 'P5D%';" &
             "INSERT INTO sk (sk_code, sk_ymd, sk_kormyung, sk_etc1) VALUES ('P5D1', '20200101', 'P5상세 하나', ''), ('P5D2', '20200101', 'P5상세 둘', '')")
        Dim c As New CodeSearch.UserSkCodeSearch With {.Public_Main = New Host}
        c.Environment_Setting()
        Obj(c, "opt전체상병").Checked = True
        Obj(c, "chk_Detail").Checked = True
        ' Setting cmbSeek2 to 코드 makes txtSeek2 match codes instead of names.
        Obj(c, "cmbSeek2").Text = "코드"
        Obj(c, "txtSeek2").Text = "P5D"
        Run(c, "txtSeek2_KeyDown", Nothing, Enter())
        Dim sheet = Ctl(Of FarPoint.Win.Spread.FpSpread)(c, "sprSeek2").Sheets(0)
        ' Only the first two rows are checked, because with chk_Detail on the list runs on from
        ' the typed code into later codes too.
        Assert.Equal({"P5D1", "P5D2"}, Texts(sheet, "코드").Take(2))
    End Sub

    ''' <summary>A code saved to the room's list from the full list takes the name of its latest version on or before the visit.</summary>
    <Fact>
    Public Sub SkFavourites_SaveFromTheFullList_TakesTheNameOfTheCodesLatestVersion()
        Exec("DELETE FROM sk WHERE sk_code = 'P5N1'; DELETE FROM sknames WHERE skn_code = 'P5N1'; DELETE FROM skquery WHERE sk_code = 'P5N1';" &
             "INSERT INTO sk (sk_code, sk_ymd, sk_kormyung, sk_etc1) VALUES ('P5N1', '20200101', 'P5옛이름', ''), ('P5N1', '20250101', 'P5새이름', '');" &
             "INSERT INTO sknames (skn_code, skn_ymd, skn_kormyung, skn_ilyun) VALUES ('P5N1', '20250101', 'P5새이름', '1')")
        Dim c As New CodeSearch.UserSkCodeSearch With {.Public_Main = New Host("98")}
        c.Environment_Setting()
        Obj(c, "opt전체상병").Checked = True
        ' The search uses the new name, which sknames holds only for the later version.
        Obj(c, "txtSeek2").Text = "P5새이름"
        Run(c, "txtSeek2_KeyDown", Nothing, Enter())
        Dim sheet = Ctl(Of FarPoint.Win.Spread.FpSpread)(c, "sprSeek2").Sheets(0)
        sheet.SetActiveCell(Texts(sheet, "코드").IndexOf("P5N1"), 0)
        ' This save is expected to raise a dialog, which is answered with OK.
        Answering(Sub() Run(Field(c, "ctr"), "진료실상병으로저장"), Press("OK"))
        Dim saved = My_SELECT(DbConnection, "SELECT sk_kormyung FROM skquery WHERE sk_code = 'P5N1' AND sk_jinchal = '98'", WSREC.DBDir)
        ' Exactly one row is stored for room 98, and its name comes from the later-dated sk row,
        ' not the earlier one.
        Assert.Equal({"P5새이름"}, saved.Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))))
    End Sub

    ''' <summary>The room's symptom list, and a double-click on a symptom: to the host's Read_Symptom, or (setup 60) a new line in its 당일증상 box.</summary>
    <Fact>
    Public Sub Symptom_RoomListShowsTheRoomsSymptoms_APickGoesToTheHost_OrIsAddedAsALine()
        Exec("DELETE FROM cc WHERE cc_gubun = '01' AND cc_code LIKE 'P5S%';" &
             "INSERT INTO cc (cc_gubun, cc_code, cc_myung, cc_bunryu, cc_etc1, cc_jinchal) VALUES ('01', 'P5S1', 'P5 두통', '91', '두통', '95'), ('01', 'P5S2', 'P5 기침', '91', '기침', '00')")
        Dim h As New Host
        Dim f As New frmSymptom With {.Public_Main = h}
        f.Show()
        Obj(f, "optJinchal").Checked = True
        f.ccLoad()
        Dim sheet = Ctl(Of FarPoint.Win.Spread.FpSpread)(f, "sprList").Sheets(0)
        Dim codes = Texts(sheet, "코드")
        ' The room list starts with a blank row, followed by room 95's P5S1. P5S2 is filed under
        ' room 00 and is not listed.
        Assert.Equal({"", "P5S1"}, codes)
        ' Row 1 is P5S1, below the blank row. The handler gets a Nothing sender and a left-button
        ' double-click on column 0.
        Dim pick = Sub() Run(f, "sprList_CellDoubleClick", Nothing, New FarPoint.Win.Spread.CellClickEventArgs(Nothing, 1, 0, 0, 0, MouseButtons.Left, False, False))
        pick()
        ' With Setup60 left as it was, the pick reaches the host's Read_Symptom with cc_myung as
        ' the name.
        Assert.Equal({"증상 P5 두통"}, h.Got)
        ' The global setting is saved here and restored in Finally, so later tests see it
        ' unchanged even if an assertion fails.
        Dim setup60 = WSREC.Setup60
        Try
            WSREC.Setup60 = "Y" : h.txt_Jungsang.Text = "어지러움"
            pick()
            ' With Setup60 "Y" the name is appended after the text already in the box, joined by
            ' vbCrLf. Got is not checked again after this pick.
            Assert.Equal("어지러움" & vbCrLf & "P5 두통", h.txt_Jungsang.Text)
        Finally
            WSREC.Setup60 = setup60 : f.Close()
        End Try
    End Sub

    ''' <summary>Registering needs a room: with none chosen nothing is written and no question is asked.</summary>
    <Fact>
    Public Sub Symptom_RegisterWithoutARoom_WritesNothing()
        Exec("DELETE FROM cc WHERE cc_gubun = '01' AND cc_code = 'P5R1'")
        ' Host("") gives a room chooser whose only room is blank.
        Dim f As New frmSymptom With {.Public_Main = New Host("")}
        f.Show()
        ' ctms is read as a non-public property, not a field, so Field cannot reach it.
        Dim menu = CType(f.GetType().GetProperty("ctms", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), ContextMenuStrip)
        ' The menu's Tag holds the record that the click handler is asked to register.
        menu.Tag = New ccRecord With {.Code = "P5R1", .Myung = "P5 등록", .Lgroup = "91"}
        ' The click runs outside Answering, so no question may be raised, and the zero-row count
        ' afterwards shows nothing was written.
        Run(f, "진료실증상등록_Click", Nothing, EventArgs.Empty)
        f.Close()
        Assert.Equal(0, My_SELECT(DbConnection, "SELECT * FROM cc WHERE cc_code = 'P5R1'", WSREC.DBDir).Rows.Count)
    End Sub

    ''' <summary>The nursing phrases under their groups; a code typed in the code box sends its phrase with the checked kind (1 간호문제, 2 간호활동).</summary>
    <Fact>
    Public Sub NurseCode_ListsPhrasesUnderTheirGroups_ACodeSendsItsPhraseWithTheCheckedKind()
        Exec("DELETE FROM cc WHERE cc_gubun = '07' AND cc_code LIKE 'P5N%';" &
             "INSERT INTO cc (cc_gubun, cc_code, cc_myung, cc_bunryu, cc_etc1) VALUES ('07', 'P5N1', 'P5 낙상 위험', '~1', '낙상'), ('07', 'P5N2', 'P5 활력 측정', '~2', '활력')")
        Dim h As New Host
        Dim f As New frmNurseCode With {.Public_Main = h}
        f.Show()
        Obj(f, "txtSearch").Text = "P5"
        Obj(f, "cmbSearch").SelectedIndex = 0
        ' cmbSearch index 0 with the text P5 lists both test phrases.
        Run(f, "txtSearch_KeyDown", Nothing, Enter())
        Dim sheet = Ctl(Of FarPoint.Win.Spread.FpSpread)(f, "sprCode").ActiveSheet
        Dim codes = Texts(sheet, "코드"), row = codes.IndexOf("P5N1")
        Assert.Equal({"P5N1", "P5N2"}, codes.Where(Function(t) t.StartsWith("P5N")))
        ' Each phrase sits under a group row whose L column names its group. For example, the row
        ' above P5N1 contains [~1], and the row above P5N2 contains [~2].
        Assert.Contains("[~1]", sheet.Cells(row - 1, sheet.Columns("L").Index).Text)
        Assert.Contains("[~2]", sheet.Cells(codes.IndexOf("P5N2") - 1, sheet.Columns("L").Index).Text)
        ' Checking chk_NuresAct sends kind 2, so the typed code P5N2 is logged as "간호2 P5 활력 측정".
        Obj(f, "chk_NuresAct").Checked = True
        Obj(f, "txtCode").Text = "P5N2"
        Run(f, "txtCode_KeyDown", Nothing, Enter())
        f.Close()
        Assert.Equal({"간호2 P5 활력 측정"}, h.Got)
    End Sub

    ''' <summary>The tree layout: a name search fills the grid, and a double-click on the text column sends only the clicked line.</summary>
    <Fact>
    Public Sub NurseCodeTree_NameSearch_AndAPickOfTheTextSendsTheLine()
        Exec("DELETE FROM cc WHERE cc_gubun = '07' AND cc_code LIKE 'P5M%';" &
             "INSERT INTO cc (cc_gubun, cc_code, cc_myung, cc_bunryu, cc_etc1) VALUES ('07', 'P5M1', 'P5 교육함', '~3', 'P5트리교육')")
        Dim h As New Host
        ' The constructor argument 1 opens the tree layout, which has its own search box and grid
        ' (txtSearch1, sprCode1).
        Dim f As New frmNurseCode(1) With {.Public_Main = h}
        f.Show()
        Obj(f, "txtSearch1").Text = "P5트리"
        Run(f, "txtSearch1_KeyDown", Nothing, Enter())
        Dim sheet = Ctl(Of FarPoint.Win.Spread.FpSpread)(f, "sprCode1").Sheets(0)
        Dim row = Texts(sheet, "코드").IndexOf("P5M1")
        Assert.True(row >= 0)
        sheet.SetActiveCell(row, 0)
        ' The double-click is on the 내용 column of the same row the active cell was set to. Only
        ' that line's cc_myung is sent, with kind 1.
        Run(f, "sprCode1_CellDoubleClick", Nothing, New FarPoint.Win.Spread.CellClickEventArgs(Nothing, row, sheet.Columns("내용").Index, 0, 0, MouseButtons.Left, False, False))
        f.Close()
        Assert.Equal({"간호1 P5 교육함"}, h.Got)
    End Sub
End Class
