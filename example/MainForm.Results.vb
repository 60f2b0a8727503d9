Imports cspModCommon.modCommon

''' <summary>The windows of the results and reading part that the host opens for the patient's visit.</summary>
Partial Public Class MainForm
    Public Function HbA1cWindow() As ComPublic.frmShowHbA1c
        Dim f As New ComPublic.frmShowHbA1c
        f.FirstLoad(JR.Saup, JR.Chart, JR.Ymd, JR.Yuhyung, Hanbang = "1")
        Return f
    End Function

    ''' <summary>The patient's support-department results: header filled from the patient, lab results of the visit day
    ''' (with its dates in the combo); the note window (frmChamgo) stays beside it as in the host.</summary>
    Public Function JiwonResultWindow() As ComPublic.frmJiwonResult
        LoadWardPatient()
        If frmChamgo Is Nothing Then OpenDiagnosisScreen("frmConsultation")
        Dim f As New ComPublic.frmJiwonResult With {.Public_Main = Me, .CurrentUser = mUsrR}
        f.txt_Chart.Text = JR.Chart : f.txt_SuName.Text = WJ.Suname : f.txt_Jumin.Text = WJ.Jumin
        f.txt_age.Text = NaiGaesan(JR.Ymd, WJ.Jumin) : f.txt_Byungsil.Text = IT.Bscode & ""
        f.dt_STymd.Value = CDate(Dtrim(JR.Ymd))
        f.JiwonResult(JR.Ymd, "03", True)
        f.Show(Me)
        Return f
    End Function

    ''' <summary>The results list of the signed-in user, inpatient or outpatient as the visit is.</summary>
    Public Function JiwonResultListWindow() As ComPublic.frmJiwonResultList
        Return New ComPublic.frmJiwonResultList With {.Public_Main = Me, .JiwonRusrR = mUsrR, .VisitType = If(Weibgu = "2", "2", "1")}
    End Function
End Class
