' Sets up the treatment user control and handles loading, searching and saving for the current
' patient. The constructor resets the spread sheets and date pickers. Load then fills the shift
' and nurse lists. mSearch resets the nurse and start date from the patient and calls NTPLoad, and
' mSave calls NTPSave and re-runs mSearch. Public_Main must be assigned before Load, because
' nearly every step reads it late-bound.
Imports cspModCommon
Imports cspModComSpread

Partial Public Class frmTreatment
    Inherits System.Windows.Forms.UserControl

    Public WithEvents btnDelete As DevComponents.DotNetBar.ButtonX
    Public WithEvents btnSave As DevComponents.DotNetBar.ButtonX

    Public Public_Main As Object
    Public CurrentNursingRecord As NursingRecord = New NursingRecord

    ''' <summary>
    ''' Late-bound through Public_Main, so any use before Public_Main is assigned fails at run time.
    ''' </summary>
    Private ReadOnly Property CurrentPatient As Object
        Get
            Return Public_Main.Gan
        End Get
    End Property


    Public DBNAME As String = ""
    Public JITEM As String = ""
    Public JRTABLE As String = ""
    Public JYTABLE As String = ""

    ''' <summary>
    ''' Becomes True only after Environment_Setting has finished inside Load.
    ''' </summary>
    Private FormLoadChk As Boolean = False

    Public Sub New()

        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()

        ' InitializeComponent()를 호출한 다음 초기화 코드를 추가하세요.
        modComSpread.SpreadSetCursor(Me) 'For Dot Net Spread

        TreatmentSpread.ActiveSheetIndex = 0
        ' Sheet 0 starts with no rows, and sheet 1 starts with no columns and no visible column
        ' header.
        TreatmentSpread.Sheets(0).RowCount = 0
        TreatmentSpread.Sheets(1).ColumnCount = 0
        TreatmentSpread.Sheets(1).ColumnHeader.Visible = False
        dtiSymd.Value = Date.Now
        dtiEymd.Value = Date.Now

        chkGreen0 = MakeImage(6)
        chkGreen1 = MakeImage(7)
    End Sub


    Private Sub frmTreatment_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Environment_Setting()
        FormLoadChk = True
    End Sub


    Public Sub Environment_Setting()
        Dim dt As DataTable
        Dim strSQL As String = ""

        ' The save panel is shown only for the two PGNAME values tested here.
        pnlSave.Visible = If(Public_Main.PGNAME = "병동등록" Or Public_Main.PGNAME = "병동기록지", True, False)


        cmbShift.Items.Add("M Midnight")
        cmbShift.Items.Add("D Day")
        cmbShift.Items.Add("E Evening")
        cmbShift.Items.Add("N Night")
        cmbShift.Text = "D Day"

        strSQL = "SELECT user_id, user_name"
        strSQL &= " FROM member "
        strSQL &= " WHERE user_bu = '11' "
        ' The nurse list keeps only members with user_bu '11' whose user_jungji compares as a
        ' string on or after the patient's Ymd.
        strSQL &= "   AND user_jungji >= '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(CurrentPatient.Ymd & "") & "' "

        dt = modCommon.My_SELECT(DbConnection, strSQL, WSREC.DBDir)

        If dt.Rows.Count > 0 Then
            For I As Integer = 0 To dt.Rows.Count - 1
                cmbNurse.Items.Add(dt.Rows(I).Item("user_name"))
            Next
        End If

        cmbNurse.Text = Public_Main.mUsrR.Name

        dt = Nothing

        TreatmentSpread.ActiveSheetIndex = 0
    End Sub

    Public Sub mSearch()

        cmbNurse.Text = Public_Main.mUsrR.Name
        ' The number is formatted as 0000-00-00, splitting eight digits into 4-2-2 groups. If the
        ' result is not a valid date, the start date is left as it was.
        If IsDate(Format(Val(CurrentPatient.Ibymd), "0000-00-00")) = True Then
            dtiSymd.Value = Format(Val(CurrentPatient.Ibymd), "0000-00-00")
        End If

        NTPLoad()


    End Sub

    ''' <summary>
    ''' A non-numeric cell gives NotValue, so "abc" returns NotValue while "12.5" returns 12.5.
    ''' </summary>
    Private Function NumericV(ByVal myCell As FarPoint.Win.Spread.Cell,
                              ByVal NotValue As Decimal) As Decimal
        If IsNumeric(myCell.Value) = True Then
            NumericV = CDec(myCell.Value)
        Else
            NumericV = NotValue
        End If
    End Function

    Public Sub mSave()
        mSave(True)
    End Sub
    ''' <summary>
    ''' The patient check runs before the permission check. With ShowMsg False the same exits
    ''' happen, only silently.
    ''' </summary>
    Public Sub mSave(ByVal ShowMsg As Boolean)

        If Trim(CurrentPatient.Chart) = "" Then
            If ShowMsg Then Msg("선택된 환자가 없습니다.", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        ' Saving is allowed only when the trimmed aInsert equals "1".
        If Trim(Public_Main.mUsrR.aInsert) <> "1" Then
            If ShowMsg Then Msg(Public_Main.mUsrR.Name & "님은 `입력`권한이 없습니다.!!" & vbCrLf & vbCrLf & "권한관리자에게 문의하세요.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        If NTPSave() Then
            If ShowMsg Then DevComponents.DotNetBar.ToastNotification.Show(Me, "저장되었습니다.", DevComponents.DotNetBar.eToastPosition.MiddleCenter)
            ' The reload also resets the nurse and start date, just as a fresh search does.
            mSearch()
        End If
    End Sub
End Class
