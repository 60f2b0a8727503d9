Imports Xunit
Imports cspModCommon

Public Class P3PatientListTests
    ''' <summary>Diagnoses of December 2026 in the site database: each row is (chart, ymd, weibgu, special code, result, yuhyung).</summary>
    Private Shared Sub JsRows(ParamArray rows As String())
        Db.Connect()
        Dim site = WSREC.JinryoDir & "01"
        My_EXECUTE(DbConnection, "CREATE TABLE IF NOT EXISTS js202612 LIKE js", site)
        For Each r In rows
            Dim v = r.Split("|"c)
            My_EXECUTE(DbConnection, $"DELETE FROM js202612 WHERE js_chart = '{v(0)}' AND js_ymd = '{v(1)}'; INSERT INTO js202612 (js_jrauto, js_ymd, js_chart, js_weibgu, js_yuhyung, js_jinchal, js_skcode, js_symd, js_result, js_sanghae, js_specialcode) " &
                       $"VALUES ('1', '{v(1)}', '{v(0)}', '{v(2)}', '{v(5)}', '01', 'M5456', '{v(1)}', '{v(4)}', '', '{v(3)}')", site)
        Next
        Exec("DELETE FROM doctor WHERE doctor_saup = '01' AND doctor_myung = 'P3'; INSERT INTO doctor (doctor_myung, doctor_saup) VALUES ('P3', '01');" &
             "DELETE FROM br WHERE br_code IN ('06V193', '06V252'); INSERT INTO br (br_code, br_myung) VALUES ('06V193', '산정특례 암'), ('06V252', '산정특례 희귀');")
    End Sub

    ''' <summary>Opens the list for December 2026 with the codes, result and in/out option given, and runs the search.</summary>
    Private Shared Function SpecialList(codes As String, Optional result As Integer = 0, Optional opt As String = "opt전체") As FarPoint.Win.Spread.SheetView
        Dim f As New ComPublic.frmSpecialCodeList
        f.dtpSYmd.Value = #12/1/2026# : f.dtpEYmd.Value = #12/31/2026#
        f.Controls.Find("dtxtSpecial", True)(0).Text = codes
        CType(f.Controls.Find("cmbGyul", True)(0), ComboBox).SelectedIndex = result
        CType(f.Controls.Find(opt, True)(0), RadioButton).Checked = True
        f.Show()
        CType(f.Controls.Find("btnStart", True)(0), Button).PerformClick()
        Return CType(f.Controls.Find("sprList", True)(0), FarPoint.Win.Spread.FpSpread).Sheets(0)
    End Function

    Private Shared Function Charts(s As FarPoint.Win.Spread.SheetView, prefix As String) As String
        Return String.Join(",", Enumerable.Range(0, s.RowCount).Select(Function(i) s.Cells(i, s.Columns("차트번호").Index).Value & "").Where(Function(c) c.StartsWith(prefix)))
    End Function

    <Fact>
    Public Sub SpecialCodeList_ListsThePatientsOfTheCode_NewestFirst_WithTheCodesName()
        JsRows("P3S001|20261203|2|V193|1|11", "P3S002|20261220|1|V193|1|11", "P3S003|20261210|2|V252|1|11")
        Dim s = SpecialList("V193")
        Assert.Equal("P3S002,P3S001", Charts(s, "P3S00"))
        Dim r = Enumerable.Range(0, s.RowCount).First(Function(i) s.Cells(i, s.Columns("차트번호").Index).Value & "" = "P3S002")
        Assert.Equal("입원", s.Cells(r, s.Columns("외/입").Index).Value & "")
        Assert.Equal("산정특례 암", s.Cells(r, s.Columns("특정기호명칭").Index).Value & "")
    End Sub

    <Fact>
    Public Sub SpecialCodeList_FiltersByOutpatientOption_AndByResult_AndTakesSeveralCodes()
        JsRows("P3S011|20261204|2|V193|1|11", "P3S012|20261205|1|V193|1|11", "P3S013|20261206|2|V252|9|11")
        Assert.Equal("P3S013,P3S011", Charts(SpecialList("V193, V252", 0, "opt외래"), "P3S01"))
        Assert.Equal("P3S013", Charts(SpecialList("V193,V252", 5), "P3S01"))
    End Sub
End Class
