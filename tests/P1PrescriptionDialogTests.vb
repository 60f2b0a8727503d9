Imports Xunit
Imports cspModCommon

Public Class P1PrescriptionDialogTests
    Private Shared Function Find(Of T As Control)(f As Control, name As String) As T
        Return CType(f.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>Psychotropic drug days of one ingredient (same first four and seventh characters of ys_sungbun).</summary>
    Private Shared Sub Orders(chart As String, ParamArray rows As String())
        ' Db.Connect is called here because none of these tests opens a screen first.
        Db.Connect()
        ' The chart's dd rows are cleared each time; each row string gives the date, the drug code
        ' and dd_chongto. P1Z and P1X differ in the first four characters of their ingredient, so
        ' they are two different ingredients.
        Exec($"DELETE FROM dd WHERE dd_chart = '{chart}'; DELETE FROM ys WHERE ys_code IN ('P1Z', 'P1X');" &
             "INSERT INTO ys (ys_code, ys_myung, ys_sungbun) VALUES ('P1Z', '졸피뎀정', '2481001TB'), ('P1X', '다른성분', '1111001TB');" &
             String.Join(";", rows.Select(Function(r) "INSERT INTO dd (dd_saup, dd_weibgu, dd_chart, dd_gubun, dd_gupyeo, dd_ymd, dd_code, dd_chongto) " &
                                                         $"VALUES ('01', '2', '{chart}', 'B', '0', {r})")))
    End Sub

    <Fact>
    Public Sub DayList_CountsPastDaysOfTheIngredientInTheWindow_AndAddsTodays()
        ' 20261001 started 10 days before the window: only its 20 remaining days count; the other ingredient and
        ' today's own row stay out of the past days.
        Orders("P1T001", "'20260921', 'P1Z', 30", "'20261101', 'P1Z', 60", "'20261101', 'P1X', 90", "'20261210', 'P1Z', 100")
        Dim f As New ComPublic.frmEMRHYDayList
        ' The 30 days from 20260921 reach 20261020, which gives 20 days inside the window; with
        ' the 60 days of 20261101 the past days total 80, and today's 100 makes 180. Only the two
        ' past P1Z orders are listed.
        Assert.True(f.firstSetting("01", "P1T001", "20261001", "20261210", "20261210", 100, "2481001TB"))
        Assert.Equal("80", Find(Of Control)(f, "txtOIlsu").Text)
        Assert.Equal("180", Find(Of Control)(f, "txtIlsu").Text)
        Assert.Equal(2, Find(Of FarPoint.Win.Spread.FpSpread)(f, "sprList").Sheets(0).RowCount)
    End Sub

    <Fact>
    Public Sub DayList_WithoutPastOrdersOfTheIngredient_IsNotShown()
        Orders("P1T002", "'20261101', 'P1X', 90")
        ' firstSetting returns False when the chart has only another ingredient's orders.
        Assert.False(New ComPublic.frmEMRHYDayList().firstSetting("01", "P1T002", "20261001", "20261210", "20261210", 10, "2481001TB"))
    End Sub

    <Fact>
    Public Sub VaccineDose_ListsTheRoundsOfTheVaccineOfTheOrderLine_AndATitleIsReadOnce()
        Db.Connect()
        Exec("DELETE FROM kt WHERE kt_code = '1377'; INSERT INTO kt (kt_code, kt_myung, kt_kita) VALUES ('1377', '시험백신', 'P1VAC');" &
             "DELETE FROM irpckind WHERE vcncode = 'P1VAC'; INSERT INTO irpckind (vcncode, vcntime, vcntmename) VALUES ('P1VAC', '02', '2차'), ('P1VAC', '01', '1차')")
        Dim f As New ComPublic.frmYeChasu With {.TitleText = "77"}
        f.mSearch()
        Assert.Equal({"01 1차", "02 2차"}, f.com_Chasu.Items.Cast(Of Object).Select(Function(x) x.ToString()).ToArray())
        ' After mSearch, TitleText is empty, so the title given before the search is used by one
        ' search only.
        Assert.Equal("", f.TitleText)
    End Sub
End Class
