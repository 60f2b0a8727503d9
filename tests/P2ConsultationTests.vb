Imports Xunit
Imports cspModCommon
Imports cspCalculateStructure.clsCalculateStructure

Public Class P2ConsultationTests
    ''' <summary>What the note window reads from the host's main window.</summary>
    Public Class Host
        Public JR As jrRecord
        Public It As ittRecord
        Public HANBANG As Boolean
    End Class

    ''' <summary>The note window made as the host makes it, for a visit of the chart on 2026-12-10.</summary>
    Private Shared Function Open(chart As String, weibgu As String, Optional it As ittRecord = Nothing, Optional fresh As Boolean = True) As ComPublic.frmConsultation
        Db.Connect()
        Dim t = $"`{WSREC.JinryoDir}01`.jc202612"
        ' With fresh False the rows saved by an earlier window stay, so a second window can read
        ' them back.
        If fresh Then Exec($"CREATE TABLE IF NOT EXISTS {t} LIKE jc; DELETE FROM {t} WHERE jc_chart = '{chart}'")
        ' The visit is fixed on 20261210 with day part "10" and Auto 7; only chart, weibgu and the
        ' admission record vary.
        Dim host As New Host With {.JR = New jrRecord With {.Auto = 7, .Saup = "01", .Weibgu = weibgu, .Chart = chart, .Yuhyung = "11",
                                                             .Jinchal = "D1", .Ymd = "20261210", .Dd = "10"}, .It = it}
        Dim f As New ComPublic.frmConsultation With {.Public_Main = host, .CurrentUser = New cspVarSetup.clsVarSetup.userRecord With {.ID = "u1"},
                                                     .DBNAME = WSREC.JinryoDir, .JRTABLE = "jr", .JCTABLE = "jc", .JITEM = "jc"}
        ' Setup runs only after Public_Main, the user and the table names are assigned.
        f.Environment_Setting()
        Return f
    End Function

    Private Shared Function Rows(f As ComPublic.frmConsultation) As List(Of String)
        Dim s = CType(f.Controls.Find("sprChamgo", True)(0), FarPoint.Win.Spread.FpSpread).ActiveSheet
        ' Each row is rendered as 분류|참고사항|구분, for example "MT056|140/90|명세서참고".
        Return Enumerable.Range(0, s.RowCount).Select(Function(r) $"{s.Cells(r, s.Columns("분류").Index).Value}|{s.Cells(r, s.Columns("참고사항").Index).Value}|{s.Cells(r, s.Columns("구분").Index).Value}").ToList()
    End Function

    <Fact>
    Public Sub NotesAddedForTheVisitAreSavedAndShowInTheHistory()
        Dim f = Open("P2C0001", "2")
        f.chamgoInsert("1", "MT056", "140/90")
        ' Kind "2" reads back as 진료내역참고, while kind "1" reads back as 명세서참고.
        f.chamgoInsert("2", "JT014", "용량 초과 사유", "A123", 1)
        ' A note without a code reads back under MX999.
        f.chamgoInsert("1", "", "기타")
        ' Writes the inserted notes. The second window, opened without clearing, shows that they
        ' were stored.
        f.ChamgoAdd(0)
        Dim again = Open("P2C0001", "2", fresh:=False)
        again.JcRead("20261210")
        ' Sorted so the check does not depend on row order.
        Assert.Equal({"JT014|용량 초과 사유|진료내역참고", "MT056|140/90|명세서참고", "MX999|기타|명세서참고"}, Rows(again).OrderBy(Function(x) x).ToArray())
    End Sub

    <Fact>
    Public Sub NotesPlacedFromTheChecksAddRowsOfTheSameCode_AndABlankNoteIsNotSaved()
        Dim f = Open("P2C0002", "2")
        f.chamgoToGrid("1", "MT056", "130/80", "", 0)
        ' The same code placed twice stays as two rows.
        f.chamgoToGrid("1", "MT056", "150/95", "", 0)
        ' Empty text, which must be absent after saving.
        f.chamgoInsert("1", "MT057", "")
        f.ChamgoAdd(0)
        f.JcRead("20261210")
        Assert.Equal({"MT056|130/80|명세서참고", "MT056|150/95|명세서참고"}, Rows(f).OrderBy(Function(x) x).ToArray())
    End Sub

    <Theory>
    <InlineData("20261101", "20261210", "20261210", True)>
    <InlineData("20261101", "20261205", "20261210", False)>
    Public Sub TheReAdmissionBoxShowsOnlyForAPatientLeftAndAdmittedAgainThatDay(firstIn As String, firstOut As String, againIn As String, shown As Boolean)
        ' Two admissions of the chart. The box shows only when the first discharge day equals the
        ' second admission day, as with 20261210 in the first case.
        Exec($"DELETE FROM it WHERE it_chart = 'P2C0003'; INSERT INTO it (it_chart, it_ibymd, it_teymd, it_dc) VALUES ('P2C0003', '{firstIn}', '{firstOut}', '0'), ('P2C0003', '{againIn}', '', '0')")
        Dim f = Open("P2C0003", "1", New ittRecord With {.Chart = "P2C0003", .Ibymd = againIn, .Teymd = ""})
        ' Shown first, since Visible stays False for a control whose form is not shown.
        f.Show()
        Try
            Assert.Equal(shown, f.Controls.Find("ReInCheckBox", True)(0).Visible)
        Finally
            ' Closed in Finally so a failed check leaves no window open.
            f.Close()
        End Try
    End Sub
End Class
