Imports System.Reflection
Imports Xunit
Imports cspModCommon
Imports cspVarSetup.clsVarSetup
Imports cspCalculateStructure.clsCalculateStructure

''' <summary>
''' Each test builds one of the ComPublic dialogs directly, fills its controls, calls its methods
''' (through reflection where they are not public) and checks the visible result or the rows it left
''' in the database.
''' </summary>
Public Class P12OrderDialogTests
    ''' <summary>What the payment panel reads from its host (late-bound).</summary>
    Public Class Host
        ''' <summary>
        ''' This ID is what SunapDaegi writes into sd_username, as the first test asserts.
        ''' </summary>
        Public mUsrR As New userRecord With {.ID = "p12user"}
        Public Hanbang As Boolean = False
    End Class

    ''' <summary>
    ''' Find searches nested containers too; indexing the result throws when no control has the
    ''' name, so a renamed control fails the test at this lookup.
    ''' </summary>
    Private Shared Function Ctl(Of T As Control)(f As Control, name As String) As T
        Return CType(f.Controls.Find(name, True)(0), T)
    End Function
    ''' <summary>
    ''' Looks up public and non-public instance methods alike; a missing name makes GetMethod return
    ''' Nothing and the call throws, and event handlers take their two arguments in the args array.
    ''' </summary>
    Private Shared Function Run(o As Object, name As String, ParamArray args As Object()) As Object
        Return o.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Public).Invoke(o, args)
    End Function
    ''' <summary>
    ''' Only non-public instance fields are found with these flags, so Yongbup, ExtendCode and
    ''' similar fields must be declared non-public on the form for this lookup to succeed.
    ''' </summary>
    Private Shared Function Field(o As Object, name As String) As Object
        Return o.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(o)
    End Function
    Private Shared Function Rows(sql As String) As DataTable
        Return My_SELECT(DbConnection, sql, WSREC.DBDir)
    End Function
    ''' <summary>
    ''' The claim's Saup, Weibgu, Yuhyung and Ymd match the keys the second test gives its
    ''' pre-inserted paid row, so that row belongs to the same claim as the form.
    ''' </summary>
    Private Shared Function Sunap(chart As String) As ComPublic.frmsprSunap
        Dim f As New ComPublic.frmsprSunap With {.Public_Main = New Host,
            .ClaimData = New jrRecord With {.Saup = "01", .Weibgu = "2", .Chart = chart, .Yuhyung = "04", .Jinchal = "01", .Ymd = "20261201", .Suname = "수납"}}
        Return f
    End Function

    <Fact>
    Public Sub Sunap_SunapDaegi_WritesOneWaitingRow_AndANewAmountReplacesIt()
        ' Removing the chart's rows first lets the test run repeatedly and still expect exactly
        ' one row.
        Exec("DELETE FROM sd WHERE sd_chart = 'P12S1'")
        Dim f = Sunap("P12S1")
        With f.spr_Sunap.Sheets(0)
            ' Columns 5, 6 and 7 end up in sd_etc1, sd_sunapkumak and sd_etc3 per the asserts
            ' below.
            .Cells(0, 5).Value = 1000 : .Cells(0, 6).Value = 12000 : .Cells(0, 7).Value = "x"
        End With
        f.SunapDaegi()
        ' The second call with a changed amount must replace the waiting row rather than add one,
        ' so the count stays 1 and the amount is 15000.
        f.spr_Sunap.Sheets(0).Cells(0, 6).Value = 15000
        f.SunapDaegi()
        Dim sd = Rows("SELECT * FROM sd WHERE sd_chart = 'P12S1'")
        Assert.Equal(1, sd.Rows.Count)
        Assert.Equal(15000.0, CDbl(sd.Rows(0)("sd_sunapkumak")))
        Assert.Equal("1000", sd.Rows(0)("sd_etc1"))
        Assert.Equal("0", sd.Rows(0)("sd_etc3"))       ' a non-numeric cell counts as 0
        ' A waiting row carries 0 here; the paid row in the next test carries 1.
        Assert.Equal("0", sd.Rows(0)("sd_sunapchk"))
        Assert.Equal("p12user", sd.Rows(0)("sd_username"))
    End Sub

    <Fact>
    Public Sub Sunap_SunapDaegi_LeavesAPaidRowAlone_AndAddsTheWaitingOne()
        ' Seeds an already paid row (sd_sunapchk '1', 5000) for the same claim keys.
        Exec("DELETE FROM sd WHERE sd_chart = 'P12S2'; INSERT INTO sd (sd_saup, sd_weibgu, sd_chart, sd_yuhyung, sd_ymd, sd_sunapchk, sd_sunapkumak) VALUES ('01', '2', 'P12S2', '04', '20261201', '1', 5000)")
        Dim f = Sunap("P12S2")
        f.spr_Sunap.Sheets(0).Cells(0, 6).Value = 7000
        f.SunapDaegi()
        ' Ordering by sd_sunapchk puts the new waiting row ("0", 7000) before the paid one ("1",
        ' 5000).
        Dim sd = Rows("SELECT sd_sunapchk, sd_sunapkumak FROM sd WHERE sd_chart = 'P12S2' ORDER BY sd_sunapchk")
        Assert.Equal(2, sd.Rows.Count)
        Assert.Equal(7000.0, CDbl(sd.Rows(0)("sd_sunapkumak")))
        Assert.Equal(5000.0, CDbl(sd.Rows(1)("sd_sunapkumak")))
    End Sub

    <Fact>
    Public Sub Sunap_DisCount_TakesTheRateOff_CapsItAt100_AndIgnoresZero()
        Dim f = Sunap("P12S3")
        Dim k As Double = 10000, dc As Double
        ' A rate of 15 on 10000 yields a discount of 1500 and leaves 8500; k and dc are read back
        ' afterwards, so DisCount must take them ByRef.
        f.DisCount(15, k, dc) : Assert.Equal(8500.0, k) : Assert.Equal(1500.0, dc)
        ' A rate of 150 is treated as 100, so nothing of the 10000 remains.
        k = 10000 : dc = 0 : f.DisCount(150, k, dc) : Assert.Equal(0.0, k)
        k = 10000 : dc = 0 : f.DisCount(0, k, dc) : Assert.Equal(10000.0, k) : Assert.Equal(0.0, dc)
    End Sub

    Private Shared Function Yongbup(brGubun As String, haesu As Integer) As ComPublic.frmYongbupChamgo
        ' Clears the 13xx and 14xx usage codes and seeds two group-13 usages with daily dose
        ' patterns in br_toyak and three group-14 usages told apart by br_mcode.
        Exec("DELETE FROM br WHERE br_code LIKE 'P1%'; DELETE FROM br WHERE br_code LIKE '13%' OR br_code LIKE '14%';
              INSERT INTO br (br_code, br_myung, br_toyak, br_mcode) VALUES ('1301', '하루 세번', '1110', ''), ('1302', '하루 두번', '1010', ''),
                ('1401', '정맥 주사', '', '30'), ('1402', '근육 주사', '', '40'), ('1403', '수액', '', '51')")
        Dim f As New ComPublic.frmYongbupChamgo
        ' Haesu is private, so it is set by reflection before the list is built.
        f.GetType().GetField("Haesu", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(f, haesu)
        Ctl(Of Control)(f, "txtBrGubun").Text = brGubun
        Return f
    End Function
    Private Shared Function Items(f As ComPublic.frmYongbupChamgo) As String()
        ' Returns the combo entries as text, in the form "01 | name", where 1301 shows as "01".
        Return Ctl(Of ComboBox)(f, "cmbYongbup").Items.Cast(Of Object).Select(Function(o) o.ToString()).ToArray()
    End Function

    <Fact>
    Public Sub Yongbup_Group13_ListsOnlyUsagesWithAsManyDosesAsTheDailyCount_AllListsEvery()
        Dim f = Yongbup("13", 2)
        Run(f, "AddYongbupComboItems")
        ' With Haesu 2, only 1302 is listed, since its pattern 1010 has two 1s while 1301's 1110
        ' has three.
        Assert.Equal({"02 | 하루 두번"}, Items(f))
        ' Ticking chkAll is expected to refill the list by itself, with both group-13 usages
        ' whatever their pattern.
        Ctl(Of CheckBox)(f, "chkAll").Checked = True
        Assert.Equal({"01 | 하루 세번", "02 | 하루 두번"}, Items(f))
    End Sub

    <Fact>
    Public Sub Yongbup_Group14_Mcode3xKeepsItsOwnAnd51_OtherMcodesDropThe3xUsages()
        Dim f = Yongbup("14", 0)
        Ctl(Of Control)(f, "txtMCode").Text = "30"
        Run(f, "AddYongbupComboItems")
        ' Mcode 30 keeps 1401 (mcode 30) and 1403 (mcode 51); mcode 40 keeps 1402 and 1403 and
        ' drops 1401, whose mcode is in the 30s.
        Assert.Equal({"01 | 정맥 주사", "03 | 수액"}, Items(f))
        Ctl(Of Control)(f, "txtMCode").Text = "40"
        Run(f, "AddYongbupComboItems")
        Assert.Equal({"02 | 근육 주사", "03 | 수액"}, Items(f))
    End Sub

    <Fact>
    Public Sub Yongbup_OK_TakesTheCodeBeforeTheBar_AndPutsTheRateBeforeTheRemark()
        Dim f = Yongbup("14", 0)
        Ctl(Of ComboBox)(f, "cmbYongbup").Text = "01 | 정맥 주사"
        Ctl(Of Control)(f, "txtCc").Text = "20"
        Ctl(Of Control)(f, "txtChamgo").Text = "천천히"
        ' The code is the text before the bar ("01"), and ExtendCode puts the cc rate, a dash,
        ' then the remark.
        Run(f, "btnOK_Click", Nothing, EventArgs.Empty)
        Assert.Equal("01", Field(f, "Yongbup"))
        Assert.Equal("20cc/hr-천천히", Field(f, "ExtendCode"))

        Dim g = Yongbup("14", 0)
        Ctl(Of Control)(g, "txtGtt").Text = "15"
        Run(g, "btnOK_Click", Nothing, EventArgs.Empty)
        ' With only a drop rate and no remark, the dash still ends the value: "15Gtt-".
        Assert.Equal("15Gtt-", Field(g, "ExtendCode"))
    End Sub

    <Fact>
    Public Sub Yongbup_ReopenedOnASavedRate_KeepsTheCcRateAndTheWholeRemark()
        Dim f = Yongbup("14", 0)
        ' Answering runs the call and presses 확인 on the dialog it opens; a saved value whose
        ' remark itself holds a dash must come back unchanged.
        Answering(Sub() f.YongbupChamgoShow("P1CC", "수액", 0, "14", "", "01", "20cc/hr-좌측-천천히"), Press("확인"))
        Assert.Equal("20cc/hr-좌측-천천히", Field(f, "ExtendCode"))
    End Sub

    <Fact>
    Public Sub Cupping_SaveShowsAgainOnReopening_DeleteClearsBoth()
        ' Clears the cupping code group so the reload below sees only what this test saved.
        Exec("DELETE FROM baselist WHERE bl_gubun = '한방부항술코드'")
        Dim f As New ComPublic.frmCuppingCodeSave
        Ctl(Of Control)(f, "txtJarak").Text = "40701" : Ctl(Of Control)(f, "txtJCup").Text = "3"
        Ctl(Of Control)(f, "txtGunsik").Text = "40702" : Ctl(Of Control)(f, "txtGCup").Text = ""
        f.Save_Data()
        Dim g As New ComPublic.frmCuppingCodeSave
        ' A fresh form reads back what the first one saved, so the values come from the table, not
        ' from the first form's controls.
        g.Load_Data()
        Assert.Equal("40701", Ctl(Of Control)(g, "txtJarak").Text)
        Assert.Equal("3", Ctl(Of Control)(g, "txtJCup").Text)
        Assert.Equal("40702", Ctl(Of Control)(g, "txtGunsik").Text)
        Assert.Equal("0", Ctl(Of Control)(g, "txtGCup").Text)   ' a blank cup count is stored as 0
        g.Del_Data()
        ' No rows remain in the group after Del_Data, so both saved entries are gone.
        Assert.Equal(0, Rows("SELECT * FROM baselist WHERE bl_gubun = '한방부항술코드'").Rows.Count)
    End Sub

    <Fact>
    Public Sub JyUpdateChk_ListsChangedLines_MarksChangedFieldsRed_AndSkipsEmptyEntries()
        ' After code and name, each entry reads as a flag and a value: a leading 1 marks the field
        ' changed, so "1/3" shows 3 in red and "1/" shows an empty red cell.
        Dim line = New List(Of String) From {"A01", "아스피린", "0/", "0/", "1/3", "0/2", "0/6", "1/", "0/", "0/", "0/", "0/", "0/", "0/", "0/", "0/", "0/"}
        ' Entry 1 is an empty list, which FirstSetting must skip, leaving one sheet row.
        Dim f As New ComPublic.frmJyUpdateChk With {.jyDic = New Dictionary(Of Integer, List(Of String)) From {{0, line}, {1, New List(Of String)}}}
        Run(f, "FirstSetting")
        Dim sv = Ctl(Of FarPoint.Win.Spread.FpSpread)(f, "sprJYchgList").ActiveSheet
        Assert.Equal(1, sv.RowCount)
        ' Cells are found by column tag rather than index.
        Dim cell = Function(tag As String) cspModComSpread.modComSpread.CellX(sv, 0, tag)
        Assert.Equal("N", cell("G").Value)
        ' Appending "" turns an empty cell value into a string so the comparison works.
        Assert.Equal("3", cell("일투").Value & "")
        Assert.Equal(Color.Red, cell("일투").ForeColor)
        Assert.NotEqual(Color.Red, cell("D").ForeColor)
        Assert.Equal(Color.Red, cell("용법").BackColor)   ' a usage removed shows as an empty red cell
    End Sub
End Class
