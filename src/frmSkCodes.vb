' A user control that shows tabbed spread sheets of disease codes (상병) tied to the main form's
' current records. Construction resets every sheet to 100 empty rows and sets up columns. On load,
' Public_Main.PGNAME either locks the 상병내역 sheet or picks the SK table name ("sk" or "hsk"), then
' runs environment setup and sets FormLoadChk. After that, tab changes switch the visible sheet,
' and the re-admission menu handlers mark or unmark the selected rows through a shared helper.
Imports cspCalculateStructure
Imports cspCalculateStructure.clsCalculateStructure
Imports cspModComSpread
Imports cspModCommon
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmSkCodes
    Inherits System.Windows.Forms.UserControl

    Public WithEvents tabMain As DevComponents.DotNetBar.TabStrip
    Public WithEvents SkSpread As FarPoint.Win.Spread.FpSpread

    Public DBNAME As String = ""
    Public JITEM As String = ""
    Public SKTABLE As String = ""
    Public JRTABLE As String = ""
    Public JSTABLE As String = ""
    Private SkChange As Boolean = False

    ''' <summary>
    ''' Set only at the end of Load, so tab-change events raised before then, such as the
    ''' SelectedTabIndex = 0 in the constructor, neither switch sheets nor load messages.
    ''' </summary>
    Private FormLoadChk As Boolean = False
    Public KeyEnter_SelectDown As Boolean = False
    Private ReadOnly Property frmChamgo() As frmConsultation
        Get
            Return Public_Main.frmChamgo
        End Get
    End Property


    Private ReadOnly Property CurrentJrRecord As clsCalculateStructure.jrRecord
        Get
            Return CType(Public_Main.Jr, clsCalculateStructure.jrRecord)
        End Get
    End Property

    Private ReadOnly Property CurrentIttRecord As clsCalculateStructure.ittRecord
        Get
            Return CType(Public_Main.It, clsCalculateStructure.ittRecord)
        End Get
    End Property

    Private ReadOnly Property IsBatchOrder As Boolean
        Get
            Return Public_Main.Name = "frmBatchOrder"
        End Get
    End Property

    Private Sub SetReInBackColorToSpread(row As Integer, value As String)
        ' A value of "1" gives the 코드 cell the IbwonPatient colour, and any other value clears it
        ' to Color.Empty.
        Dim cell As Cell = modComSpread.CellX(SkSpread.Sheets("상병내역"), row, "코드")
        cell.BackColor = If(value = "1", ClickColor.IbwonPatient, Color.Empty)
    End Sub

    Private Sub SetReInToSpread(value As String)
        Dim sprSkCBSheet = SkSpread.Sheets("상병내역")
        Dim MultiSelections = modComSpread.GetSelectionRowList(sprSkCBSheet)
        For Each SelectedRow As Integer In MultiSelections
            Dim i_CurrentRow = SelectedRow
            Dim JSREC = GetJsRecord(i_CurrentRow, CurrentJrRecord, 0)
            ' Only rows whose record has a non-empty skCode are changed, so blank rows inside a
            ' multi-row selection keep their value and colour.
            If JSREC.skCode <> "" Then
                modComSpread.CellX(sprSkCBSheet, SelectedRow, "재입원").Value = value
                SetReInBackColorToSpread(SelectedRow, value)
            End If
        Next
    End Sub

    Private Sub 재입원등록_Click(sender As Object, e As EventArgs) Handles 재입원등록.Click
        SetReInToSpread("1")
    End Sub

    Private Sub 재입원등록취소_Click(sender As Object, e As EventArgs) Handles 재입원등록취소.Click
        SetReInToSpread("0")
    End Sub

    Public Sub New()
        ' 디자이너에서 이 호출이 필요합니다.
        InitializeComponent()
        modComSpread.SpreadSetCursor(Me)
        Me.tabMain.SelectedTabIndex = 0
        SkSpread.ActiveSheetIndex = 0
        For i As Integer = 0 To SkSpread.Sheets.Count - 1
            With SkSpread.Sheets(i)
                ' Setting RowCount to 0 before 100 drops any existing rows, so each sheet starts
                ' with exactly 100 empty rows.
                .RowCount = 0
                .RowCount = 100
            End With
        Next
        SpreadColumnSetting()
    End Sub
    ''' <summary>
    ''' Yuhyung "08" takes precedence and gives "5". Otherwise weibgu "1" gives "9" when itGubun is
    ''' "2", and every remaining case gives "1". For example, ("03", "1", "2") returns "9".
    ''' </summary>
    Private Shared Function GetResult(yuhyung As String, weibgu As String, itGubun As String) As String
        If yuhyung = "08" Then
            Return "5"
        End If

        If weibgu = "1" Then
            Return If(itGubun = "2", "9", "1")
        End If

        Return "1"
    End Function

    Private Shared Function GetKwamok(jr As jrRecord, kwamok As String, hanbang As Boolean) As String
        ' The kwamok is replaced by the looked-up 진찰 value when the setup flag is "M", or kwamok
        ' is blank or "00", or hanbang is set with a non-"M" flag and kwamok compares below "80"
        ' as text (for example "12").
        If UCase(modCommon.PatientSetupRecords(jr.Saup).kSetup10) = "M" Or Trim(kwamok) = "" Or Trim(kwamok) = "00" OrElse (UCase(modCommon.PatientSetupRecords(jr.Saup).kSetup10) <> "M" AndAlso hanbang = True AndAlso kwamok < "80") Then
            kwamok = JinchalKwamokSeek(jr.Jinchal, jr.Ymd)
        End If

        Return kwamok
    End Function
    ''' <summary>
    ''' Passes hanbang as False, so only the first three replacement conditions can apply.
    ''' </summary>
    Private Shared Function GetKwamok(jr As jrRecord, kwamok As String) As String
        Return GetKwamok(jr, kwamok, hanbang:=False)
    End Function

    Private Sub frmSkCodes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Select Case Public_Main.PGNAME
            Case "병동등록"
                With SkSpread.Sheets("상병내역")
                    .Columns(0, .ColumnCount - 1).Locked = True
                End With
                tabiKicho.Visible = False
            Case "진료실", "수납등록", "처방등록"
                SKTABLE = "sk"
                Me.tabMain.Visible = True
            Case "한방진료실", "한방수납등록", "한방처방등록"
                SKTABLE = "hsk"
                Me.tabMain.Visible = True
        End Select
        Environment_Setting()
        FormLoadChk = True

        With SkSpread.ActiveSheet
            ' Setting both indexes to -1 and clearing the selection leaves no active cell after
            ' load.
            .ActiveColumnIndex = -1
            .ActiveRowIndex = -1
            .ClearSelection()
        End With
    End Sub

    Private Sub tabMain_SelectedTabChanged(sender As Object, e As DevComponents.DotNetBar.TabStripTabChangedEventArgs) Handles tabMain.SelectedTabChanged
        If FormLoadChk = True Then
            SkSpread.ActiveSheetIndex = tabMain.SelectedTabIndex
            ' With an empty chart text box, selection is forced back to the first tab.
            If Public_Main.txt_chart.text = "" Then
                tabMain.SelectedTabIndex = 0
            End If
            Select Case tabMain.SelectedTabIndex
                ' Tab index 2 loads messages for the main form's JR record.
                Case 2
                    Call nMsgdisLoad(Public_Main.JR)
            End Select
        End If
    End Sub


End Class
