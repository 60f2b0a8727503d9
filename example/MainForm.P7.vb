Imports cspModCommon
Imports ComPublic.modEMRWardRecord

''' <summary>What the nursing screens (P7) read of the main window: the admitted patient, the EMR sign state and the shift.</summary>
Partial Public Class MainForm
    Public Gan As GanhoRec
    Public EMRSIGN As Integer = 0
    Public EMRSignAuto As String = ""
    Public EMRSignFile As String = ""
    Public cmbNShift As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}

    ''' <summary>Fills, once, the shift and the patient's admission covering the date (it) with the sex (wj).</summary>
    Public Function WardLoaded() As MainForm
        If cmbNShift.Items.Count > 0 Then Return Me
        cmbNShift.Items.AddRange({"D 데이", "E 이브닝", "N 나이트"}) : cmbNShift.SelectedIndex = 0
        Gan = New GanhoRec With {.Saup = "01", .Chart = JR.Chart, .Ymd = JR.Ymd, .Suname = WJ.Suname & "", .Jumin = WJ.Jumin & "",
            .Sex = "", .Nai = "", .Ibymd = "", .Fymd = "", .Teymd = "", .Yuhyung = JR.Yuhyung & "", .Jinchal = JR.Jinchal & "", .bsCode = "", .Station = ""}
        If JR.Chart = "" Then Return Me
        Using r = Query(WSREC.DBDir, "SELECT it_ibymd, it_teymd, it_bscode, it_jinchal FROM it WHERE it_chart = @p0 AND it_ibymd <= @p1 " &
                        "AND (it_teymd = '' OR it_teymd >= @p1) AND it_dc <> '1' ORDER BY it_ibymd DESC LIMIT 1", JR.Chart, JR.Ymd)
            If r.Read() Then
                Gan.Ibymd = r("it_ibymd") & "" : Gan.Fymd = Gan.Ibymd : Gan.Teymd = r("it_teymd") & ""
                Gan.bsCode = r("it_bscode") & "" : Gan.Jinchal = r("it_jinchal") & ""
            End If
        End Using
        Using r = Query(WSREC.DBDir, "SELECT wj_sex FROM wj WHERE wj_chart = @p0", JR.Chart)
            If r.Read() Then Gan.Sex = r("wj_sex") & ""
        End Using
        Return Me
    End Function
End Class
