' Sets up a results-list form when it opens and runs a search for whichever tab is selected. Load
' moves the form to the top-left corner, sets both date pickers to today, selects the first tab
' and then calls Environment_Setting. Environment_Setting fills the doctor and ward combos and
' titles the form by visit type. ResultList checks the JiwonRusrR query right, reads two-digit
' codes from the combo text and validates the dates. It then disables the buttons, runs one of
' four query routines chosen by tab index, and enables the buttons again.
Imports cspModCommon.modCommon
Imports cspModComSpread.modComSpread

Imports FarPoint.Win.Spread
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports DevComponents
Imports DevComponents.DotNetBar
Imports DevComponents.Editors
Imports DevComponents.Editors.DateTimeAdv

Partial Public Class frmJiwonResultList
    Inherits DevComponents.DotNetBar.OfficeForm

    Public WithEvents dt_Symd As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Public WithEvents EndDate As DevComponents.Editors.DateTimeAdv.DateTimeInput

    Private Sub frmJiwonResultList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        SpreadSetCursor(Me)
        Me.DesktopLocation = New System.Drawing.Point(0, 0)

        dt_Symd.Value = DateTime.Now
        EndDate.Value = DateTime.Now

        tab_Main.SelectedTabIndex = 0

        Environment_Setting()

    End Sub

    Public Sub Environment_Setting()

        Dim sTitle As String


        Dim sDate As String

        sTitle = ""

        ' EndDate is the reference date for the doctor list, so Load must set it before this runs.
        sDate = Mtrim(EndDate.Text)

        Call DoctorComboset(Me.cmbJinchal, sDate, False)

        Call StationComboSet(Me.cmbByungDong)

        '병동은 콤보 선택 후 사용 안되도록...
        If Trim(JiwonRusrR.Bu) = "11" And Trim(JiwonRusrR.Jinchal) <> "00" Then

            ' Combo text is written as code, a space, then the name, so ResultList can read the
            ' code back from the first two characters.
            Me.cmbByungDong.Text = JiwonRusrR.Jinchal + " " + bsBaseNameSeek(CStr(1), JiwonRusrR.Jinchal)
            Me.cmbByungDong.Enabled = False

        End If

        '과별 진료의 셋팅
        If Trim(JiwonRusrR.Bu) = "06" And Trim(JiwonRusrR.Jinchal) <> "00" Then

            Me.cmbJinchal.Text = JiwonRusrR.Jinchal + " " + jinchalMyungSeek(JiwonRusrR.Jinchal, sDate, "")

        End If

        ' Any VisitType other than "2" becomes "1": "1" gives the inpatient title and "2" the
        ' outpatient title.
        If Trim(VisitType) <> "2" Then VisitType = "1"


        If Trim(VisitType) <> "1" Then
            sTitle = "외래"
        Else
            sTitle = "입원"
        End If

        Me.Text = "  ( " & sTitle & " )" & " 지원실 결과 리스트"

    End Sub

    Private Sub ResultList()

        Dim sJinchal As String = ""
        Dim sByungdong As String = ""
        Dim sSdate As String = ""
        Dim sEdate As String = ""
        Dim sStation As String = ""

        If Trim(JiwonRusrR.aSelect) <> "1" Then
            Msg(JiwonRusrR.Name & "님은 `조회`권한이 없습니다.!!" & vbCrLf + vbCrLf & "권한관리자에게 문의하세요.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If


        ' If the first two characters are not numeric, such as on empty combo text, the code falls
        ' back to "00".
        sJinchal = Strings.Left(Me.cmbJinchal.Text, 2)
        If IsNumeric(sJinchal) = False Then sJinchal = "00"

        '변수 설정
        sByungdong = Strings.Left(Me.cmbByungDong.Text, 2)

        If IsNumeric(sByungdong) = False Then
            sByungdong = "00"
        Else
            ' The station is looked up only for a nonzero ward code, so "00" leaves sStation
            ' empty.
            If Val(sByungdong) > 0 Then

                sStation = stationSeek(sByungdong)

            End If
        End If

        ' Both dates become fixed-width yyyyMMdd digit strings, so the string comparison below
        ' matches chronological order.
        sSdate = Format(dt_Symd.Value, "yyyyMMdd")
        sEdate = Format(EndDate.Value, "yyyyMMdd")

        If IsDate(Dtrim(sSdate)) = False Then
            Msg("시작일자 입력이 잘 못되었습니다.!!", MessageBoxButtons.OK, 1, "")
            Me.dt_Symd.Focus()
            Exit Sub
        End If

        If IsDate(Dtrim(sEdate)) = False Then
            Msg("종료일자 입력이 잘 못되었습니다.!!", MessageBoxButtons.OK, 1, "")
            Me.EndDate.Focus()
            Exit Sub
        End If

        If Trim(sSdate) > Trim(sEdate) Then
            Msg("시작일자가 종료일자보다 큽니다.!!", MessageBoxButtons.OK, 1, "")
            Me.EndDate.Focus()
            Exit Sub
        End If

        Call ButtonEnabled(False)

        '------------------------------------------------


        Select Case Me.tab_Main.SelectedTabIndex

            Case 0

                Call labInterface(sJinchal, sByungdong, sSdate, sEdate, sStation)

            Case 1

                Call xrayResult(sJinchal, sByungdong, sSdate, sEdate, sStation)

            Case 2

                Call pandokResult(sJinchal, sByungdong, sSdate, sEdate, sStation)

            Case 3

                Call bloodList(sJinchal, sByungdong, sSdate, sEdate, sStation)

        End Select

        Call ButtonEnabled(True)

        '------------------------------------------------
    End Sub

    ''' <summary>
    ''' Search, print and Excel export are enabled or disabled together, so no second request can
    ''' start while a query runs.
    ''' </summary>
    Private Sub ButtonEnabled(ByVal TF As Boolean)
        btn_mSearch.Enabled = TF
        btn_mPrint.Enabled = TF
        btn_mExcel.Enabled = TF
    End Sub

End Class
