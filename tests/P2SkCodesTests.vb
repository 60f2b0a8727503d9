Imports Xunit
Imports cspModCommon
Imports cspCalculateStructure.clsCalculateStructure
Imports FarPoint.Win.Spread

''' <summary>
''' Tests the diagnosis panel (frmSkCodes) and the basic exam window (frmKichoGumsa) against the
''' site database. The panel reads its visit, records and user through the nested Host class, and it
''' reports row changes to the nested Prescription class. xUnit makes a new instance for each test
''' and disposes it afterwards, so the sk rows that Open inserts are removed after every test.
''' </summary>
Public Class P2SkCodesTests
    Implements IDisposable

    ''' <summary>The names put in sk are taken out again, so that other screens' searches do not meet them.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Only the two sk names are removed here; the doctor P2D row and the month-table rows stay
        ' behind, and Open deletes a chart's jr and js rows before it writes them again.
        Exec("DELETE FROM sk WHERE sk_code IN ('J209', 'K297')")
    End Sub
    ''' <summary>The prescription screen beside the panel: the panel hands it the visit after a row changes.</summary>
    Public Class Prescription
        ''' <summary>
        ''' Counts the calls to LeaveRow; the record passed in is not kept.
        ''' </summary>
        Public Left As Integer
        Public Sub LeaveRow(jr As jrRecord)
            Left += 1
        End Sub
    End Class

    ''' <summary>What the diagnosis panel reads from the host's main window.</summary>
    Public Class Host
        ''' <summary>
        ''' Open sets this to match the jr202612 row it inserts, so the panel's record and the
        ''' stored row name the same visit.
        ''' </summary>
        Public JR As jrRecord
        Public IT As New ittRecord
        Public WJ As New wjtRecord
        ''' <summary>
        ''' Empty until the panel fills it; after mSearch reads two saved diagnoses, the save test
        ''' expects UBound 2.
        ''' </summary>
        Public JS() As jsRecord
        ''' <summary>
        ''' The user that the panel reads from the host, with the select, delete and update flags
        ''' all set to "1".
        ''' </summary>
        Public mUsrR As New cspVarSetup.clsVarSetup.userRecord With {.ID = "u1", .aSelect = "1", .aDelete = "1", .aUpdate = "1"}
        Public Name As String = "MainForm"
        Public PGNAME As String = "진료실"
        Public Hanbang As Boolean
        Public JINSU As Boolean
        Public txt_chart As New TextBox
        Public frmPrescription As New Prescription
        Public frmSkcodes As ComPublic.frmSkCodes
        Public ReadOnly Property Schedule As Date
            Get
                ' ParseExact needs JR.Ymd to be exactly eight digits in yyyyMMdd form; a null JR
                ' or any other shape throws.
                Return Date.ParseExact(JR.Ymd, "yyyyMMdd", Nothing)
            End Get
        End Property
    End Class

    ''' <summary>The panel as the host makes it, for an outpatient visit of the chart on 2026-12-01 (doctor P2D, names
    ''' of J20.9 and K29.7 in sk).</summary>
    Private Shared Function Open(chart As String, Optional fresh As Boolean = True) As ComPublic.frmSkCodes
        ' Connects before WSREC.JinryoDir is read and before any statement runs.
        Db.Connect()
        ' Backquoted database name, e.g. JinryoDir & "01", so the month tables are written in the
        ' site database, while sk and doctor go to the default one.
        Dim site = $"`{WSREC.JinryoDir}01`"
        ' fresh:=False is used when reopening, so the js202612 rows saved by the first panel
        ' survive for mSearch to read back.
        If fresh Then
            ' CREATE TABLE ... LIKE builds jr202612 and js202612 from the base tables on first
            ' use; then only this chart's rows are cleared, so charts from other tests stay
            ' untouched.
            Exec($"DELETE FROM sk WHERE sk_code IN ('J209', 'K297'); INSERT INTO sk (sk_code, sk_ymd, sk_kormyung, sk_engmyung) VALUES " &
                 "('J209', '20200101', '급성 기관지염', 'Acute bronchitis'), ('K297', '20200101', '상세불명의 위염', 'Gastritis');" &
                 "DELETE FROM doctor WHERE doctor_code = 'P2D'; INSERT INTO doctor (doctor_code, doctor_myung, doctor_ymd, doctor_jungji, doctor_kind, doctor_meonheo, doctor_kwamok, doctor_saup) " &
                 "VALUES ('P2D', '김의사', '20200101', '', '1', '12345', '03', '01');" &
                 $"CREATE TABLE IF NOT EXISTS {site}.jr202612 LIKE {site}.jr; DELETE FROM {site}.jr202612 WHERE jr_chart = '{chart}';" &
                 $"INSERT INTO {site}.jr202612 (jr_saup, jr_chart, jr_ymd, jr_dd, jr_weibgu, jr_yuhyung, jr_jinchal, jr_dc) VALUES ('01', '{chart}', '20261201', '01', '2', '04', 'P2D', '0');" &
                 $"CREATE TABLE IF NOT EXISTS {site}.js202612 LIKE {site}.js; DELETE FROM {site}.js202612 WHERE js_chart = '{chart}'")
        End If
        ' Each value matches the jr202612 row inserted above (saup 01, weibgu 2, yuhyung 04,
        ' doctor P2D, 20261201); Jr12 is set on the record only.
        Dim host As New Host With {.JR = New jrRecord With {.Saup = "01", .Weibgu = "2", .Chart = chart, .Yuhyung = "04", .Jinchal = "P2D", .Ymd = "20261201", .Jr12 = "1"}}
        host.txt_chart.Text = chart
        ' The database and table names are given to the panel as properties; the panel reaches the
        ' host only through Public_Main.
        Dim sk As New ComPublic.frmSkCodes With {.Public_Main = host, .DBNAME = WSREC.JinryoDir, .JRTABLE = "jr", .JSTABLE = "js", .SKTABLE = "sk"}
        ' Links back from host to panel, so the panel is reachable from either side.
        host.frmSkcodes = sk
        Return sk
    End Function

    Private Shared Function Row(sk As ComPublic.frmSkCodes, r As Integer, ParamArray tags As String()) As String
        Dim s = sk.SkSpread.Sheets(0)
        ' Joins the displayed Text of the named columns with "|", and an empty cell gives an empty
        ' field; for example, row 1 of the save test reads "K29.7|상세불명의 위염|1|V193||1".
        Return String.Join("|", tags.Select(Function(t) Trim(s.Cells(r, s.Columns(t).Index).Text & "")))
    End Function

    Private Shared Sub Click(sk As ComPublic.frmSkCodes, item As String)
        ' The toolbar items are non-public properties of the form, so they are fetched by
        ' reflection; PerformClick then runs their Click handlers as a user's click would.
        CType(GetType(ComPublic.frmSkCodes).GetProperty(item, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(sk), ToolStripItem).PerformClick()
    End Sub

    <Fact>
    Public Sub ACodeIsPutOnTheRowWithItsNameDateDepartmentAndLicence_AndNotTwiceWithTheDuplicateCheck()
        Dim sk = Open("P2S0001")
        ' The code is typed in lower case with a dot, yet the row shows "J20.9", so the lookup
        ' works on the normalised code.
        sk.LookupSkCode("j20.9", 0, False)
        Dim again As String = "J209"
        ' A variable is passed rather than a literal because the assertion below expects the
        ' duplicate check to have cleared it to "".
        sk.LookupSkCode(again, 1, False, DupChk:=True)
        Assert.Equal("J20.9|급성 기관지염|Acute bronchitis|2026-12-01|03|1|P2D|12345", Row(sk, 0, "코드", "명칭", "명칭2", "개시일자", "과", "결", "진", "면허번호"))
        Assert.Equal("", again)
        ' Last data row 0 means the duplicate went on no row, including row 1.
        Assert.Equal(0, sk.SkSpread.Sheets(0).GetLastNonEmptyRow(NonEmptyItemFlag.Data))
    End Sub

    ''' <summary>The first code typed in the panel as it opens, with no cell active, is looked up on Enter.</summary>
    <Fact>
    Public Sub TheFirstCodeTypedInTheOpenedPanel_IsLookedUpOnEnter()
        Dim sk = Open("P2S0006"), f As New Form
        ' The form is shown and its messages are pumped, so that the grid has a handle before the
        ' key message is sent.
        f.Controls.Add(sk) : f.Show() : Application.DoEvents()
        Dim grid = sk.SkSpread.Controls.OfType(Of DataGridView)().First()
        grid.CurrentCell = grid(0, 0)
        grid.BeginEdit(True) : grid.EditingControl.Text = "J209"
        ' &H100 is WM_KEYDOWN; PreProcessMessage runs the grid's key handling for Enter as a typed
        ' key would.
        grid.PreProcessMessage(Message.Create(grid.Handle, &H100, New IntPtr(Keys.Return), IntPtr.Zero))
        ' The sheet is read after the form is disposed, so the lookup must already have written
        ' the row during the Enter handling.
        f.Dispose()
        Assert.Equal("J20.9|급성 기관지염", Row(sk, 0, "코드", "명칭"))
    End Sub

    ''' <summary>The result cell of a row offers the results of an outpatient visit to pick from.</summary>
    <Fact>
    Public Sub TheResultCellOffersTheResultsToPickFrom()
        Dim sk = Open("P2S0007")
        sk.skKyulkwaComboSet(0)
        Dim s = sk.SkSpread.Sheets(0)
        Dim ct = CType(s.Cells(0, s.Columns("결").Index).CellType, GrapeCity.Win.Spread.InputMan.CellType.GcComboBoxCellType)
        ' Items are trimmed and sorted so the check does not depend on their padding or order; the
        ' empty item sorts first.
        Assert.Equal({"", "1    계속", "2    이송", "3    회송", "4    사망", "9    퇴원(종결)"}, ct.Items.Select(Function(i) Trim(CStr(i.SubItem(0)))).OrderBy(Function(t) t))
    End Sub

    <Fact>
    Public Sub ARowMovesUpAndTheChosenRowIsDeleted()
        Dim sk = Open("P2S0002")
        sk.LookupSkCode("J209", 0, False)
        sk.LookupSkCode("K297", 1, False)
        ' The code is given in its displayed, dotted form, together with the target row; the two
        ' rows swap places.
        Assert.True(sk.MoveSk("K29.7", 0))
        Assert.Equal({"K29.7", "J20.9"}, {Row(sk, 0, "코드"), Row(sk, 1, "코드")})
        ' The active cell chooses which row 줄지우기 deletes; here it is row 0, now holding K29.7.
        sk.SkSpread.Sheets(0).SetActiveCell(0, 0)
        Click(sk, "줄지우기")
        Assert.Equal("J20.9", Row(sk, 0, "코드"))
        Assert.Equal(0, sk.SkSpread.Sheets(0).GetLastNonEmptyRow(NonEmptyItemFlag.Data))
    End Sub

    <Fact>
    Public Sub DiagnosesWithTheirFlagsAreSavedToTheMonthTableAndReadAgain()
        Dim sk = Open("P2S0003")
        sk.LookupSkCode("J209", 0, False)
        sk.LookupSkCode("K297", 1, False)
        With sk.SkSpread.Sheets(0)
            .Cells(1, .Columns("상").Index).Value = "1"
            .Cells(1, .Columns("특정기호").Index).Value = "V193"
            ' Row 0 is marked main, while 상 and 특정기호 go on row 1; the read-back shows that each
            ' flag stays on its own row.
            .Cells(0, .Columns("주").Index).Value = "1 주상병"
            ' The active row is the one that 재입원등록 marks, which gives row 1 its "1" in 재입원.
            .SetActiveCell(1, 0)
        End With
        Click(sk, "재입원등록")
        Dim host As Host = sk.Public_Main
        sk.JsSave(host.JR, host.IT, host.WJ, host.JS)

        Dim again = Open("P2S0003", fresh:=False)
        again.mSearch("20261201")
        Assert.Equal({"J20.9|급성 기관지염|||1 주상병|", "K29.7|상세불명의 위염|1|V193||1"},
                     {Row(again, 0, "코드", "명칭", "상", "특정기호", "주", "재입원"), Row(again, 1, "코드", "명칭", "상", "특정기호", "주", "재입원")})
        ' Reads the second panel's host, which mSearch filled from the month table.
        Assert.Equal(2, UBound(CType(again.Public_Main, Host).JS))
    End Sub

    <Fact>
    Public Sub ABatchSaveOfACodeTheVisitAlreadyHas_AddsNoSecondRow()
        Dim sk = Open("P2S0010")
        sk.LookupSkCode("J209", 0, False)
        Dim host As Host = sk.Public_Main
        Assert.True(sk.JsSave(host.JR, host.IT))
        ' J209 is already saved for this visit, so the second save returns False and the row count
        ' below stays at 1.
        Assert.False(sk.JsSave(host.JR, host.IT))
        Dim site = $"`{WSREC.JinryoDir}01`"
        Assert.Equal("1", CStr(My_SELECT(DbConnection, $"SELECT COUNT(*) FROM {site}.js202612 WHERE js_chart = 'P2S0010'", WSREC.DBDir).Rows(0)(0)))
    End Sub

    ''' <summary>A diagnosis read again carries the key of the record it was saved as.</summary>
    <Fact>
    Public Sub ADiagnosisReadAgainCarriesTheKeyOfItsSavedRecord()
        Dim sk = Open("P2S0011")
        sk.LookupSkCode("J209", 0, False)
        Dim host As Host = sk.Public_Main
        sk.JsSave(host.JR, host.IT, host.WJ, host.JS)
        Dim again = Open("P2S0011", fresh:=False)
        again.mSearch("20261201")
        Dim site = $"`{WSREC.JinryoDir}01`"
        ' The panel's hidden jsauto column has to equal the js_auto of the stored row.
        Assert.Equal(CStr(My_SELECT(DbConnection, $"SELECT js_auto FROM {site}.js202612 WHERE js_chart = 'P2S0011'", WSREC.DBDir).Rows(0)(0)), Row(again, 0, "jsauto"))
    End Sub

    ''' <summary>A row removed whose code only another patient, or this patient on another day, has on record is taken out
    ''' of the sheet.</summary>
    <Fact>
    Public Sub ARowWhoseCodeThePatientHasNoRecordOfThatDay_IsRemoved()
        Dim sk = Open("P2S0012")
        Dim site = $"`{WSREC.JinryoDir}01`"
        ' The base js table gets J209 for another chart on the same day and for this chart on
        ' another day, but never for this chart on 20261201.
        Exec($"DELETE FROM {site}.js WHERE js_chart IN ('P2S0012', 'P2S9012'); INSERT INTO {site}.js (js_chart, js_ymd, js_skcode) VALUES " &
             "('P2S9012', '20261201', 'J209'), ('P2S0012', '20261115', 'J209')")
        sk.LookupSkCode("J209", 0, False)
        ' NewSkRemoveRow is private, so it is invoked by reflection with row 0; a last data row of
        ' -1 below means the sheet is empty.
        GetType(ComPublic.frmSkCodes).GetMethod("NewSkRemoveRow", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(sk, {0})
        Assert.Equal(-1, sk.SkSpread.Sheets(0).GetLastNonEmptyRow(NonEmptyItemFlag.Data))
    End Sub

    <Theory>
    <InlineData("", 0)>
    <InlineData("Y", 1)>
    Public Sub TheSameCodeTwiceOnOneDayKeepsOneRowUnlessTheSiteAllowsRepeats(setup72 As String, lastRow As Integer)
        Dim sk = Open("P2S0004")
        ' Setup72 is a shared site setting, so it is saved here and restored in Finally, and other
        ' tests see it unchanged.
        Dim before = WSREC.Setup72
        WSREC.Setup72 = setup72
        Try
            sk.LookupSkCode("J209", 0, False)
            sk.LookupSkCode("J209", 1, False)
            sk.RemoveDuplicatedCodes()
            ' With "" the second J209 row is dropped and row 0 is the last; with "Y" both rows
            ' stay and row 1 is the last.
            Assert.Equal(lastRow, sk.SkSpread.Sheets(0).GetLastNonEmptyRow(NonEmptyItemFlag.Data))
        Finally
            WSREC.Setup72 = before
        End Try
    End Sub

    <Fact>
    Public Sub BasicExamsAddedInTheGridAreSavedOnClosing()
        Db.Connect()
        Exec("DELETE FROM kc WHERE kc_chart = 'P2S0005'")
        Dim jr As New jrRecord With {.Chart = "P2S0005", .Yuhyung = "04", .Ymd = Now.ToString("yyyyMMdd")}
        Dim closed As Boolean
        ' The third argument is called when the window closes; closed records that it ran.
        Dim f As New ComPublic.frmKichoGumsa(jr, New cspVarSetup.clsVarSetup.userRecord With {.ID = "u1", .aSelect = "1"}, Sub() closed = True)
        f.Show()
        Dim s = CType(f.Controls.Find("sprKC", True)(0), FpSpread).Sheets(0)
        s.RowCount = 1
        s.Cells(0, 0).Value = Now.ToString("yyyy-MM-dd")
        ' Typed as "09:30"; the assertion below expects it stored as "0930".
        s.Cells(0, 1).Value = "09:30"
        s.Cells(0, 2).Value = "130"
        s.Cells(0, 3).Value = "85"
        ' Closing saves the edited rows, since no save is called before KcData reads them.
        f.Close()
        Dim saved = KcData.GetDisplayList("P2S0005")
        Assert.True(closed)
        Assert.Equal("0930|130|85|u1", $"{saved.Single().kctime}|{saved(0).kc1}|{saved(0).kc2}|{saved(0).username}")
    End Sub

    ''' <summary>Readings shown keep their dates when the window closes; an edited one is saved with its date.</summary>
    <Fact>
    Public Sub BasicExamsShownKeepTheirDatesOnClosing_AnEditedOneIsSavedWithItsDate()
        Dim d1 = Now.AddDays(-7).ToString("yyyyMMdd"), d2 = Now.ToString("yyyyMMdd")
        Exec("DELETE FROM kc WHERE kc_chart = 'H25K01';" &
             $"INSERT INTO kc (kc_chart, kc_yuhyung, kc_ymd, kc_kctime, kc_kc1, kc_username) VALUES ('H25K01', '04', '{d1}', '0900', '120', 'u1'), ('H25K01', '04', '{d2}', '1000', '130', 'u1')")
        Dim jr As New jrRecord With {.Chart = "H25K01", .Yuhyung = "04", .Ymd = d2}
        Dim f As New ComPublic.frmKichoGumsa(jr, New cspVarSetup.clsVarSetup.userRecord With {.ID = "u2", .aSelect = "1"}, Sub()
                                                                                                                        End Sub)
        f.Show()
        ' Row 0 holds the older d1 reading, since the assertion expects d1 saved with 125 under
        ' the window's user u2; column 2 holds kc1.
        CType(f.Controls.Find("sprKC", True)(0), FpSpread).Sheets(0).Cells(0, 2).Text = "125"
        f.Close()
        Dim saved = KcData.GetDisplayList("H25K01")
        ' The untouched d2 reading keeps 130 and u1, and the list returns the newer date first.
        Assert.Equal({$"{d2}|130|u1", $"{d1}|125|u2"}, saved.Select(Function(k) $"{k.ymd}|{k.kc1}|{k.username}"))
    End Sub
End Class
