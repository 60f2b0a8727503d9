Imports Xunit
Imports cspModCommon
Imports cspCalculateStructure.clsCalculateStructure

Public Class P9MealTests
    ''' <summary>An admission of the chart with a day's meal order: breakfast and lunch diets, breakfast served.</summary>
    Private Shared Function MealDay(chart As String) As Long
        ' Resets the chart's admission (it), its ich row and its meal list. kt codes 2701 to 2703
        ' hold the times 0730, 1200 and 1730. Diets 01-01 (1800 kcal) and 01-02 (1500 kcal) are
        ' active through 99991231. On the 10th, breakfast 01-01 is marked served and lunch 01-02
        ' is not. Returns the new list row's bl_auto.
        Db.Connect()
        Exec($"DELETE FROM besiklist WHERE bl_chart = '{chart}'; DELETE FROM it WHERE it_chart = '{chart}'; DELETE FROM ich WHERE ch_chart = '{chart}';" &
             "DELETE FROM kt WHERE kt_code IN ('2701', '2702', '2703', '2704'); INSERT INTO kt (kt_code, kt_myung) VALUES ('2701', '0730'), ('2702', '1200'), ('2703', '1730'), ('2704', '');" &
             "DELETE FROM besikcode WHERE bc_gubun = '01'; INSERT INTO besikcode (bc_index, bc_gubun, bc_secode, bc_myung, bc_calory, bc_endymd) VALUES ('1', '01', '01', '일반식', '1800', '99991231'), ('1', '01', '02', '당뇨식', '1500', '99991231');" &
             $"INSERT INTO it (it_chart, it_ibymd, it_teymd, it_dc) VALUES ('{chart}', '20261201', '', '0');" &
             $"INSERT INTO ich (ch_chart, ch_itauto, ch_ibymd, ch_startymd, ch_endymd, ch_yuhyung) SELECT '{chart}', it_auto, '20261201', '20261201', '', '11' FROM it WHERE it_chart = '{chart}';" &
             $"INSERT INTO besiklist (bl_yh, bl_saup, bl_chart, bl_ymd, bl_b_chk, bl_b_gubun, bl_b_name, bl_b_calory, bl_l_chk, bl_l_gubun, bl_l_name, bl_l_calory) " &
             $"VALUES ('1', '01', '{chart}', '20261210', '1', '01-01', '일반식', '1800', '0', '01-02', '당뇨식', '1500')")
        Return CLng(My_SELECT(DbConnection, $"SELECT bl_auto FROM besiklist WHERE bl_chart = '{chart}'", WSREC.DBDir).Rows(0)(0))
    End Function

    ''' <summary>
    ''' Opens the food history for the whole month as a user of Part "9" and returns its grid.
    ''' </summary>
    Private Shared Function History(chart As String) As FarPoint.Win.Spread.SheetView
        Dim f As New ComPublic.frmFoodHistory
        f.foodList(chart, "20261201", "20261231", New cspVarSetup.clsVarSetup.userRecord With {.ID = "d1", .Part = "9"}, "01", "20261201", "이환자", "F", "40")
        Return CType(f.Controls.Find("sprFoodHistory", True)(0), FarPoint.Win.Spread.FpSpread).Sheets(0)
    End Function

    ''' <summary>
    ''' Worked example: the served breakfast shows kt 2701's 0730 as 07:30, the unserved lunch shows
    ''' no time, and the day totals 1800 + 1500 = 3300 kcal.
    ''' </summary>
    <Fact>
    Public Sub FoodHistory_ShowsEachDaysMeals_WithTheServingTimeOfServedMealsOnly_AndTheDaysCalories()
        MealDay("P9F001")
        Dim s = History("P9F001")
        Assert.Equal(1, s.RowCount)
        Assert.Equal("2026-12-10", s.Cells(0, 0).Value & "")
        Assert.Equal("일반식", s.Cells(0, s.Columns("아침식이").Index).Value & "")
        Assert.Equal("07:30", s.Cells(0, s.Columns("아침시간").Index).Value & "")
        Assert.Equal("", s.Cells(0, s.Columns("점심시간").Index).Value & "")
        Assert.Equal(3300.0, CDbl(s.Cells(0, s.Columns("총칼로리").Index).Value))
    End Sub

    <Fact>
    Public Sub FoodChange_OpenedByReflection_SavesAChangedLunchWithItsChangeMark_AndTheHistoryShowsIt()
        Dim auto = MealDay("P9F002")
        Dim user As New pelnodexVarSetup.clsVarSetup.userRecord With {.ID = "d1"}
        ' DllRef builds frmFoodChange from ComPublic.dll with the user and the list row's bl_auto.
        ' Its spread has a row keyed "l" for lunch.
        Dim f = CType(DllRef("ComPublic.dll", "frmFoodChange", user, auto), Form)
        Dim sv = CType(f.Controls.Find("spr", True)(0), FarPoint.Win.Spread.FpSpread).Sheets(0)
        Assert.Equal("당뇨식", sv.Cells(sv.Rows("l").Index, sv.Columns("식이").Index).Value & "")
        sv.Cells(sv.Rows("l").Index, sv.Columns("식이").Index).Value = "일반식"
        ' The diet code goes in the cell's Tag, and the saved bl_l_gubun comes from it.
        sv.Cells(sv.Rows("l").Index, sv.Columns("식이").Index).Tag = "01-01"
        f.Show()
        CType(f.Controls.Find("btnUpdate", True)(0), Button).PerformClick()
        Dim row = My_SELECT(DbConnection, "SELECT bl_l_gubun, bl_l_name, bl_etc1, bl_etc2, bl_etc6 FROM besiklist WHERE bl_chart = 'P9F002'", WSREC.DBDir).Rows(0)
        ' bl_etc2 becomes "1" for the changed lunch, bl_etc1 stays "0", and bl_etc6 begins with
        ' the replaced diet.
        Assert.Equal("01-01|일반식|0|1", $"{row(0)}|{row(1)}|{row(2)}|{row(3)}")
        Assert.StartsWith("당뇨식", row(4) & "")
        Assert.Equal("일반식", History("P9F002").Cells(0, History("P9F002").Columns("점심식이").Index).Value & "")
    End Sub
    ''' <summary>The host as frmFoods reads it: the visit, the admission and the user.</summary>
    Public Class Host
        ''' <summary>
        ''' Fields frmFoods reads through Public_Main: the visit, the admission, the user and the
        ''' schedule day.
        ''' </summary>
        Public JR As jrRecord
        Public IT As cspCalculateStructure.clsCalculateStructure.ittRecord
        Public mUsrR As New cspVarSetup.clsVarSetup.userRecord With {.ID = "n1", .Name = "김간호", .aInsert = "1", .aUpdate = "1"}
        Public Hanbang As Boolean = False
        Public JINSU As Boolean = True
        Public Schedule As Date = #2026-12-11#
    End Class

    Private Shared Function Foods(chart As String, ymd As String) As FarPoint.Win.Spread.SheetView
        ' Opens frmFoods for the chart and day and returns its sprFood grid: row 0 breakfast, row
        ' 1 lunch, row 2 dinner.
        Dim f As New ComPublic.frmFoods With {.Public_Main = New Host With {
            .JR = New jrRecord With {.Saup = "01", .Chart = chart, .Ymd = ymd, .Suname = "이환자"},
            .IT = New cspCalculateStructure.clsCalculateStructure.ittRecord With {.Chart = chart, .Ibymd = "20261201"}}}
        f.Environment_Setting()
        Return CType(f.Controls.Find("sprFood", True)(0), FarPoint.Win.Spread.FpSpread).Sheets(0)
    End Function

    <Fact>
    Public Sub Foods_TheDaysMealOrderShowsPerMeal_AndAServedMealIsLocked()
        MealDay("P9F003")
        ' Gives lunch a 보호자 diet, a memo and an entry user, so the lunch row has every column to
        ' check.
        Exec("UPDATE besiklist SET bl_l_bgubun = '01-01', bl_l_bname = '일반식', bl_l_memo = '저염', bl_l_inuser = 'n1' WHERE bl_chart = 'P9F003'")
        Dim s = Foods("P9F003", "20261210")
        Assert.Equal("일반식|1800|1", $"{s.Cells(0, s.Columns("식이").Index).Value}|{s.Cells(0, s.Columns("칼로리").Index).Value}|{s.Cells(0, s.Columns("C").Index).Value}")
        Assert.Equal("당뇨식|일반식|1500|저염|n1", $"{s.Cells(1, s.Columns("식이").Index).Value}|{s.Cells(1, s.Columns("보호자").Index).Value}|{s.Cells(1, s.Columns("칼로리").Index).Value}|{s.Cells(1, s.Columns("참고사항").Index).Value}|{s.Cells(1, s.Columns("사용자").Index).Value}")
        ' The breakfast marked served (C = 1) is locked, while the unserved lunch stays editable.
        Assert.True(s.Cells(0, s.Columns("식이").Index).Locked)
        Assert.False(s.Cells(1, s.Columns("식이").Index).Locked)
    End Sub

    ''' <summary>
    ''' The 11th has no order. All three meals take the last day's lunch diet, 당뇨식, with blAuto 0
    ''' for an unsaved row.
    ''' </summary>
    <Fact>
    Public Sub Foods_ADayWithoutAnOrderCarriesTheLastOrderToEveryMeal_AndADietNoLongerServedGivesWayToTheBreakfast()
        MealDay("P9F004")
        Dim s = Foods("P9F004", "20261211")
        For r = 0 To 2
            Assert.Equal("당뇨식|0", $"{s.Cells(r, s.Columns("식이").Index).Value}|{s.Cells(r, s.Columns("blAuto").Index).Value}")
        Next
        ' Once 당뇨식 ends on the 11th, it is no longer offered. Lunch and dinner fall back to that
        ' day's breakfast diet, 일반식. The end date is restored in Finally for other tests.
        Exec("UPDATE besikcode SET bc_endymd = '20261211' WHERE bc_gubun = '01' AND bc_secode = '02'")
        Try
            Dim again = Foods("P9F004", "20261211")
            Assert.Equal("일반식|일반식", $"{again.Cells(1, s.Columns("식이").Index).Value}|{again.Cells(2, s.Columns("식이").Index).Value}")
        Finally
            Exec("UPDATE besikcode SET bc_endymd = '99991231' WHERE bc_gubun = '01' AND bc_secode = '02'")
        End Try
    End Sub

    ''' <summary>Picks the diet from the list of the lunch row, as the user does, and saves.</summary>
    Private Shared Sub PickLunchAndSave(chart As String, ymd As String, diet As String)
        Dim f As New ComPublic.frmFoods With {.Public_Main = New Host With {
            .JR = New jrRecord With {.Saup = "01", .Chart = chart, .Ymd = ymd, .Suname = "이환자"},
            .IT = New cspCalculateStructure.clsCalculateStructure.ittRecord With {.Chart = chart, .Ibymd = "20261201"}}}
        f.Environment_Setting()
        Dim spr = CType(f.Controls.Find("sprFood", True)(0), FarPoint.Win.Spread.FpSpread), col = spr.Sheets(0).Columns("식이").Index
        ' Builds the same combo editor the grid uses for that day and picks the diet by its exact
        ' text.
        Dim ed = CType(clsSpread.GcCombo.GetCellType_Food(ymd, "11", False, False).CreateEditingControl(), GrapeCity.Win.Spread.InputMan.CellType.GcComboBoxEditingControl)
        ed.SelectedIndex = ed.FindStringExact(diet)
        spr.Sheets(0).Cells(1, col).Value = ed.Text
        ' Calls the private close-up handler with that editor, as closing the list would, before
        ' saving through the prompt.
        f.GetType().GetMethod("sprFood_ComboCloseUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {spr, New FarPoint.Win.Spread.EditorNotifyEventArgs(spr.GetRootWorkbook(), ed, 1, col)})
        P2BatchChamgoTests.Answering(Sub() CType(f.Controls.Find("btnSave", True)(0), Button).PerformClick())
    End Sub

    ''' <summary>
    ''' The 12th has no order, so the pick inserts a row. Code 01-01 and 1800 kcal are saved from
    ''' the picked diet.
    ''' </summary>
    <Fact>
    Public Sub Foods_ADietPickedFromTheListIsSavedForItsMeal_AndShowsAgainOnReopening()
        MealDay("P9F005")
        PickLunchAndSave("P9F005", "20261212", "일반식")
        Dim row = My_SELECT(DbConnection, "SELECT bl_l_gubun, bl_l_name, bl_l_calory FROM besiklist WHERE bl_chart = 'P9F005' AND bl_ymd = '20261212'", WSREC.DBDir).Rows(0)
        Assert.Equal("01-01|일반식|1800", $"{row(0)}|{row(1)}|{row(2)}")
        Dim s = Foods("P9F005", "20261212")
        Assert.Equal("일반식", s.Cells(1, s.Columns("식이").Index).Value & "")
    End Sub

    ''' <summary>
    ''' The 10th already has a row, so the save must update it: the count stays 1, bl_etc2 is "1",
    ''' and bl_etc6 starts with the old lunch diet.
    ''' </summary>
    <Fact>
    Public Sub Foods_ChangingADayAlreadyOrdered_UpdatesItsRow_WithTheMealsChangeMark()
        MealDay("P9F007")
        PickLunchAndSave("P9F007", "20261210", "일반식")
        Dim row = My_SELECT(DbConnection, "SELECT COUNT(*), MAX(bl_l_name), MAX(bl_etc2), MAX(bl_etc6) FROM besiklist WHERE bl_chart = 'P9F007'", WSREC.DBDir).Rows(0)
        Assert.Equal("1|일반식|1", $"{row(0)}|{row(1)}|{row(2)}")
        Assert.StartsWith("식이 : 당뇨식", row(3) & "")
    End Sub

    ''' <summary>
    ''' User k1 ticks 점심C, and the private ButtonClicked handler is called for that cell. bl_l_chk
    ''' becomes "1" with k1 as updater, and the row shows kt 2702's 1200 as 12:00.
    ''' </summary>
    <Fact>
    Public Sub FoodHistory_TheKitchenMarksAMealServed_AndTheRowShowsItsServingTime()
        MealDay("P9F006")
        Dim f As New ComPublic.frmFoodHistory
        f.foodList("P9F006", "20261201", "20261231", New cspVarSetup.clsVarSetup.userRecord With {.ID = "k1", .Part = "9"}, "01", "20261201", "이환자", "F", "40")
        Dim spr = CType(f.Controls.Find("sprFoodHistory", True)(0), FarPoint.Win.Spread.FpSpread), s = spr.Sheets(0)
        s.Cells(0, s.Columns("점심C").Index).Value = True
        P2BatchChamgoTests.Answering(Sub() f.GetType().GetMethod("sprFoodHistory_ButtonClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {spr, New FarPoint.Win.Spread.EditorNotifyEventArgs(spr.GetRootWorkbook(), Nothing, 0, s.Columns("점심C").Index)}))
        Assert.Equal("1|k1", My_SELECT(DbConnection, "SELECT CONCAT(bl_l_chk, '|', bl_l_upuser) FROM besiklist WHERE bl_chart = 'P9F006'", WSREC.DBDir).Rows(0)(0) & "")
        Assert.Equal("12:00", s.Cells(0, s.Columns("점심시간").Index).Value & "")
    End Sub

End Class
