' Holds the shared fields, settings lookups and helpers for a prescription-entry user control.
' Most properties forward to the Public_Main object, so program name, database, table names and
' the Hanbang flag always reflect its current state. Flags derived from PGNAME suffixes and WSREC
' settings choose table names, day limits and whether data may be updated. GetAllJys turns the
' rows of the "진료내역" sheet into jyRecord values through YsRead. The constructor prepares checkbox
' images, the sheet selection mode, an F4 key mapping and the order-day checkbox before the
' control is used.
Imports ComPublic.Enum_Define
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports System.Text.RegularExpressions
Imports cspRefInterface
Imports cspCalculateStructure
Imports ComPubMain
Imports cspModCommon.modCommon
Imports cspModComSpread.modComSpread
Imports cspAI

Partial Public Class frmPrescriptions
    Inherits System.Windows.Forms.UserControl

    Implements IByEntrySettingsObserver
    Implements IHCheop

    Public WithEvents btnSave As DevComponents.DotNetBar.ButtonX
    Public WithEvents chkTewonYak As DevComponents.DotNetBar.Controls.CheckBoxX

    ''' <summary>
    ''' Ticks every 500 milliseconds, but a Windows Forms timer does not run until it is enabled.
    ''' </summary>
    Private WithEvents OrderTimer As New Timer With {.Interval = 500}

    Dim FormLoadChk As Boolean = False
    ''' <summary>
    ''' 계약관계자에서 설정사항 변경시 다른 폼에서 설정사항을 변경했음을 알리기위해 이변수를 True로 설정
    ''' </summary>
    Public NotSelf As Boolean = False

    Dim listJr_saved As New List(Of clsCalculateStructure.jrRecord)

    ''' <summary>
    ''' The lambdas mean PGNAME and Hanbang are read again on each call, so the recommender sees
    ''' their current values and not those at construction.
    ''' </summary>
    Private _diseaseRecommander As New cspAI.Contracts.DiseaseRecommander(Function() PGNAME, Function() Hanbang)

    Dim YsChange As Boolean = False
    Dim LeaveFocus As Boolean = False
    Dim UseBlink As Boolean = False
    Dim NewBs As Boolean = False
    ''' <summary>
    ''' The default matches the sheet name that GetAllJys reads.
    ''' </summary>
    Dim SelectSheetName As String = "진료내역"
    Dim AutoPickupCheck As Boolean = False
    Dim DCAuth As Boolean = False

    Private ReadOnly Property Is구병동 As Boolean
        Get
            ' True only when NewBs is False and PGNAME ends with "병동등록".
            Return Not NewBs AndAlso Strings.Right(PGNAME, 4) = "병동등록"
        End Get
    End Property

    Private ReadOnly Property Is진료실 As Boolean
        Get
            Return Strings.Right(PGNAME, 3) = "진료실"
        End Get
    End Property

    Private ReadOnly Property JyJiTable As String
        Get
            ' Returns the fixed name "ji" when Is입원수납별도생성 holds, and otherwise the program's
            ' JYTABLE.
            Return If(Is입원수납별도생성, "ji", JYTABLE)
        End Get
    End Property

    Private ReadOnly Property PublicMain As IPublicMain
        Get
            ' Public_Main is cast again on each access, and CType throws InvalidCastException if
            ' it does not implement the interface.
            Return CType(Public_Main, IPublicMain)
        End Get
    End Property

    Private ReadOnly Property IPublicNewJinchal As IPublicNewJinchal
        Get
            Return CType(Public_Main, IPublicNewJinchal)
        End Get
    End Property

    Property PubSetting As PublicMainSettings Implements IByEntrySettingsObserver.PubSetting

    Private ReadOnly Property CurrentRecord As clsCalculateStructure.jrRecord
        Get
            Return Public_Main.JR
        End Get
    End Property

    Private ReadOnly Property PGNAME As String
        Get
            Return Public_Main.PGNAME
        End Get
    End Property

    Private ReadOnly Property DBNAME As String
        Get
            Return Public_Main.DBNAME
        End Get
    End Property

    Private ReadOnly Property JITEM As String
        Get
            Return Public_Main.JITEM
        End Get
    End Property

    Private ReadOnly Property JRTABLE As String
        Get
            Return Public_Main.JRTABLE
        End Get
    End Property

    Private ReadOnly Property JYTABLE As String
        Get
            Return Public_Main.JYTABLE
        End Get
    End Property

    Private ReadOnly Property JCTABLE As String
        Get
            Return Public_Main.JCTABLE
        End Get
    End Property

    Private ReadOnly Property KBTABLE As String
        Get
            Return Public_Main.KBTABLE
        End Get
    End Property

    Private ReadOnly Property SYTABLE As String
        Get
            Return Public_Main.SYTABLE
        End Get
    End Property

    Private ReadOnly Property Hanbang As Boolean
        Get
            ' Goes through a string before CBool, so "True", "False" or numeric text convert, and
            ' any other text throws.
            Return CBool(CStr(Public_Main.Hanbang))
        End Get
    End Property

    Private Function IsOneJinchal(saup As String) As Boolean
        ' saup must be numeric text, because it is used as an index into PatientSetupRecords. The
        ' checks trim the values and ignore case, so " m " counts as "M" and gives False.
        Return UCase(Trim(PatientSetupRecords(CInt(saup)).kSetup10)) <> "M" AndAlso UCase(Trim(PatientSetupRecords(CInt(saup)).kSetup28)) <> "Y"
    End Function

    Private ReadOnly Property CanDataUpdate As Boolean
        Get
            Dim Gubn As String
            Gubn = Strings.Right(PGNAME, 4)
            ' And evaluates both sides. Updates are refused only when Setup4 is exactly "Y" and
            ' PGNAME ends with "처방등록".
            If WSREC.Setup4 = "Y" And Gubn = "처방등록" Then
                Return False
            Else
                Return True
            End If
        End Get
    End Property

    Public ReadOnly Property Is입원수납별도생성 As Boolean
        Get
            ' All three conditions must hold: program "수납등록", Weibgu "1" and Setup204 "Y".
            Return PGNAME = "수납등록" AndAlso Public_Main.Weibgu = "1" AndAlso WSREC.Setup204 = "Y"
        End Get
    End Property

    Private ReadOnly Property 투석오더사용여부 As Boolean
        Get
            Return BaseListR.투석실.투석오더사용여부
        End Get
    End Property

    Private Function CheckCoronaSk(js() As clsCalculateStructure.jsRecord) As Boolean
        ' The check applies only outside Hanbang, with Weibgu "2" and Jr1 "F". Every other case
        ' passes without asking.
        If Hanbang Then Return True
        If CurrentRecord.Weibgu <> "2" Then Return True
        If CurrentRecord.Jr1 <> "F" Then Return True
        ' Non-alphanumeric characters are removed and case is ignored, so "U07.1" becomes "U071"
        ' and matches.
        If Array.Exists(js, Function(x) String.Compare(Regex.Replace(x.skCode & "", "[^a-zA-Z0-9]", ""), "u071", True) = 0) Then Return True
        ' Only an explicit No blocks the caller. Yes, or any other result, lets it continue.
        Return Msg("원스톱 진료기관 통합진료 시에는 코로나 상병이 있어야 합니다.!!" & vbCrLf & vbCrLf & "그래도 계속 진행하시겠습니까?", MessageBoxButtons.YesNo, 2, "") <> DialogResult.No
    End Function

    Private Function GetAllJys(Optional func As Func(Of clsCalculateStructure.jyRecord, Boolean) = Nothing) As List(Of clsCalculateStructure.jyRecord)
        Dim sheet = PrescriptionSpread.Sheets("진료내역")
        Dim result As New List(Of clsCalculateStructure.jyRecord)
        ' Scans from row 0 up to the last row holding data. Rows whose 코드 and 명칭 are both blank
        ' after trimming are skipped.
        For Row = 0 To sheet.GetLastNonEmptyRow(NonEmptyItemFlag.Data)
            Dim cd = Trim(CellX(sheet, Row, "코드").Value)
            Dim nm = Trim(CellX(sheet, Row, "명칭").Value)
            If cd <> "" OrElse nm <> "" Then
                ' The array starts empty, so the code depends on YsRead filling at least one
                ' element before JYs(0) is read.
                Dim JYs(-1) As clsCalculateStructure.jyRecord
                YsRead(JYs, -1, Row, CurrentRecord.Ymd, False)
                ' With no filter every read row is kept. Otherwise only rows whose first record
                ' passes func are added.
                If func Is Nothing OrElse func(JYs(0)) Then
                    result.Add(JYs(0))
                End If
            End If
        Next

        Return result
    End Function

    Public Sub New()
        InitializeComponent()
        SpreadSetCursor(Me)
        MinusImage = modPublic.MakeImage(0)
        PlusImage = modPublic.MakeImage(1)
        ChkRed0 = My.Resources.chkRed_nonCheck
        ChkRed1 = My.Resources.chkRed_Check
        ChkYellow0 = modPublic.MakeImage(4)
        ChkYellow1 = modPublic.MakeImage(5)
        ChkGreen0 = modPublic.MakeImage(6)
        ChkGreen1 = modPublic.MakeImage(7)
        ChkGray1 = My.Resources.chkGray1
        ' Lets the first sheet hold several separate selected ranges.
        PrescriptionSpread.Sheets(0).SelectionPolicy = SelectionPolicy.MultiRange
        PrescriptionSpread.ActiveSheetIndex = 0
        SpreadClear()
        ActingColumnSet(optActing.Checked)
        Dim inputMap As InputMap = PrescriptionSpread.GetInputMap(InputMapMode.WhenFocused)
        Dim keystroke As New Keystroke(Keys.F4, Keys.None)
        ' While the spread has focus, F4 ends cell editing.
        inputMap.Put(keystroke, SpreadActions.StopEditing)
        Dim settings As New My.MySettings
        ' Restores the saved chkOrderDay user setting into the checkbox.
        If settings.chkOrderDay Then
            chkOrderDay.Checked = True
        Else
            chkOrderDay.Checked = False
        End If
    End Sub

    Private ReadOnly Property MaxDays(Optional isPrn As Boolean = False) As Integer
        Get
            ' A PRN day count is used only when isPrn is True.
            Dim prnDays As Integer = If(isPrn, BaseListR.진료실.PRN종료일수, 0)
            If prnDays <= 0 Then
                ' Without a positive PRN count, Setup103 is used when WeekChurbang is "Y" in any
                ' case and Setup103 is numeric. Otherwise the limit is 31.
                Return If(UCase(WSREC.WeekChurbang) = "Y" And IsNumeric(WSREC.Setup103), CInt(WSREC.Setup103), 31)
            Else
                ' Subtracts one, so a PRN count of 7 gives 6.
                Return prnDays - 1
            End If
        End Get
    End Property

    Private ReadOnly Property Tbl(TableName As String) As String
        Get
            ' In Hanbang mode the name gets an "h" prefix, so "jy" becomes "hjy". IIf returns
            ' Object, which is converted to String.
            Return IIf(Hanbang, "h" & TableName, TableName)
        End Get
    End Property

End Class
