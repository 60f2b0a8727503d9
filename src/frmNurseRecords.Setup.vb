' A nurse-records user control whose constructors lay out its panels by an option index and
' restore the saved repeat-option choice. Environment_Setting then receives the login user,
' signing settings, shift source and patient visit data. It resets the control through mCancel and
' stores the visit in a fresh CurrentRecord. It then shows either the full entry layout or the
' history-only layout built by OnlyHistorySetting. FormLoadChk, which the Load event sets, keeps
' the option handlers from saving while the constructor is still setting the checkboxes.
Imports cspModCommon.modCommon
Imports cspModComSpread
Imports cspVarSetup
Imports DevExpressLib.ComboBoxEditL.Extensions
Imports System.ComponentModel

Partial Public Class frmNurseRecords
    Inherits System.Windows.Forms.UserControl

    Public WithEvents Panel1 As System.Windows.Forms.Panel
    Public WithEvents tabSubMenu As DevComponents.DotNetBar.SuperTabStrip

    '작성자 콤보박스에 추가할 때 필요한 변수들
    Public EditExists As Boolean = False
    Private _ContextMenuDisplay As Boolean = True
    Private HisYmdClicked As Boolean = False
    Private HistoryKeywordSearched As Boolean = False
    '칼덱스 프로그램 작성
    Private kardexLoad As Boolean = False

    Public Property ContextMenuDisplay() As Boolean
        Get
            Return _ContextMenuDisplay
        End Get
        Set(ByVal Value As Boolean)
            _ContextMenuDisplay = Value
        End Set
    End Property

    '20121027
    Private ReadOnly Property GetTime As Date
        Get
            ' A time of exactly midnight is treated as no fixed time, so the current hour and
            ' minute are used instead. For example, if the field holds 12:00 AM at 14:35, the
            ' result is 14:35; any other value is returned unchanged.
            Return If(dtiFixHm.Value = #12:00:00 AM#, Format(Now, "HH:mm"), dtiFixHm.Value)
        End Get
    End Property

    '20121129
    Private ReadOnly Property PgName As String
        Get
            Try
                ' The null-conditional returns Nothing when Public_Main is Nothing, and the Catch
                ' turns any exception from the access into an empty string.
                Return Public_Main?.PGNAME
            Catch
                Return ""
            End Try
        End Get
    End Property

    '그리드 row 를 지울때 필요한 것들
    Private Sub nsDRGRecordClear(ByRef ndR As nsDRGRecord)
        ' Because the parameter is ByRef, the caller's variable is replaced with a new record, and
        ' its Chk and Dc flags both start as "0".
        ndR = New nsDRGRecord
        ndR.Chk = "0"
        ndR.Dc = "0"
    End Sub

    '작성자 콤보박스에 추가하기 
    Private Sub AddComboBoxOfNurse()
        ' The current selection is captured before the list is cleared so that it can be
        ' reselected after the rebuild.
        Dim nowNurse As String = cmbWriter.GetValue
        cmbWriter.Properties.Items.Clear()
        Dim ls As List(Of Member) = Member.GetNurses()
        ' The empty key is placed first as the "all writers" choice, and the login user follows
        ' it.
        cmbWriter.AddItem("", "전체")
        cmbWriter.AddItem(CurrentUser.ID, String.Format("{0} / {1} (Login)", CurrentUser.Name, CurrentUser.ID))
        For Each I As Member In ls
            ' The login user is skipped here because it was already added with the "(Login)"
            ' suffix, which avoids a duplicate key.
            If I.Id <> CurrentUser.ID Then cmbWriter.AddItem(I.Id, String.Format("{0} / {1}", I.Name, I.Id))
        Next

        ' The selection is restored only when one existed; an empty previous value leaves the
        ' combo as AddItem left it.
        If nowNurse <> "" Then cmbWriter.SetValue(nowNurse)
    End Sub

    Public Sub New()
        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()
        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.
        If LicenseManager.UsageMode <> LicenseUsageMode.Designtime Then
            modComSpread.SpreadSetCursor(Me)
            tabSubMenu.SelectedTabIndex = 0
            ' Val of the first character of GanhoGubun selects the layout. A leading "1" gives
            ' layout 1, while a non-numeric or empty value gives 0.
            Call SetDisplay(Val(Strings.Left(WSREC.GanhoGubun, 1)))
            With sprNeyong1.Sheets(0)
                .RowCount = 0
                ' Setting the row count to 0 and then to 100 drops any existing rows and leaves
                ' 100 blank rows.
                .RowCount = 100
            End With
            sprNeyong1.ImeMode = System.Windows.Forms.ImeMode.Hangul
            '2020-09-09
            TxtSelectALL(mtxtPastYmd)
            Call SettingLoad()
            ' Unlike the overload below, this constructor also applies the history-only layout
            ' right away.
            Call OnlyHistorySetting()
        End If
    End Sub

    Public Sub New(Optional ByVal OptionIdx As Integer = 0)
        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()
        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.
        If LicenseManager.UsageMode <> LicenseUsageMode.Designtime Then
            ' OptionIndex is assigned here and again inside SetDisplay with the same value.
            OptionIndex = OptionIdx
            modComSpread.SpreadSetCursor(Me)
            tabSubMenu.SelectedTabIndex = 0
            Call SetDisplay(OptionIdx)
            With sprNeyong1.Sheets(0)
                .RowCount = 0
                .RowCount = 100
            End With
            sprNeyong1.ImeMode = System.Windows.Forms.ImeMode.Hangul
            '2020-09-09
            TxtSelectALL(mtxtPastYmd)
            Call SettingLoad()
        End If
    End Sub

    ''' <summary>
    ''' Case 0 reparents the grid, the top panel, the past-date panel and the tab strip into
    ''' pnlSetting1, while case 1 moves only the past-date panel into pnlSetting2. Any other value
    ''' changes no panels, and the column rule at the end applies in every case.
    ''' </summary>
    Public Sub SetDisplay(ByVal optionIndex As Integer)
        Me.OptionIndex = optionIndex

        Select Case optionIndex
            Case 0
                pnlSetting1.Visible = True
                pnlSetting1.Dock = DockStyle.Fill
                pnlSetting2.Visible = False
                pnlSetting1.Controls.Add(sprNurseRecord)
                '2020-10-07
                pnlSetting1.Controls.Add(pnlTop)
                '2020-09-07
                pnlSetting1.Controls.Add(pnlPastYmd)
                pnlSetting1.Controls.Add(tabSubMenu)
                '2020-10-07
                pnlPastYmd.Visible = False
                '20121026 Multi_Order
                sprNurseRecord.Sheets(0).Columns("중요").Visible = False        '전체처방
                sprNurseRecord.Sheets(0).Columns("nsAuto").Visible = False      '전체처방
                sprNurseRecord.Sheets(1).Columns("중요").Visible = False        '최초처방
                sprNurseRecord.Sheets(1).Columns("nsAuto").Visible = False      '최초처방
                sprNurseRecord.Sheets(1).Columns("작성일자").Visible = False     '최초처방
            Case 1
                pnlSetting1.Visible = False
                pnlSetting2.Controls.Add(pnlPastYmd)
                pnlSetting2.Dock = DockStyle.Fill
                pnlSetting2.Visible = True
        End Select

        '20121105
        If cspModCommon.BaseListData.병동.과거력최초작성일시표시안함 Then
            sprNurseRecord.Sheets(1).Columns("최초작성일시").Visible = False
            sprNurseRecord1.Sheets(0).Columns("최초작성일시").Visible = False
        End If
    End Sub

    Private Sub SettingLoad()
        Dim GR As New My.MySettings
        ' A saved value starting with "1" selects optRepeat2; anything else, including an empty
        ' setting, selects optRepeat1.
        If Strings.Left(GR.NurseRecords_Setting, 1) = "1" Then
            optRepeat2.Checked = True
        Else
            optRepeat1.Checked = True
        End If
    End Sub

    Private Sub SettingSave()
        Dim GR As New My.MySettings
        Dim strTime As String = ""

        ' This is the reverse of the SettingLoad mapping, so the two stay symmetric: optRepeat2 is
        ' stored as "1" and otherwise "0".
        If optRepeat2.Checked Then
            strTime = "1"
        Else
            strTime = "0"
        End If

        GR.NurseRecords_Setting = strTime
        GR.Save()
    End Sub

    Private Sub optRepeat1_CheckedChanged(sender As Object, e As EventArgs) Handles optRepeat2.CheckedChanged, optRepeat1.CheckedChanged
        ' The handler returns unless the sender has focus and Load has run. That way, the Checked
        ' assignments SettingLoad makes during construction are not written back.
        If CType(sender, DevComponents.DotNetBar.Controls.CheckBoxX).Focused = False Or FormLoadChk = False Then Exit Sub
        Call SettingSave()
    End Sub

    Private Sub frmNurseRecords_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FormLoadChk = True
    End Sub

    Private ReadOnly Property nShift As String
        Get
            ' For the three combo types the result is the first character of the displayed text;
            ' any other object is returned as it is, converted to String, and Nothing yields "".
            If nShiftObject IsNot Nothing Then
                If TypeOf nShiftObject Is ComboBox Then
                    Return Strings.Left(CType(nShiftObject, ComboBox).Text, 1)
                ElseIf TypeOf nShiftObject Is DevComponents.DotNetBar.Controls.ComboBoxEx Then
                    Return Strings.Left(CType(nShiftObject, DevComponents.DotNetBar.Controls.ComboBoxEx).Text, 1)
                ElseIf TypeOf nShiftObject Is DevComponents.DotNetBar.ComboBoxItem Then
                    Return Strings.Left(CType(nShiftObject, DevComponents.DotNetBar.ComboBoxItem).Text, 1)
                Else
                    Return nShiftObject
                End If
            Else
                Return ""
            End If
        End Get
    End Property

    Public Overloads Sub Environment_Setting(
            ByVal onlyHistory As Boolean,
            ByVal tUsrR As clsVarSetup.userRecord,
            ByVal tEMRSIGN As Integer,  '전자인증 사용유무 20120904
            ByVal tEMRSignFile As String, '전자인증 작성자 DB 파일명 사번으로 변환
            ByVal tEMRSignAuto As String, '전자인증파일 디비에서 사번을 이름으로 변환 
            ByVal nShiftObj As Object,
            ByVal Saup As String, '사업자번호
            ByVal Weibgu As String, '외래구분
            ByVal Chart As String, '챠트번호
            ByVal Suname As String, '수진자성명     
            ByVal Yuhyung As String, '유형
            ByVal Ymd As String, '내원일자
            ByVal Jinchal As String, '진찰의사
            ByVal Sex As String, '성별
            ByVal Nai As String,      '나이
            ByVal Ibymd As String, '입원일자
            ByVal Teymd As String, '퇴원일자
            ByVal bsCode As String, '작성과목
            ByVal Jumin As String
            )
        ' This overload forwards every argument unchanged and passes Nothing for the frmJdIb form.
        Environment_Setting(onlyHistory, tUsrR, tEMRSIGN, tEMRSignFile, tEMRSignAuto, nShiftObj,
                    Saup,
                    Weibgu,
                    Chart,
                    Suname,
                    Yuhyung,
                    Ymd,
                    Jinchal,
                    Sex,
                    Nai,
                    Ibymd,
                    Teymd, bsCode, Jumin, Nothing)
    End Sub

    Public Overloads Sub Environment_Setting(
            ByVal onlyHistory As Boolean,
            ByVal tUsrR As clsVarSetup.userRecord,
            ByVal tEMRSIGN As Integer,  '전자인증 사용유무 20120904
            ByVal tEMRSignFile As String, '전자인증 작성자 DB 파일명 사번으로 변환
            ByVal tEMRSignAuto As String, '전자인증파일 디비에서 사번을 이름으로 변환 
            ByVal nShiftObj As Object,
            ByVal Saup As String, '사업자번호
            ByVal Weibgu As String, '외래구분
            ByVal Chart As String, '챠트번호
            ByVal Suname As String, '수진자성명     
            ByVal Yuhyung As String, '유형
            ByVal Ymd As String, '내원일자
            ByVal Jinchal As String, '진찰의사
            ByVal Sex As String, '성별
            ByVal Nai As String,      '나이
            ByVal Ibymd As String, '입원일자
            ByVal Teymd As String, '퇴원일자
            ByVal bsCode As String, '작성과목
            ByVal Jumin As String,
            ByVal frmJdIb As JdIbForm
            )

        ' The control is reset before any of the new user or patient context replaces the old
        ' state.
        Call mCancel(True)

        CurrentUser = tUsrR
        EMRSIGN = tEMRSIGN
        EMRSignFile = tEMRSignFile
        EMRSignAuto = tEMRSignAuto
        nShiftObject = nShiftObj
        ' A new record is built on every call so that no field from the previous patient survives.
        CurrentRecord = New GanhoRecord
        With CurrentRecord
            .Saup = Saup
            .Weibgu = Weibgu
            .Chart = Chart
            .Suname = Suname
            .Yuhyung = Yuhyung
            .Ymd = Ymd
            .Jinchal = Jinchal
            .Sex = Sex
            .Nai = Nai

            .Ibymd = Ibymd
            .Teymd = Teymd

            .bsCode = bsCode
            .Jumin = Jumin
        End With
        Me.frmJdIb = frmJdIb

        ' Weibgu "1" labels the button as inpatient, and every other value labels it as
        ' outpatient.
        btnWeHistory1.Text = If(Weibgu = "1", "(입원)", "(외래)")

        ' Layout is suspended while the visibility of several panels changes and is resumed once
        ' at the end.
        Me.SuspendLayout()

        If onlyHistory = True Then
            isOnlyHistory = True
            OnlyHistorySetting()
        Else
            ' The full layout switches back on the panels, splitter, tabs and both sheets that
            ' OnlyHistorySetting may have hidden on an earlier call.
            pnlDataSet1.Visible = True
            Splitter1.Visible = True
            tabSubMenu.Visible = True
            sprNurseRecord.Sheets(0).Visible = True
            sprNurseRecord.Sheets(1).Visible = True
        End If

        sprNurseRecord.EditMode = False
        Call VisibleControls()
        Me.ResumeLayout()

    End Sub

    ''' <summary>
    ''' The past-date panel is shown only when no kardex is loaded and layout 0 is active; otherwise
    ''' Splitter2 is hidden. The entry controls are then hidden, which leaves sheet 1 as the only
    ''' visible grid sheet.
    ''' </summary>
    Friend Sub OnlyHistorySetting()
        '20200921 no history picture who
        If kardexLoad = False AndAlso OptionIndex = 0 Then
            pnlPastYmd.Visible = True
        Else
            Splitter2.Visible = False
        End If

        tabSubMenu.Visible = False
        sprNurseRecord.Sheets(0).Visible = False
        sprNurseRecord.Sheets(1).Visible = True
        pnlDataSet1.Visible = False
        Splitter1.Visible = False
        pnlTop.Visible = False
    End Sub


End Class
