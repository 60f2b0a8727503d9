' Shows a chart's progress notes of gubun 'T' in a FarPoint Spread sheet, with two sheet rows per
' note: a colored title row and a rich-text body row. ProgressRead clears the first sheet and
' calls the shared ProgressNoteDisplayToSpread. That method queries the progressnote table and
' stores its query context in the sheet's Tag. For open-ended loads it also hooks TopChangedEvent,
' so scrolling to the last row appends the next batch of up to 20 dates picked by
' GetYmdList_ProgressNote. FirstSetting and ClearData fill and reset the patient and user state,
' and the width properties keep the author column filling the rest of the control on resize.
Imports cspModCommon
Imports cspModComRecord
Imports cspModComSpread
Imports FarPoint.Win.Spread
Imports System.ComponentModel

Public Class frmTsProg
    ''' <summary>
    ''' Patient and visit state set through FirstSetting and reset by ClearData; the shown loading
    ''' code reads its parameters directly and not from this record.
    ''' </summary>
    Private ijR As InjukRecord
    Private UsrR As cspVarSetup.clsVarSetup.userRecord
    Public Public_Main As Object
    ''' <summary>
    ''' Holds the patient and visit values that FirstSetting copies in, one optional argument per
    ''' field.
    ''' </summary>
    Structure InjukRecord
        Dim saup As String
        Dim ymd As String
        Dim chart As String
        Dim suname As String
        Dim sex As String
        Dim age As String
        Dim weibgu As String
        Dim yuhyung As String
        Dim bsCode As String
        Dim emrSign As Integer
        Dim emrSignAuto As String
        Dim jinchal As String
        Dim pJinchal As String
        Dim opAuto As Integer
    End Structure
    ''' <summary>
    ''' One progress note row as read from the database; the title and body cells of the sheet each
    ''' keep a copy in their Tag.
    ''' </summary>
    Public Structure ProgressNoteRecord
        Dim Auto As Integer
        Dim Weibgu As String
        Dim Yuhyung As String
        Dim Ymd As String
        Dim Jinchal As String
        Dim Progress As String
        Dim Rtf As String
        Dim Dup As Integer
        Dim Time As String
        Dim Indate As String
        Dim Username As String
        Dim Etc3 As String  '잠정중요 표시
        Dim ProgName As String
    End Structure
    ''' <summary>
    ''' Replaces both records with fresh empty instances, which is the only shown way to blank
    ''' fields, since FirstSetting never overwrites with an empty value.
    ''' </summary>
    Public Sub ClearData()
        UsrR = New cspVarSetup.clsVarSetup.userRecord

        ijR = New InjukRecord
    End Sub
    ''' <summary>
    ''' Empties the rows only; the sheet Tag and any TopChange handler from the last load stay in
    ''' place.
    ''' </summary>
    Public Sub ProgressClear()
        sprTsProgressNote.Sheets(0).RowCount = 0
    End Sub
    ''' <summary>
    ''' Merges the arguments into the current state rather than replacing it. In Visual Basic a
    ''' string compared with Nothing also matches "", so an omitted or empty argument leaves the
    ''' existing field unchanged.
    ''' </summary>
    Public Sub FirstSetting(Optional mUsrR As cspVarSetup.clsVarSetup.userRecord = Nothing, Optional saup As String = Nothing, Optional ymd As String = Nothing, Optional chart As String = Nothing, Optional suname As String = Nothing, Optional sex As String = Nothing,
                            Optional age As String = Nothing, Optional weibgu As String = Nothing, Optional yuhyung As String = Nothing, Optional bsCode As String = Nothing, Optional emrSign As String = Nothing, Optional emrSignAuto As String = Nothing,
                            Optional jinchal As String = Nothing, Optional pJinchal As String = Nothing, Optional opAuto As String = Nothing)

        ' The user record is replaced only when the passed record has an ID set.
        If mUsrR.ID <> Nothing Then UsrR = mUsrR

        If saup <> Nothing Then ijR.saup = saup
        If ymd <> Nothing Then ijR.ymd = ymd
        If chart <> Nothing Then ijR.chart = chart
        If suname <> Nothing Then ijR.suname = suname
        If sex <> Nothing Then ijR.sex = sex
        If age <> Nothing Then ijR.age = age
        If weibgu <> Nothing Then ijR.weibgu = weibgu
        If yuhyung <> Nothing Then ijR.yuhyung = yuhyung
        If bsCode <> Nothing Then ijR.bsCode = bsCode
        ' emrSign and opAuto arrive as strings and are converted implicitly to the Integer fields.
        If emrSign <> Nothing Then ijR.emrSign = emrSign
        If emrSignAuto <> Nothing Then ijR.emrSignAuto = emrSignAuto
        If jinchal <> Nothing Then ijR.jinchal = jinchal
        If pJinchal <> Nothing Then ijR.pJinchal = pJinchal
        If opAuto <> Nothing Then ijR.opAuto = opAuto

    End Sub

    Public Sub New()

        ' 디자이너에서 이 호출이 필요합니다.
        InitializeComponent()

        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.
        SpreadSetCursor(Me)
        ' The sheet's button clicks are routed to sNode_ButtonClickedEvent from construction
        ' onward.
        AddHandler Me.sprTsProgressNote.ButtonClicked, AddressOf sNode_ButtonClickedEvent
    End Sub

    ''' <summary>
    ''' Shortcut to the first sheet, which every instance member reads and writes.
    ''' </summary>
    Private ReadOnly Property sv As FarPoint.Win.Spread.SheetView
        Get
            Return sprTsProgressNote.Sheets(0)
        End Get
    End Property

    ''' <summary>
    ''' Reads and writes the width of the date column ("작성일자"), which also feeds the author column
    ''' calculation.
    ''' </summary>
    Public Property Column1Width As Integer
        Get
            Return sv.Columns("작성일자").Width
        End Get
        Set(value As Integer)
            sv.Columns("작성일자").Width = value
        End Set
    End Property

    ''' <summary>
    ''' Alias for SetAutoColumnWidth; setting either one has the same effect.
    ''' </summary>
    <DefaultValue(True)>
    Public Property AutoColumnWidth As Boolean
        Get
            Return SetAutoColumnWidth
        End Get
        Set(value As Boolean)
            SetAutoColumnWidth = value
        End Set
    End Property

    Private _setAutoColumnWidth As Boolean = True

    <DefaultValue(True)>
    Public Property SetAutoColumnWidth As Boolean
        Get
            Return _setAutoColumnWidth
        End Get
        Set(value As Boolean)
            ' Recalculates only when the value actually changes, so setting the current value
            ' again does no layout work.
            If _setAutoColumnWidth <> value Then
                _setAutoColumnWidth = value
                AutoColumnSetting()
            End If
        End Set
    End Property

    ''' <summary>
    ''' When True, notes are shown oldest first and scroll paging moves toward later dates; when
    ''' False, newest first and paging moves toward earlier dates.
    ''' </summary>
    <DefaultValue(False)>
    Public Property SetOrderByDate As Boolean

    Private Sub AutoColumnSetting()
        If SetAutoColumnWidth = True Then
            SetAutoColumnWidthByCalculation()
        End If
    End Sub

    ''' <summary>
    ''' Gives the author column ("작성자") whatever width is left after column C, the date column, the
    ''' vertical scrollbar and a 50-pixel margin. For example 800 - (20 + 150 + 17) - 50 = 563. A
    ''' negative result is clamped to 0.
    ''' </summary>
    Private Sub SetAutoColumnWidthByCalculation()
        Dim pnlWidth As Integer = sprTsProgressNote.Width

        Dim c0Width As Integer = sv.Columns("C").Width
        Dim c1Width As Integer = sv.Columns("작성일자").Width

        Dim vScrollWidth As Integer = sprTsProgressNote.VerticalScrollBar.Width

        Dim c2Width As Integer = pnlWidth - (c0Width + c1Width + vScrollWidth) - 50
        sv.Columns("작성자").Width = Clamp(c2Width, 0, 9999)
    End Sub

    ''' <summary>
    ''' Refits the author column on every resize while automatic width is on.
    ''' </summary>
    Private Sub frmTsProgressNote_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        AutoColumnSetting()
    End Sub

    ''' <summary>
    ''' 입력된 날자로 진행내역을 뿌려준다
    ''' </summary>
    Public Sub ProgressRead(saup As String, chart As String, ymd As String)
        ' Passing Nothing as the end date counts as "" in the checks below, so this overload loads
        ' in paging mode from the given date.
        ProgressRead(saup, chart, ymd, Nothing)
    End Sub

    ''' <summary>
    ''' Always clears the sheet and requests the name subqueries (isOnlyHistory True); the ordering
    ''' follows SetOrderByDate.
    ''' </summary>
    Public Sub ProgressRead(saup As String, chart As String, sYmd As String, eYmd As String)
        sv.RowCount = 0

        ProgressNoteDisplayToSpread(sv, saup, chart, sYmd, eYmd, 0, True, orderByDate:=SetOrderByDate)
    End Sub

    ''' <summary>
    ''' Appends two rows per note to sv. With opAuto &gt; 0 it filters by prog_etc4 and ignores
    ''' dates. With both dates it filters on the inclusive range. With only sYmd it loads the next
    ''' batch of up to 20 distinct dates. topChanged marks a paging call, which keeps existing rows
    ''' and excludes the boundary date.
    ''' </summary>
    Public Shared Sub ProgressNoteDisplayToSpread(sv As SheetView, saup As String, chart As String, sYmd As String, eYmd As String,
                                            Optional opAuto As Long = 0, Optional isOnlyHistory As Boolean = False, Optional topChanged As Boolean = False,
                                            Optional orderByDate As Boolean = False)
        Dim strCmd As String
        Dim ds As DataTable
        Dim kiroku As New ProgressNoteRecord
        Dim rowCnt As Integer
        Dim rowCntMax As Integer
        Dim wInputName As String = ""   '입력자
        Dim wJinchalName As String = ""
        Dim rowHeight As Integer
        Dim rowHeightData As Single     '행의 데이터상 높이
        Dim weibguStr As String = ""
        Dim groupNum As Integer = 0


        ' Only a paging call keeps the rows already shown; every other call starts from an empty
        ' sheet, even if it exits early below.
        If topChanged = False Then
            sv.RowCount = 0
        End If
        If chart = "" Then Exit Sub

        Dim progressGubun As String = "T"
        ' TopChangedEvent reads this array by position (gubun, saup, chart, opAuto, orderByDate),
        ' so the order must stay in step with it.
        sv.Tag = New Object() {progressGubun, saup, chart, opAuto, orderByDate}

        '탑체인지 이벤트 있으면 일단 지우기
        RemoveHandler sv.FpSpread.TopChange, AddressOf TopChangedEvent

        ' The handler was just removed, so it is never attached twice. It is attached only for an
        ' open-ended load, where older dates are fetched page by page while scrolling.
        If eYmd = "" Then
            AddHandler sv.FpSpread.TopChange, AddressOf TopChangedEvent
        End If

        ' In history mode the query also returns the writer's member name and the doctor name. The
        ' doctor is the latest doctor record whose start date is on or before the note date and
        ' whose end date is empty or not earlier.
        Dim wUsername As String = If(isOnlyHistory, String.Format(", 
       (SELECT user_name FROM member WHERE user_id = prog_username) username,
       (SELECT doctor_name FROM {0}.doctor 
        WHERE doctor_code = prog_jinchal
            AND doctor_ymd <= prog_ymd 
            AND (doctor_jungji = '' OR doctor_jungji >= prog_ymd) 
        ORDER BY doctor_ymd DESC 
        LIMIT 1) doctor_name    
       ", WSREC.DBDir), "")
        strCmd = $"
        SELECT prog_auto, prog_ymd, prog_weibgu, prog_yuhyung, prog_jinchal, prog_dup, prog_time,
       prog_progress, prog_rtf, prog_username, prog_indate, prog_etc3, prog_etc5
       {wUsername}

FROM progressnote 
WHERE prog_gubun = '{progressGubun}' 
AND prog_saup = '{SqlText(saup)}' 
AND prog_chart = '{SqlText(chart)}' 
AND prog_dc <> '1' "

        If opAuto > 0 Then
            strCmd &= $"
AND prog_etc4 = '{opAuto}' "
        Else
            If sYmd <> "" Then
                If eYmd <> "" Then
                    strCmd &= $"
AND prog_ymd >= '{SqlText(sYmd)}'
AND prog_ymd <= '{SqlText(eYmd)}'"
                Else
                    ' An empty list means no more dates in that direction, so nothing is queried
                    ' or appended.
                    Dim ymdList As List(Of String) = GetYmdList_ProgressNote(progressGubun, saup, chart, sYmd, topChanged, orderByDate)
                    If ymdList.Count = 0 Then Exit Sub
                    strCmd &= $"
AND prog_ymd IN ('{Join(ymdList.ToArray(), "','")}')"
                End If
            End If
        End If

        ' Date and time follow the display direction, and notes at the same moment are then
        ' ordered by weibgu, yuhyung and dup ascending.
        Dim strDuplicateCmp As String = If(orderByDate, "ASC", "DESC")
        strCmd &= $"
ORDER BY prog_ymd {strDuplicateCmp}, prog_time {strDuplicateCmp}, prog_weibgu ASC, prog_yuhyung ASC, prog_dup ASC "
        ds = My_SELECT(DbConnection, strCmd, WSREC.DBDir)
        If ds.Rows.Count = 0 Then
            ds = Nothing
            Exit Sub
        End If

        With sv
            rowCntMax = ds.Rows.Count
            rowCnt = .RowCount
            wInputName = ""
            wJinchalName = ""

            ' Each note needs a title row and a body row after the existing ones. For example, 10
            ' rows already shown plus 3 notes gives 16 rows.
            .RowCount = rowCntMax * 2 + rowCnt
            For Each dr As DataRow In ds.Rows
                wInputName = ""
                With kiroku
                    .Auto = dr!prog_auto
                    .Weibgu = Trim(dr!prog_weibgu & "")
                    .Yuhyung = Trim(dr!prog_yuhyung & "")
                    .Ymd = Trim(dr!prog_ymd & "")
                    .Jinchal = Trim(dr!prog_jinchal & "")
                    .Progress = Trim(dr!prog_progress & "")
                    .Rtf = Trim(dr!prog_rtf & "")
                    .Dup = dr!prog_dup
                    ' Keeps the first four characters of prog_time. When those are blank,
                    ' characters 9 to 12 of prog_indate are used instead.
                    .Time = Strings.Left(Trim(dr!prog_time & ""), 4)
                    If Trim(.Time) = "" Then .Time = Mid(Trim(dr!prog_indate & ""), 9, 4)
                    .Username = Trim(dr!prog_username & "")
                    .Etc3 = Trim(dr!prog_etc3 & "")
                    .ProgName = Trim(dr!prog_etc5 & "")

                    ' History mode takes the names from the query: the member name, or else the
                    ' doctor name, and it also replaces ProgName with it.
                    If isOnlyHistory Then
                        wInputName = Trim(dr!username & "")
                        If wInputName = "" Then
                            wInputName = Trim(dr!doctor_name & "")
                        End If
                        .ProgName = wInputName

                        wJinchalName = Trim(dr!doctor_name & "")
                    End If


                    ' Falls back to lookups by user id, then by doctor code and note date, when
                    ' the query gave no name, as in paging calls where isOnlyHistory is False.
                    If wInputName = "" Then
                        wInputName = userNameSeek(.Username)
                        If wInputName = "" Then
                            wInputName = doctorNameSeek(.Jinchal, .Ymd)
                        End If
                    End If

                    ' weibgu "1" is labelled "입원"; any other value, including blank, is labelled
                    ' "외래".
                    weibguStr = IIf(.Weibgu = "1", "입원", "외래")
                End With
                Dim yuhyungStr As String
                ' Maps known yuhyung codes to labels; an unknown or blank code is labelled "일반".
                Select Case kiroku.Yuhyung
                    Case "04"
                        yuhyungStr = "보험"
                    Case "05"
                        yuhyungStr = "의급"
                    Case "07"
                        yuhyungStr = "자보"
                    Case "08"
                        yuhyungStr = "산재"
                    Case "09"
                        yuhyungStr = "보험100%"
                    Case Else
                        yuhyungStr = "일반"
                End Select

                '1) 타이틀
                '1) 타이틀
                '1) 타이틀
                .Cells(rowCnt, 1).Tag = kiroku
                ' The cell in column 2 has Tag "1" for a title row and "0" for a body row, and the
                ' cell in column 1 keeps the note record for both.
                .Cells(rowCnt, 2).Tag = "1" '타이틀 Row
                sNode_Create(sv, rowCnt, .Columns("C").Index, kiroku.Auto, "", My.Resources.Plus_mini, My.Resources.Minus_mini)
                ' The date and time are numerically formatted, so an 8-digit ymd shows as 4-2-2
                ' digits with dashes and the time "0930" shows as "09:30".
                .Cells(rowCnt, .Columns("작성일자").Index).Value = Format(Val(kiroku.Ymd), "0000-00-00") & " " & Format(Val(kiroku.Time), "00:00")
                .Cells(rowCnt, .Columns("작성일자").Index).ForeColor = Color.Blue
                .Cells(rowCnt, .Columns("작성자").Index).Value = $"【{wInputName}】☞『{weibguStr},{yuhyungStr}』/{kiroku.Jinchal} {wJinchalName}"
                ' Inpatient notes are blue and all others purple (192, 0, 192).
                .Cells(rowCnt, .Columns("작성자").Index).ForeColor = IIf(kiroku.Weibgu = "1", Color.Blue, Color.FromArgb(192, 0, 192))
                .Cells(rowCnt, .Columns("작성자").Index).CellType = New FarPoint.Win.Spread.CellType.TextCellType With {.ReadOnly = True}

                .Cells(rowCnt, 0, rowCnt, .ColumnCount - 1).BackColor = Color.LightSteelBlue

                ' Overrides the row color for the date cell, turning it salmon when Etc3 is "1".
                .Cells(rowCnt, .Columns("작성일자").Index).BackColor = IIf(kiroku.Etc3 = "1", Color.LightSalmon, Color.LightSteelBlue)
                .Cells(rowCnt, .Columns("작성일자").Index).CellType = New FarPoint.Win.Spread.CellType.TextCellType With {.ReadOnly = True}


                '2) 내용
                '2) 내용
                '2) 내용
                rowCnt += 1
                ' The body cell spans columns 1 and 2 of its row so the note text uses the
                ' combined width.
                .AddSpanCell(rowCnt, 1, 1, 2)
                .Cells(rowCnt, 1).Tag = kiroku
                .Cells(rowCnt, 2).Tag = "0" '본문 (Progress Note)
                sNode_SubCreate(sv, rowCnt, .Columns("C").Index, kiroku.Auto, "", Nothing)

                .Cells(rowCnt, .Columns("작성일자").Index).CellType = New FarPoint.Win.Spread.CellType.RichTextCellType With {.Multiline = True, .WordWrap = True, .ReadOnly = True, .ScrollBars = RichTextBoxScrollBars.Vertical, .MaxLength = 9999999}

                .Cells(rowCnt, .Columns("작성일자").Index).Locked = False
                .Cells(rowCnt, .Columns("작성일자").Index).HorizontalAlignment = CellHorizontalAlignment.Left
                ' RTF content is preferred; the plain progress text is shown only when the RTF is
                ' empty.
                .Cells(rowCnt, .Columns("작성일자").Index).Value = IIf(kiroku.Rtf = "", kiroku.Progress, kiroku.Rtf)
                .Cells(rowCnt, .Columns("C").Index).Locked = True

                ' Caps a body row that would be taller than the control. With a height of 600 and
                ' a preferred height of 900, the row becomes 500 and is tagged "S". Otherwise it
                ' keeps its preferred height with an empty tag.
                rowHeight = sv.FpSpread.Height
                rowHeightData = .GetPreferredRowHeight(rowCnt)
                If rowHeight > 100 AndAlso rowHeight < rowHeightData Then
                    .Rows(rowCnt).Height = rowHeight - 100
                    .Rows(rowCnt).Tag = "S" 'Small case
                Else
                    .Rows(rowCnt).Height = rowHeightData
                    .Rows(rowCnt).Tag = ""
                End If

                ' Advances past the body row so the next note starts on a new title row.
                rowCnt += 1
                groupNum += 1
            Next
        End With
        ds.Dispose()

    End Sub

    ''' <summary>
    ''' Returns up to 20 distinct note dates starting at ymd, in display order.
    ''' </summary>
    Private Shared Function GetYmdList_ProgressNote(progressGubun As String, saup As String, chart As String, ymd As String, topChanged As Boolean, orderByDate As Boolean) As List(Of String)
        ' An initial load includes ymd itself (>= or <=). A paging call excludes it (> or <),
        ' because that date is already shown.
        Dim eq As String = If(orderByDate, If(topChanged, ">", ">="), If(topChanged, "<", "<="))
        Dim list As New List(Of String)
        Dim strCmd As String = $"
SELECT prog_ymd FROM progressnote
WHERE prog_dc <> '1' 
AND prog_gubun = '{progressGubun}' 
AND prog_saup = '{SqlText(saup)}' 
AND prog_chart = '{SqlText(chart)}' 
AND prog_ymd {eq} '{SqlText(ymd)}'
GROUP BY prog_ymd 
ORDER BY prog_ymd {If(orderByDate, "ASC", "DESC")}
LIMIT 20 "
        Dim ds As DataTable = My_SELECT(DbConnection, strCmd, WSREC.DBDir)
        ' Dates are trimmed strings; the caller quotes them into an IN list.
        list = ds.AsEnumerable().Select(Function(s) Trim(s!prog_ymd & "")).ToList()
        ds.Dispose()

        Return list
    End Function

    ''' <summary>
    ''' Escapes the value for a MySQL string literal, and null becomes an empty string.
    ''' </summary>
    Private Shared Function SqlText(value As String) As String
        Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(value, ""))
    End Function

    ' Spread 상단 Event
    Public Shared Sub TopChangedEvent(sender As Object, e As TopChangeEventArgs)
        ' Only sheet 0 pages, and an empty sheet has no last record to continue from.
        Dim fp As FpSpread = CType(sender, FpSpread)
        If fp.ActiveSheetIndex = 0 Then
            Dim sv = fp.ActiveSheet
            Dim bottomRow As Integer
            If sv.RowCount = 0 Then Exit Sub

            ' Unpacks the context stored by the last load, in the same positions it was written.
            Dim tagObj As Object() = CType(sv.Tag, Object())
            Dim progressGubun As String = [get](Of Object)(tagObj, 0)
            Dim saup As String = [get](Of Object)(tagObj, 1)
            Dim chart As String = [get](Of Object)(tagObj, 2)
            Dim opAuto As String = [get](Of Object)(tagObj, 3)
            Dim orderByDate As String = [get](Of Object)(tagObj, 4)
            Dim lastRow As Integer = sv.RowCount - 1

            bottomRow = fp.GetViewportBottomRow(0)
            ' The next page loads only when the viewport bottom row index is the last row.
            If bottomRow = lastRow Then
                ' The last row is always a body row whose column 1 Tag holds the last record
                ' shown, and its date is where the next page starts.
                Dim first As ProgressNoteRecord = sv.Cells(lastRow, 1).Tag
                ' Runs as a paging call, so rows are appended and the boundary date is excluded.
                ' The stored opAuto and ordering are reused, and the name subqueries are not
                ' requested.
                ProgressNoteDisplayToSpread(sv, saup, chart, first.Ymd, Nothing, opAuto, topChanged:=True, orderByDate:=orderByDate)
            End If
        End If

    End Sub
End Class
