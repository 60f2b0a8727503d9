' Reads the current user's doctor record for today, shows its two key fields in text boxes, and
' writes the edited values back to that same row. The constructor runs DataLoad at once, and
' btnSave_Click relies on the doctor fields DataLoad fills.
Imports cspModCommon
Imports cspVarSetup
Imports MySql.Data.MySqlClient

Public Class frm마약류의료쇼핑방지등록
    Private ReadOnly mUsrR As clsVarSetup.userRecord

    Public Sub New(mUsrR As clsVarSetup.userRecord)
        Me.InitializeComponent()
        Me.mUsrR = mUsrR
        DataLoad()
    End Sub

    Dim doctor As DoctorModel
    Public Sub DataLoad()
        ' Only today's row for the user's Jinchal value is selected, so keys saved on another day
        ' are not loaded.
        Dim _Date = Date.Now.ToString("yyyyMMdd")
        doctor = DoctorData.GetModel(
            "doctor_code, doctor_ymd, doctor_drugkey, doctor_drugenckey",
            DoctorData.GetWhereSql_InDoctor(
                _Date,
                mUsrR.Jinchal))
        txtKey.Text = doctor.drugKey
        txtEncKey.Text = doctor.drugEncKey

    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' An empty code means no doctor row was loaded, so nothing is written and the form stays
        ' open.
        If doctor.code = "" Then
            Return
        End If

        ' Nothing becomes an empty string, and each value is trimmed and escaped before it goes
        ' into the quoted SQL literal.
        Dim drugKey = MySqlHelper.EscapeString(If(txtKey.Text?.Trim(), ""))
        Dim drugEncKey = MySqlHelper.EscapeString(If(txtEncKey.Text?.Trim(), ""))
        Dim sql As String = $"
UPDATE doctor SET 
  doctor_drugkey = '{drugKey}'
, doctor_drugenckey = '{drugEncKey}'
WHERE doctor_code = '{doctor.code}'
AND doctor_ymd = '{doctor.ymd}'"

        modCommon.My_EXECUTE(modCommon.DbConnection, sql, modCommon.WSREC.DBDir)

        modCommon.Msg("저장되었습니다.", MessageBoxButtons.OK, 1, "")
        Me.Close()
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub lnk회원가입_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnk회원가입.LinkClicked
        ' Opens the sign-up page in a separate browser process while this form stays open.
        Process.Start("IExplore.exe", "https://data.nims.or.kr/mbr/join/view.do")
    End Sub
End Class
