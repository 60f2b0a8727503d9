Imports System.Reflection

''' <summary>What the doctor-note and chart screens read of the main window: the visit (JR), the admission (IT,
''' MainForm.Treatment), the user's room (PJINCHAL), the chart box and the doctor's sign; and how each is opened.</summary>
Partial Public Class MainForm
    Public EMRDocSignAuto As String = "0"

    ''' <summary>Opens a screen of the doctor-note part the way the host (or clsComPublic) opens it.</summary>
    Public Function OpenDoctorNotesScreen(name As String) As Form
        LoadWardPatient()
        Select Case name
            Case "frmTsProg"
                Dim t As New ComPublic.frmTsProg With {.Public_Main = Me}
                t.FirstSetting(mUsrR, JR.Saup, JR.Ymd, JR.Chart, JR.Suname, JR.Sex, JR.Age & "", JR.Weibgu, JR.Yuhyung, IT.Bscode, EMRSIGN, EMRSignAuto, JR.Jinchal, PJINCHAL)
                t.ProgressRead(JR.Saup, JR.Chart, JR.Ymd)
                Return Program.Docked(t)
            Case "frmPTresult"
                Dim p As New ComPublic.frmPTresult With {.Public_Main = Me}
                p.Environment_Setting()
                Dim f = Program.Docked(p)
                AddHandler f.Shown, Sub() p.mSearch()
                Return f
            Case "frmPsyList"
                Dim p As New ComPublic.frmPsyList With {.Public_Main = Me}
                Dim f = Program.Docked(p)
                AddHandler f.Shown, Sub() p.mSearch(JR, IT)
                Return f
            Case "frmElapsedRecord"
                Dim e As New ComPublic.frmElapsedRecord With {.Public_Main = Me}
                e.Environment_Setting()
                e.mSearch(JR)
                Return e
            Case "frmDementialLoad"
                ' As clsComPublic.DementiaLoad: a blank chart opens nothing.
                If Trim(JR.Chart) = "" Then Return Nothing
                Return New ComPublic.frmDementialLoad With {.mUsrR = mUsrR, .JR = JR, .IT = IT}
            Case "frmDoctorRecords"
                ' As the doctor-room host: its progress-note panel (frmPrescriptions finds it through frmDoctorRecord).
                PGNAME = "진료실"
                Dim d As New ComPublic.frmDoctorRecords With {.Public_Main = Me}
                frmDoctorRecord = d
                d.Environment_Setting()
                d.mSearch("A")
                Return Program.Docked(d)
            Case "frmFirstChart_"
                ' As clsComPublic.FirstChartLoad opens frmFirstChart: the form's Friend fields, then the day and the load.
                If Trim(JR.Chart) = "" Then Return Nothing
                Dim fc = CType(Activator.CreateInstance(GetType(ComPublic.frmPsyList).Assembly.GetType("ComPublic." & name)), Form)
                SetMember(fc, "EMRSignAuto", EMRSignAuto)
                SetMember(fc, "UserRecord", mUsrR)
                SetMember(fc, "CalculationRecord", JR)
                PGNAME = "진료실"
                SetMember(fc, "PGName", PGNAME)
                Dim d = Format(Val(JR.Ymd), "0000-00-00")
                CallByName(GetMember(fc, "dtpFirstYmd"), "Value", CallType.Let, If(IsDate(d), CDate(d), Date.Now))
                fc.GetType().GetMethod("DataLoad", BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(fc, {True, 0})
                Return fc
        End Select
        Return Nothing
    End Function

    Private Shared Sub SetMember(o As Object, name As String, value As Object)
        o.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).SetValue(o, value)
    End Sub

    Private Shared Function GetMember(o As Object, name As String) As Object
        Return o.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.DeclaredOnly).GetValue(o)
    End Function
End Class
