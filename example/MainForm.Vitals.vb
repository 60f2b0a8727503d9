''' <summary>Opens the vital and nursing flowsheet screens the way the ward host does, on the admitted patient (Gan).</summary>
Partial Public Class MainForm
    Public Function OpenVitalsScreen(name As String) As Form
        LoadWardPatient()
        PGNAME = "병동기록지"
        ' Set after LoadWardPatient, which replaces Gan whole and would drop an age set earlier;
        ' the age is the visit's, as text.
        Gan.Nai = CStr(JR.Age)
        Select Case name
            Case "frmIOSheet"
                Dim io As New ComPublic.frmIOSheet
                ' PGNAME, set just above, reaches the screen as its last argument.
                io.Environment_Setting(mUsrR, Gan.Saup, Gan.Ymd, Gan.Chart, Gan.Suname, Gan.Yuhyung, Gan.Jinchal, Gan.Ibymd, Gan.bsCode, Gan.Nai, Gan.Sex, PGNAME)
                Dim f = Tools(Program.Docked(io), io)
                AddHandler f.Shown, Sub() io.mSearch()
                Return f
            Case "TprVitalsForm"
                Return Program.Docked(New ComPublic.TprVitalsForm With {.Public_Main = Me})
            Case "frmInsulinData"
                Dim ins As New ComPublic.frmInsulinData
                ' The signature setting is text; Val turns it into the number the screen takes, so
                ' the default "0" passes as 0.
                ins.FirstSetting(mUsrR, Gan.Saup, Gan.Chart, Gan.Ymd, Gan.Suname, Gan.Yuhyung, Gan.Jinchal, Gan.Ibymd, Gan.bsCode, Gan.Nai, Gan.Sex, CInt(Val(EMRSIGN)), EMRSignAuto, EMRSignFile)
                Dim f = Program.Docked(ins)
                ' The list loads once the window is shown.
                AddHandler f.Shown, Sub() ins.ListLoad()
                Return f
            Case "frmVital"
                Dim vt As New ComPublic.frmVital
                vt.Environment_Setting(mUsrR, CInt(Val(EMRSIGN)), EMRSignAuto, Gan.Saup, Gan.Ymd, Gan.Chart, Gan.Suname, Gan.Yuhyung, Gan.Jinchal, Gan.Ibymd, Gan.bsCode, Gan.Nai, Gan.Sex, PGNAME)
                Dim f = Tools(Program.Docked(vt), vt)
                AddHandler f.Shown, Sub() vt.mSearch()
                Return f
        End Select
        ' Any other name gives Nothing, which Main does not show.
        Return Nothing
    End Function
End Class
