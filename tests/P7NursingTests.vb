Imports Xunit
Imports cspModCommon
Imports cspVarSetup.clsVarSetup
Imports ComPublic
Imports ComPublic.modEMRWardRecord

''' <summary>The main window as the nursing screens read it (Public_Main).</summary>
Public Class P7Host
    Public Gan As GanhoRec
    Public mUsrR As New userRecord With {.ID = "t7nurse", .Name = "간호사", .aInsert = "1"}
    Public EMRSIGN As Integer = 0
    Public EMRSignAuto As String = ""
    Public EMRSignFile As String = ""
End Class

Public Class P7NursingTests
    Private Shared Function Find(Of T As Control)(parent As Control, name As String) As T
        Return CType(parent.Controls.Find(name, True)(0), T)
    End Function

    <Fact>
    Public Sub InspectionForm_Save_WritesTheNursingNoteAndTheCheckedItems()
        Exec("DELETE FROM ns WHERE ns_chart = 'T7INS01'; DELETE FROM nsdrg WHERE nsd_chart = 'T7INS01'")
        Dim host As New P7Host With {.Gan = New GanhoRec With {.Saup = "01", .Chart = "T7INS01", .Ymd = "20261211", .Suname = "검사환자",
            .Sex = "2", .Nai = "80", .Ibymd = "20261201", .Teymd = "", .Yuhyung = "", .Jinchal = "", .bsCode = "", .Jumin = ""}}
        Dim shift As New TextBox With {.Text = "D 데이"}
        Dim f As New InspectionForm(shift) With {.Public_Main = host}
        Dim w As New Form : w.Controls.Add(f) : w.Show()
        Find(Of CheckBox)(f, "CriterionACheckBox").Checked = True
        Find(Of Control)(f, "txt_C5A").Text = "야간 배회"

        Assert.True(f.nsDRGSave("20261211", shift))

        Dim ns = My_SELECT(DbConnection, "SELECT * FROM ns WHERE ns_chart = 'T7INS01' AND ns_dc <> '1'", WSREC.DBDir)
        Assert.Equal(1, ns.Rows.Count)
        Assert.Contains("[인지기능-행동증상]", ns.Rows(0)("ns_neyong1") & "")
        Assert.Equal("D", ns.Rows(0)("ns_shift") & "")
        Dim drg = My_SELECT(DbConnection, "SELECT * FROM nsdrg WHERE nsd_chart = 'T7INS01'", WSREC.DBDir)
        Assert.Equal(1, drg.Rows.Count)
        Assert.Equal("C-5-A", drg.Rows(0)("nsd_code") & "")
        Assert.Equal("야간 배회", drg.Rows(0)("nsd_value") & "")
        Assert.Equal(CDbl(ns.Rows(0)("ns_auto")), CDbl(drg.Rows(0)("nsd_nsauto")))
        w.Close()
    End Sub

    <Fact>
    Public Sub InspectionForm_Save_WithNothingCheckedWritesNoNote()
        Exec("DELETE FROM ns WHERE ns_chart = 'T7INS02'; DELETE FROM nsdrg WHERE nsd_chart = 'T7INS02'")
        Dim host As New P7Host With {.Gan = New GanhoRec With {.Saup = "01", .Chart = "T7INS02", .Ymd = "20261211", .Suname = "검사환자"}}
        Dim shift As New TextBox With {.Text = "N"}
        Dim f As New InspectionForm(shift) With {.Public_Main = host}

        Assert.True(f.nsDRGSave("20261211", shift))
        Assert.Equal(0, My_SELECT(DbConnection, "SELECT 1 FROM ns WHERE ns_chart = 'T7INS02'", WSREC.DBDir).Rows.Count)
        Assert.Equal(0, My_SELECT(DbConnection, "SELECT 1 FROM nsdrg WHERE nsd_chart = 'T7INS02'", WSREC.DBDir).Rows.Count)
    End Sub

    <Fact>
    Public Sub KeywordSearch_HandsTheMonthBeforeTheDateAndTheTrimmedKeywordsToTheCaller()
        Dim got As Object() = Nothing
        Dim loader As Action(Of Date, Date, List(Of String)) = Sub(s, e, k) got = {s, e, k}
        Dim owner As New Form
        owner.Show()
        clsKeyword.Search("20261215", owner, loader, "간호기록 검색")
        Dim f = Application.OpenForms.OfType(Of frmNurseRecordSearch).Last()
        Find(Of Control)(f, "txtKeyword").Text = " 낙상, ,욕창 "
        Find(Of Button)(f, "btnSearch").PerformClick()

        Assert.NotNull(got)
        Assert.Equal(#2026-11-15#, CDate(got(0)).Date)
        Assert.Equal(#2026-12-15#, CDate(got(1)).Date)
        Assert.Equal({"낙상", "욕창"}, DirectCast(got(2), List(Of String)).ToArray())
        owner.Close()
    End Sub
End Class
