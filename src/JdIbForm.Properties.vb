' Partial class holding the state, derived mode flags and constructor of a patient-list user
' control built around the sprList spread. Most properties read the shared Public_Main object and
' modCommon settings on every access, so they reflect the current screen and setup rather than a
' cached value. The constructor builds the designer components first, then two timers, header
' styling for every sheet, lookup data and column widths. Finally it wires spread events so chart
' info is redrawn on scroll, row height or size changes, and cell clicks go to a holder bound to
' this control.
Imports ComPublic.Extensions
Imports ComPublic.SpreadXExtensionMethods
Imports ComPublic.SQL
Imports System.IO
Imports cspModCommon
Imports cspModComSpread
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Partial Public Class JdIbForm
    Inherits UserControl
    Implements IByEntrySettingsObserver
    Implements IPatientListView

    Private FormLoadChk As Boolean = False
    Public DBNAME As String = ""
    Public JITEM As String = ""  ''메인에서 전달
    Public JRTABLE As String = ""
    Public JYTABLE As String = ""
    Public NewBs As Boolean = False '리뉴얼 문진표 사용
    Public Property UseWereSoundAlert As Boolean = False
    Private WithEvents Timer1 As Timer
    Private WithEvents TimerStay As Timer


    Public Property PubSetting As PublicMainSettings Implements IByEntrySettingsObserver.PubSetting
    Private ReadOnly Property JinState As JinryoState
        Get
            Dim res As JinryoState = JinryoState.진료
            ' The selected tab's Tag text, trimmed, is parsed by enum name or numeric value; the
            ' Boolean result of TryParse is ignored.
            System.Enum.TryParse(Trim(Tab_Main.SelectedTab.Tag), res)
            Return res
        End Get
    End Property

    Private ReadOnly Property PublicMain As IPublicMain
        Get
            Return CType(Public_Main, IPublicMain)
        End Get
    End Property
    Private ReadOnly Property WeibguCode As String Implements IPatientListView.ClinicDistrict
        Get
            Return CStr(Public_Main.Weibgu)
        End Get
    End Property

    ReadOnly Property IsJinryo As Boolean
        Get
            ' True when the program name ends in "진료실", or when NonYn is False and the name ends
            ' in "수납등록".
            Return Strings.Right(PgName, 3) = "진료실" OrElse (Not modCommon.WSREC.NonYn AndAlso Strings.Right(PgName, 4) = "수납등록")
        End Get
    End Property

    Private ReadOnly Property UseOptometry As Boolean
        Get
            ' Only the exact text "1" turns optometry on.
            Return modCommon.WSREC.JuyoKwamok = "1"
        End Get
    End Property

    Private ReadOnly Property IsSunap As Boolean
        Get
            ' Uses non-short-circuit And, so both operands are always evaluated; true only when
            ' JINSU is False and NonYn is True.
            Return Public_Main.JINSU = False And modCommon.WSREC.NonYn
        End Get
    End Property


    Public ReadOnly Property PgName As String Implements IPatientListView.PgName
        Get
            Return Trim(Public_Main.PGNAME)
        End Get
    End Property


    Private ReadOnly Property CurrentUser As cspVarSetup.clsVarSetup.userRecord
        Get
            Dim o = Public_Main.mUsrR
            If o Is Nothing Then
                Return Nothing
            Else
                ' A non-Nothing value of any other type makes DirectCast throw
                ' InvalidCastException.
                Return DirectCast(o, cspVarSetup.clsVarSetup.userRecord)
            End If
        End Get
    End Property

    Private ReadOnly Property YmdSeek(ByVal Ymd As String) As String
        Get
            ' The date is checked after reformatting, e.g. "12345678" becomes "1234-56-78", which
            ' is not a date, so the result is "". Non-numeric text gives Val 0, "0000-00-00", also
            ' "".
            Dim strQ As String = Format(Val(Ymd), "0000-00-00")
            If IsDate(strQ) Then
                Return strQ
            Else
                Return ""
            End If
        End Get
    End Property

    Private Sub SetBsCodeColumnsWidth()
        ' Values 0 or below skip the loop, and only 2, 3 and 4 change the width; any other
        ' positive value leaves it as designed. Sheets without a "병실" column are skipped.
        If modCommon.BaseListR.bsCodeDisp > 0 Then
            For Each cm As SheetView In sprList.Sheets
                Dim col As Column = cm.Columns("병실")
                If col IsNot Nothing Then
                    Select Case modCommon.BaseListR.bsCodeDisp
                        Case 2 : col.Width = 70
                        Case 3 : col.Width = 75
                        Case 4 : col.Width = 95
                    End Select
                End If
            Next
        End If
    End Sub
    Public Sub New()
        ' Created before InitializeComponent and given this control as owner; its click method is
        ' attached to sprList at the end of the constructor.
        Dim clickHolder As New ClickHandlerHolder(Nothing)
        clickHolder.OwnerForm = Me

        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()

        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.
        Tab_Main.SelectedTabIndex = 0
        ' Passing components makes the timers disposed with the control. Assigning to WithEvents
        ' fields connects their Handles clauses; intervals are 10 and 5 seconds.
        Timer1 = New Timer(components) With {.Interval = 10000}
        TimerStay = New Timer(components) With {.Interval = 5000}
        sprList.TabStripPolicy = TabStripPolicy.Always
        modComSpread.SpreadSetCursor(Me)
        DicGongsang = modDataSeek.GetDic_Gongsang
        With sprList
            For i As Integer = 0 To .Sheets.Count - 1
                With .Sheets(i)
                    ' Every sheet starts empty; rows are added later.
                    .RowCount = 0
                    '아래줄 시작-----------------------------------------------
                    .ColumnHeader.Cells(1, 0, 1, .ColumnCount - 1).HorizontalAlignment = CellHorizontalAlignment.Left
                    ' Header row 0 gets a bevel with only the top line drawn; row 1 gets the full
                    ' border and violet text.
                    .ColumnHeader.Cells(1, 0, 1, .ColumnCount - 1).VerticalAlignment = CellVerticalAlignment.Top
                    .ColumnHeader.Cells(0, 0, 0, .ColumnCount - 1).Border = New FarPoint.Win.BevelBorder(BevelBorderType.Lowered, SystemColors.ControlLightLight, Color.FromArgb(150, 190, 255), 1, False, False, False, True) '상단 라인 있음
                    .ColumnHeader.Cells(1, 0, 1, .ColumnCount - 1).Border = New FarPoint.Win.BevelBorder(BevelBorderType.Lowered, SystemColors.ControlLightLight, Color.FromArgb(150, 190, 255), 1)
                    .ColumnHeader.Cells(1, 0, 1, .ColumnCount - 1).ForeColor = Color.BlueViolet
                    For j As Integer = 0 To .ColumnCount - 1
                        ' Runs after the row-wide alignment above so checkbox headers end up
                        ' centred instead of left/top.
                        If TypeOf .Columns(j).CellType Is FarPoint.Win.Spread.CellType.CheckBoxCellType Then
                            .ColumnHeader.Cells(1, j).Tag = "chk"
                            .ColumnHeader.Cells(1, j).HorizontalAlignment = CellHorizontalAlignment.Center
                            .ColumnHeader.Cells(1, j).VerticalAlignment = CellVerticalAlignment.Center
                        End If
                    Next
                End With
            Next
        End With
        SafeBarcode = modCommon.clientSetupRead("0002", "151")
        ' Must follow InitializeComponent, since it looks up columns on sprList's sheets.
        SetBsCodeColumnsWidth()
        _saupRecords = modPublic.SetSaupRecord()
        AddHandler sprList.TopChange, New TopChangeEventHandler(Sub(s, e)
                                                                    ' A scroll back to row 0 does not redraw chart info;
                                                                    ' every handled event creates a fresh service
                                                                    ' instance.
                                                                    If e.NewTop > 0 Then
                                                                        DisplayChartInfoService.Create(Me).Display()
                                                                    End If
                                                                End Sub)
        AddHandler sprList.RowHeightChanged, New RowHeightChangedEventHandler(Sub(s, e)
                                                                                  DisplayChartInfoService.Create(Me).Display()
                                                                              End Sub)
        AddHandler sprList.SizeChanged, New EventHandler(Sub(s, e)
                                                             DisplayChartInfoService.Create(Me).Display()
                                                         End Sub)
        AddHandler sprList.CellClick, AddressOf clickHolder.OnSpreadCellClick


    End Sub


End Class
