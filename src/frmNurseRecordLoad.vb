''' <summary>
''' Hosts a frmNurseRecords control that fills the body panel and drives it with patient data and a
''' history mode, where OptionIdx picks History or History1. Patient data reaches it in one of two
''' ways. The caller can set the Friend fields before the form is shown, in which case Load builds
''' the label and Shown configures the control and loads history. Or the caller can call LoadData
''' with a PatientDataForGan. The form registers itself with the NurseRecordLink singleton when it
''' is built and unregisters when it is disposed. The important checkbox reloads the history with or
''' without the filter flag.
''' </summary>
Public Class frmNurseRecordLoad
    Implements cspModCommon.INurseRecordListener

    Dim frmNurseRecords As frmNurseRecords

    ''' <summary>
    ''' The Friend fields are read only by the Load and Shown handlers, so they must be set before
    ''' the form is shown.
    ''' </summary>
    Friend mUsrR As cspVarSetup.clsVarSetup.userRecord
    Friend Saup As String
    Friend Weibgu As String
    Friend Chart As String
    Friend Suname As String
    Friend Yuhyung As String
    Friend Ymd As String
    Friend Jinchal As String
    Friend Ibymd As String
    Dim OptionIdx As Integer

    ''' <summary>
    ''' Handed to the child control as its spread0 in both LoadData and Shown, so it should be
    ''' assigned before either runs.
    ''' </summary>
    Public Spread0 As FarPoint.Win.Spread.SheetView

    Sub New(OptionIdx As Integer, Optional pData As cspCalculateStructure.clsCalculateStructure.PatientDataForGan = Nothing)

        InitializeComponent()

        Me.OptionIdx = OptionIdx

        cspModCommon.NurseRecordLink.Instance.AddListener(Me)

        ' This pairs with AddListener above, so the singleton drops this form once it is disposed.
        AddHandler Me.Disposed, Sub() UnregisterListener()

        frmNurseRecords = New frmNurseRecords(OptionIdx) With {
            .Dock = DockStyle.Fill
        }

        pnlBody.Controls.Add(frmNurseRecords)

        ' The important filter is offered only when Weibgu is "1".
        If pData.Weibgu = "1" Then
            chkImportant.Visible = True
        Else
            chkImportant.Visible = False
        End If

        '고객 이벤트 등록
        AddHandler frmNurseRecords.PanelClicked, AddressOf ChkImportantClicked

    End Sub

    Private Sub ChkImportantClicked()
        chkImportant.Checked = False
    End Sub

    Public Sub LoadData(pData As cspCalculateStructure.clsCalculateStructure.PatientDataForGan)
        frmNurseRecords.spread0 = Spread0

        ' The box is unchecked before reloading, so a new patient always starts without the
        ' filter.
        chkImportant.Checked = False
        If Spread0 Is Nothing Then
            ' With no spread attached, Weibgu is forced to "2" before the values reach
            ' Environment_Setting.
            pData.Weibgu = "2"
        End If

        frmNurseRecords.Environment_Setting(True, mUsrR, 0, Nothing, Nothing, Nothing, pData.Saup, pData.Weibgu, pData.Chart, pData.Suname, pData.Yuhyung, pData.Ymd, pData.Jinchal, Nothing, Nothing, pData.Ibymd, Nothing, Nothing, Nothing)

        Me.lblInfo.AutoSize = True
        ' Val turns the admission text into a number, and the format string puts hyphens after the
        ' fourth and sixth digits, so 12345678 becomes "1234-56-78".
        Me.lblInfo.Text = "이름: " & pData.Suname & "(" & pData.Chart & ")" & If(pData.Ibymd <> "", "   최초입원일자: " & Format(Val(pData.Ibymd), "0000-00-00"), "")

        ' The date is kept so the important-only filter reloads this patient's history too.
        Me.Ymd = pData.Ymd
        Select Case OptionIdx
            Case 0
                frmNurseRecords.History(Me.Ymd, False, False)
            Case 1
                frmNurseRecords.History1(Me.Ymd, False, False, False)
        End Select
    End Sub

    Private Sub frmNurseRecordLoad_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        frmNurseRecords.spread0 = Spread0
        ' These values come from the Friend fields, not from any PatientDataForGan passed to
        ' LoadData.
        frmNurseRecords.Environment_Setting(True, mUsrR, 0, Nothing, Nothing, Nothing, Saup, Weibgu, Chart, Suname, Yuhyung, Ymd, Jinchal, Nothing, Nothing, Ibymd, Nothing, Nothing, Nothing)
        frmNurseRecords.ImportantChk = chkImportant.Checked

        ' A Weibgu of "1" selects the inpatient title and shows the notice. Any other value
        ' selects the outpatient title.
        If Weibgu = "1" Then
            lblNotice.Visible = True
            Me.pnlTop.Text = "(입원)간호기록조회"
        Else
            lblNotice.Visible = False
            Me.pnlTop.Text = "(외래)간호기록조회"
        End If

        Select Case OptionIdx
            Case 0
                frmNurseRecords.History(Me.Ymd, False, False)
            Case 1
                frmNurseRecords.History1(Me.Ymd, False, False, False)
        End Select
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub frmNurseRecordLoad_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.lblInfo.AutoSize = True
        Me.lblInfo.Text = "이름: " & Suname & "(" & Chart & ")" & If(Ibymd <> "", "   최초입원일자: " & Format(Val(Ibymd), "0000-00-00"), "")
    End Sub

    Private Sub chkImportant_CheckedChanged(sender As Object, e As EventArgs) Handles chkImportant.CheckedChanged
        ' The flag is pushed to the child before reloading, and the last History or History1
        ' argument then matches the checkbox state.
        frmNurseRecords.ImportantChk = chkImportant.Checked

        If chkImportant.Checked Then
            Select Case OptionIdx
                Case 0
                    frmNurseRecords.History(Me.Ymd, False, True)
                Case 1
                    frmNurseRecords.History1(Me.Ymd, False, False, True)
            End Select
        Else
            Select Case OptionIdx
                Case 0
                    frmNurseRecords.History(Me.Ymd, False, False)
                Case 1
                    frmNurseRecords.History1(Me.Ymd, False, False, False)
            End Select
        End If

    End Sub

    Private Sub UnregisterListener()
        cspModCommon.NurseRecordLink.Instance.RemoveListener(Me)
    End Sub
End Class
