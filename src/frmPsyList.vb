' Lists one patient's psychotherapy notes from the psysingletherapy table in a FarPoint spread
' grid, showing all notes, only individual notes or only group notes. ListLoad first reads the
' window from dtpYmd to today. When the user scrolls to the bottom, sprPsyList_TopChange calls it
' again with the oldest loaded date, and the next older three-month window is added below the rows
' already shown. Ctrl+F starts a keyword search: GetPsyTherapyList queries date chunks,
' HistoryLoad_Keyword sorts the results, and History_SpreadDisplay rebuilds the grid. The patient
' comes from the late-bound Jr and It records on Public_Main. The model stored in row 0's 작성일자 tag
' is what later searches use to know the patient. FormLoadChk keeps every change handler idle
' until the form's Load event has run.
Imports System.ComponentModel.DataAnnotations.Schema
Imports System.Text.RegularExpressions
Imports cspModCommon
Imports cspModComSpread
Public Class frmPsyList
    ''' <summary>
    ''' Late-bound owner object. Its Jr and It members are read on every reload and on each paging
    ''' step.
    ''' </summary>
    Public Public_Main As Object
    ''' <summary>
    ''' Stays False until frmPsyList_Load runs. Control values set in the constructor therefore
    ''' raise their change handlers without saving settings or querying.
    ''' </summary>
    Dim FormLoadChk As Boolean = False
    ''' <summary>
    ''' Toggle images handed to sNode_Create for each note's header row. They are built once in the
    ''' constructor.
    ''' </summary>
    Dim MinusImage As Image
    Dim PlusImage As Image
    ''' <summary>
    ''' Settings instance that holds DoctorRecord_NodeSet, the persisted state of chkNode.
    ''' </summary>
    Dim mySet As New My.MySettings

    ''' <summary>
    ''' Callback signature passed to clsKeyword.Search: a start date, an end date and the keyword
    ''' list. HistoryLoad_Keyword matches it.
    ''' </summary>
    Private Delegate Sub HistoryDelegate(sDt As Date, eDt As Date, ListKeyword As List(Of String))

    Public Sub New()

        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()

        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하십시오.
        SpreadSetCursor(Me)
        Dim MinusImageData As String = "89504E470D0A1A0A0000000D49484452000000140000001408060000008D891D0D000000017352474200AECE1CE90000000467414D410000B18F0BFC61050000002D49444154384F631805A3603082B7322AFF49C1506DB80148D1FF7A75A2F0C019480A866A1B05A36010010606009FA971A13F94BC3D0000000049454E44AE426082"
        Dim PlusImageData As String = "89504E470D0A1A0A0000000D49484452000000140000001408060000008D891D0D000000017352474200AECE1CE90000000467414D410000B18F0BFC61050000004F49444154384F631805B4074A1B7DFE2363A830F90064C8D667B2603C4C0D046942C7C806A263A836DC00A4086600213C7006A2636403D031541BF100A4892417110243C340640C151E0534030C0C00F54BBEE5CF89779B0000000049454E44AE426082"
        ' The hex text is turned into bytes and then into an image. Both images are created before
        ' any row is built.
        MinusImage = ImgLoad(Hex_To_Bytes(MinusImageData))
        PlusImage = ImgLoad(Hex_To_Bytes(PlusImageData))
        ' chkNode is set here, before FormLoadChk becomes True, so chkNode_CheckedChanged returns
        ' at once and neither saves nor reloads.
        AllLoadSettingLoad()

        chkNode.Location = New Point(32, 12)

        ' The default list start is three months before today. Any TextChanged this raises is
        ' ignored because the form has not loaded yet.
        dtpYmd.Value = DateTime.Now.AddMonths(-3)


        ' Both handlers are attached to the same ButtonClicked event, so every button click runs
        ' both, in the order they are added here.
        AddHandler sprPsyList.ButtonClicked, AddressOf sNode_ButtonClickedEvent
        AddHandler sprPsyList.ButtonClicked, AddressOf SprNode_ButtonClicked_Desc
    End Sub

    ''' <summary>
    ''' Shorthand for whichever sheet is active. History_SpreadDisplay writes mostly through
    ''' Sheets(0) instead.
    ''' </summary>
    Private ReadOnly Property sv As FarPoint.Win.Spread.SheetView
        Get
            Return sprPsyList.ActiveSheet
        End Get
    End Property

    ''' <summary>
    ''' Escapes a value for a single-quoted MySQL literal by doubling backslashes first and then
    ''' quotes. For example, O'Kim\x becomes O''Kim\\x. Nothing passes through unchanged.
    ''' </summary>
    Private Shared Function SqlText(value As String) As String
        If value Is Nothing Then Return Nothing
        Return value.Replace("\", "\\").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Entry point for a newly selected patient. It clears the grid and loads with an empty filter,
    ''' which runs the all-notes query whatever checkbox is ticked.
    ''' </summary>
    Public Sub mSearch(Jr As cspCalculateStructure.clsCalculateStructure.jrRecord,
                       It As cspCalculateStructure.clsCalculateStructure.ittRecord)
        sv.RowCount = 0
        ListLoad(Jr, It)
    End Sub

    ''' <summary>
    ''' Puts the date, the filter and the node setting back to their defaults. Each assignment that
    ''' actually changes a control's value can raise that control's handler, and once the form is
    ''' loaded and Public_Main is set, that handler clears and reloads the grid.
    ''' </summary>
    Public Sub mCancel()
        dtpYmd.Value = DateTime.Now.AddMonths(-3)
        sv.RowCount = 0
        chkAll.Checked = True
        AllLoadSettingLoad()
    End Sub

    ''' <summary>
    ''' Appends note rows to the grid, two rows per note, for one date window. chkGubun picks the
    ''' query: empty for all notes, "1" for notes whose ps_gubun is outside the group code list, "2"
    ''' for notes inside it. When Eymd is given, the call is a paging step and rows are added after
    ''' the existing ones. Dates are compared as yyyyMMdd strings.
    ''' </summary>
    Private Sub ListLoad(Jr As cspCalculateStructure.clsCalculateStructure.jrRecord,
                         It As cspCalculateStructure.clsCalculateStructure.ittRecord,
                         Optional chkGubun$ = "", Optional ReLoad As Boolean = False, Optional Eymd$ = "")
        Dim sQuery As String = ""
        Dim i As Integer
        ' Pattern used to tag a row as group or individual. It is the same code list the SQL
        ' filters use, but Regex.IsMatch is unanchored, so the pattern matches a code anywhere
        ' inside ps_gubun.
        Dim GroupGubun As String = "(NN021|NN022|NN023|NN040|NN062|NN090)"
        Dim Baek As String
        Dim Gubun As String


        Dim sYmd As String

        ' Layout stays suspended until the ResumeLine label. Every exit path, including the jumps
        ' through EndLine and ResumeLine, reaches that label.
        sprPsyList.SuspendLayout()

        ' First load: the window runs from dtpYmd to today, both inclusive.
        If Eymd = "" Then
            sYmd = dtpYmd.Value.ToString("yyyyMMdd")
            Eymd = DateTime.Now.ToString("yyyyMMdd")
        Else
            ' Paging window: the end date is the day before the oldest loaded note and the start is
            ' three months before that note. For example, "20240315" gives "20231215" to
            ' "20240314", with both ends included.
            sYmd = Eymd
            Dim SearchDate As DateTime = DateTime.ParseExact(sYmd, "yyyyMMdd", Nothing)
            SearchDate = SearchDate.AddMonths(-3)
            sYmd = SearchDate.ToString("yyyyMMdd")
            ' Paging stops once the oldest loaded date is on or before It.Ibymd. For example, an
            ' Ibymd of "20240101" against an oldest date of "20231215" jumps straight to trimming,
            ' and no query runs. Plain string comparison works because both values are yyyyMMdd.
            If It.Ibymd >= Eymd Then
                GoTo EndLine
            End If
            Eymd = DateTime.ParseExact(Eymd, "yyyyMMdd", Nothing).AddDays(-1).ToString("yyyyMMdd")
        End If


        If chkGubun = "" Then
            ' For each note, the doctor name is the latest doctor record dated on or before the
            ' reference date whose doctor_jungji is empty or on or after it. When ps_pgauto links
            ' to a group therapy row, that row's pg_jinchal and pg_ymd are used. Otherwise the
            ' note's own ps_jinchal and ps_ymd are used.
            sQuery = String.Format(" SELECT *, ps_jinchal as psJinchal,
             (SELECT pg_jinchal from psygrouptherapy where pg_auto = ps_pgauto) pgJinchal,
             (SELECT doctor_name FROM doctor  
             WHERE doctor_code =
              CASE WHEN (SELECT pg_jinchal FROM psygrouptherapy WHERE pg_auto = ps_pgauto) IS NULL 
                   THEN ps_jinchal
                   ELSE (SELECT pg_jinchal FROM psygrouptherapy WHERE pg_auto = ps_pgauto)
              END
             AND  doctor_ymd <= (
              CASE WHEN (SELECT pg_jinchal FROM psygrouptherapy WHERE pg_auto = ps_pgauto) IS NULL 
                   THEN ps_ymd 
                   ELSE (SELECT pg_ymd FROM psygrouptherapy WHERE pg_auto = ps_pgauto)
              END           
             )
             AND (doctor_jungji = '' or doctor_jungji >= 
              CASE WHEN (SELECT pg_jinchal FROM psygrouptherapy WHERE pg_auto = ps_pgauto) IS NULL 
                   THEN ps_ymd
                   ELSE (SELECT pg_ymd FROM psygrouptherapy WHERE pg_auto = ps_pgauto)
              END
             )
             ORDER BY doctor_ymd DESC LIMIT 1) doctor_myung 
             FROM psysingletherapy 
             WHERE ps_saup = '{0}' 
             AND ps_chart = '{1}'
             AND ps_cancel <> '1'
             AND (ps_ymd >= '{2}' AND ps_ymd <= '{3}')
             ORDER BY ps_ymd DESC, ps_dup ASC ",
             SqlText(Jr.Saup), SqlText(Jr.Chart), sYmd, SqlText(Eymd))

        ElseIf chkGubun = "1" Then
            ' Individual filter: the doctor is always looked up from the note's own ps_jinchal and
            ' ps_ymd.
            sQuery = String.Format(" SELECT *,  (SELECT doctor_name FROM doctor 
                           WHERE doctor_code = ps_jinchal 
                           AND doctor_ymd <= ps_ymd
                           AND (doctor_jungji = '' or doctor_jungji >= ps_ymd)
                           ORDER BY doctor_ymd DESC LIMIT 1) doctor_myung
              FROM psysingletherapy 
              WHERE ps_saup = '{0}' 
              AND ps_chart = '{1}'
              AND ps_gubun NOT IN ('NN021', 'NN022', 'NN023', 'NN040', 'NN062', 'NN090') 
              AND ps_cancel <> '1'
              AND (ps_ymd >= '{2}' AND ps_ymd <= '{3}')
              ORDER BY ps_ymd DESC, ps_dup ASC", SqlText(Jr.Saup), SqlText(Jr.Chart), sYmd, SqlText(Eymd))

        ElseIf chkGubun = "2" Then
            ' Group filter: the doctor is looked up only through the linked group therapy row.
            ' pgJinchal is NULL when ps_pgauto links to nothing.
            sQuery = String.Format(" SELECT *, (SELECT pg_jinchal from psygrouptherapy where pg_auto = ps_pgauto) pgJinchal,
                         (SELECT doctor_name FROM doctor WHERE doctor_code = (SELECT pg_jinchal FROM psygrouptherapy WHERE pg_auto = ps_pgauto)
                         AND  doctor_ymd <= (SELECT pg_ymd FROM psygrouptherapy WHERE pg_auto = ps_pgauto)
                         AND (doctor_jungji = '' or doctor_jungji >= (SELECT pg_ymd FROM psygrouptherapy WHERE pg_auto = ps_pgauto))
                         ORDER BY doctor_ymd DESC LIMIT 1) doctor_myung 
               FROM psysingletherapy 
               WHERE ps_gubun IN ('NN021', 'NN022', 'NN023', 'NN040', 'NN062', 'NN090') 
               AND ps_saup = '{0}' 
               AND ps_chart = '{1}'
               AND ps_cancel <> '1'  
               AND (ps_ymd >= '{2}' AND ps_ymd <= '{3}')
               ORDER BY ps_ymd DESC, ps_dup ASC ",
               SqlText(Jr.Saup), SqlText(Jr.Chart), sYmd, SqlText(Eymd))

        End If

        ' The reader is closed and disposed on every path below, including the catch block.
        Dim myReader As MySql.Data.MySqlClient.MySqlDataReader = My_Reader(DbConnection, sQuery, WSREC.DBDir)

        ' An empty window skips the trimming and node-hide steps as well, so the grid is left
        ' exactly as it was.
        If myReader.HasRows = False Then
            myReader.Close()
            myReader.Dispose()
            GoTo ResumeLine
        End If

        With sv

            ' Writing starts at the current row count, which is what lets a paging call add rows
            ' below the ones already loaded.
            i = .RowCount

            Try
                Do While myReader.Read()
                    Dim sModel As New PsySingleTherapyModel
                    ' Header row of the pair, drawn with a light steel blue background and blue
                    ' text.
                    .RowCount += 1
                    .Cells(i, 0, i, .ColumnCount - 1).BackColor = Color.LightSteelBlue
                    .Cells(i, 0, i, .ColumnCount - 1).Font = New Font("gulim", 9)
                    .Cells(i, 0, i, .ColumnCount - 1).ForeColor = Color.Blue
                    sModel.Auto = CDbl(myReader("ps_auto"))
                    sModel.Gubun = CStr(myReader("ps_gubun"))
                    sModel.Weibgu = CStr(myReader("ps_weibgu"))
                    sModel.Chart = CStr(myReader("ps_chart"))
                    sModel.Ymd = Trim(CStr(myReader("ps_ymd")))
                    sModel.Suname = CStr(myReader("ps_suname"))
                    sModel.Sex = CStr(myReader("ps_sex"))
                    sModel.Age = CInt(myReader("ps_age"))
                    sModel.Program = CStr(myReader("ps_program"))
                    sModel.Theme = CStr(myReader("ps_theme"))
                    sModel.Content = CStr(myReader("ps_content"))
                    sModel.Yscode = CStr(myReader("ps_yscode"))
                    sModel.Ysmyung = CStr(myReader("ps_ysmyung"))
                    sModel.Username = CStr(myReader("ps_username"))

                    If chkGubun = "" Then

                        ' In the all-notes query, the group doctor code wins when one exists. A
                        ' NULL pgJinchal gives an empty ToString, so the note's own psJinchal is
                        ' used instead.
                        If myReader("pgJinchal")?.ToString <> "" Then
                            sModel.Jinchal = CStr(myReader("pgJinchal"))
                        Else
                            sModel.Jinchal = CStr(myReader("psJinchal"))
                        End If
                    ElseIf chkGubun = "1" Then
                        sModel.Jinchal = CStr(myReader("ps_jinchal"))
                    ElseIf chkGubun = "2" Then
                        sModel.Jinchal = myReader("pgJinchal").ToString
                    End If

                    ' The doctor name can be NULL, for example when no doctor record matches.
                    ' ToString turns that into an empty string, so CStr never sees it.
                    Baek = myReader("doctor_myung").ToString

                    ' Both rows of the pair carry the same model in 작성일자. The header row's copy is
                    ' what GetPsyTherapyList later reads back from row 0.
                    CellX(sv, i, "작성일자").Tag = sModel

                    ' "1" marks a header row and "0" a detail row in the 치료정보 tag.
                    CellX(sv, i, "치료정보").Tag = "1"
                    sNode_Create(sv, i, sv.Columns("C").Index, sModel.Auto, , PlusImage, MinusImage)
                    ' Turns "20240315" into 2024-03-15. Val makes it a number, and the 0000-00-00
                    ' pattern inserts the dashes.
                    CellX(sv, i, "작성일자").Value = Format(Val(sModel.Ymd), "0000-00-00")
                    If Regex.IsMatch(sModel.Gubun, GroupGubun) = True Then
                        Gubun = "집단"
                    Else
                        Gubun = "개인"
                    End If
                    ' Header text: the 개인 or 집단 label, then ps_ysmyung, the resolved doctor code
                    ' and the doctor name.
                    CellX(sv, i, "치료정보").Value = $"【{Gubun}】☞『{sModel.Ysmyung} / {sModel.Jinchal} {Baek}』"

                    i = i + 1
                    ' Detail row of the pair, on a white background with black text. It shows no
                    ' node button in column C.
                    .RowCount += 1
                    .Cells(i, 0, i, .ColumnCount - 1).BackColor = Color.White
                    .Cells(i, 0, i, .ColumnCount - 1).Font = New Font("gulim", 9)
                    .Cells(i, 0, i, .ColumnCount - 1).ForeColor = Color.Black
                    CellX(sv, i, "C").CellType = Nothing
                    ' Columns 1 and 2 are merged so the note text gets the full width.
                    .AddSpanCell(i, 1, 1, 2)
                    CellX(sv, i, "작성일자").Tag = sModel
                    CellX(sv, i, "치료정보").Tag = "0"
                    sNode_SubCreate(sv, i, sv.Columns("C").Index, sModel.Auto)
                    ' A new read-only, word-wrapping rich text cell type is built for each detail
                    ' row. A vertical scroll bar lets very long notes still be read inside a
                    ' capped row height.
                    Dim RichText As New FarPoint.Win.Spread.CellType.RichTextCellType
                    RichText.Multiline = True
                    RichText.WordWrap = True
                    RichText.ReadOnly = True
                    RichText.ScrollBars = RichTextBoxScrollBars.Vertical
                    RichText.MaxLength = 9999999
                    CellX(sv, i, "작성일자").CellType = RichText
                    CellX(sv, i, "작성일자").Locked = False
                    CellX(sv, i, "작성일자").HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left

                    If Gubun = "집단" Then
                        ' Group notes show Program and Theme on one line above the content. CRLF
                        ' is replaced before lone LF and CR, so "a" & vbCrLf & "b" becomes "a b"
                        ' with one space, not two.
                        sModel.Program = (sModel.Program.Replace(Environment.NewLine, " ").Replace(vbCrLf, " ").Replace(vbLf, " ").Replace(vbCr, " "))
                        sModel.Theme = (sModel.Theme.Replace(Environment.NewLine, " ").Replace(vbCrLf, " ").Replace(vbLf, " ").Replace(vbCr, " "))
                        CellX(sv, i, "작성일자").Value = $"※ 프로그램: {sModel.Program} / 주제: {sModel.Theme} " & vbNewLine & vbNewLine & sModel.Content
                    Else
                        CellX(sv, i, "작성일자").Value = sModel.Content
                    End If
                    CellX(sv, i, "C").Locked = True
                    CellX(sv, i, "작성일자").Locked = True

                    ' A row taller than the grid control is capped. With a control height of 600
                    ' and a preferred height of 900, the row is set to Clamp(500, 20, 9999) and
                    ' tagged "S". Otherwise it keeps its preferred height and an empty tag.
                    Dim sx As Integer = .GetPreferredRowHeight(i, True)
                    If sprPsyList.Height < sx Then
                        .Rows(i).Height = Clamp(sprPsyList.Height - 100, 20, 9999)
                        .Rows(i).Tag = "S"
                    Else
                        .Rows(i).Height = sx
                        .Rows(i).Tag = ""
                    End If


                    i = i + 1

                Loop
            Catch ex As Exception
                ' A read or conversion error stops the loop. Rows written so far stay in place,
                ' including a partly filled pair.
                myReader.Close()
                myReader.Dispose()
            End Try
        End With


        myReader.Close()
        myReader.Dispose()
EndLine:
        ' Drops trailing empty rows. History_SpreadDisplay over-allocates rows and relies on this
        ' same step.
        sv.RowCount = sv.GetLastNonEmptyRow + 1 ' NodeHide

        ' sNode_HideMode is applied from row 0 on the node column C whenever chkNode is off.
        If chkNode.Checked = False Then
            sNode_HideMode(sv, 0, New Integer() {sv.Columns("C").Index})
        End If
ResumeLine:
        sprPsyList.ResumeLayout()
    End Sub

    ''' <summary>
    ''' Saves the new node setting and rebuilds the grid with whichever filter is ticked. If no
    ''' filter is ticked, the grid is left empty.
    ''' </summary>
    Private Sub chkNode_CheckedChanged(sender As Object, e As EventArgs) Handles chkNode.CheckedChanged
        If FormLoadChk = False Then Exit Sub
        AllLoadSettingSave()
        If Public_Main Is Nothing Then Exit Sub
        Dim Jr As cspCalculateStructure.clsCalculateStructure.jrRecord = Public_Main.Jr
        Dim It As cspCalculateStructure.clsCalculateStructure.ittRecord = Public_Main.It
        sv.RowCount = 0
        If chkAll.Checked = True Then
            ListLoad(Jr, It)
        ElseIf chkIndi.Checked = True Then
            ListLoad(Jr, It, "1")
        ElseIf chkGroup.Checked = True Then
            ListLoad(Jr, It, "2")
        End If
    End Sub

    ''' <summary>
    ''' Writes chkNode's state to the settings store so the next form instance starts with it.
    ''' </summary>
    Private Sub AllLoadSettingSave()
        mySet.DoctorRecord_NodeSet = chkNode.Checked
        mySet.Save()
    End Sub

    Private Sub AllLoadSettingLoad()
        chkNode.Checked = mySet.DoctorRecord_NodeSet
    End Sub

    ''' <summary>
    ''' From here on, the checkbox and date handlers react to user changes.
    ''' </summary>
    Private Sub frmPsyList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FormLoadChk = True
    End Sub

    ''' <summary>
    ''' CheckedChanged fires on uncheck as well as on check. This handler reloads the all-notes list
    ''' in both cases.
    ''' </summary>
    Private Sub chkAll_CheckedChanged(sender As Object, e As EventArgs) Handles chkAll.CheckedChanged
        If FormLoadChk = False Then Exit Sub
        If Public_Main Is Nothing Then Exit Sub

        sv.RowCount = 0
        Dim Jr As cspCalculateStructure.clsCalculateStructure.jrRecord = Public_Main.Jr
        Dim It As cspCalculateStructure.clsCalculateStructure.ittRecord = Public_Main.It
        ListLoad(Jr, It)
    End Sub

    ''' <summary>
    ''' Reloads with the individual filter, "1", on both check and uncheck.
    ''' </summary>
    Private Sub chkIndi_CheckedChanged(sender As Object, e As EventArgs) Handles chkIndi.CheckedChanged
        If FormLoadChk = False Then Exit Sub
        If Public_Main Is Nothing Then Exit Sub
        sv.RowCount = 0
        Dim Jr As cspCalculateStructure.clsCalculateStructure.jrRecord = Public_Main.Jr
        Dim It As cspCalculateStructure.clsCalculateStructure.ittRecord = Public_Main.It
        ListLoad(Jr, It, "1")
    End Sub

    ''' <summary>
    ''' Reloads with the group filter, "2", on both check and uncheck.
    ''' </summary>
    Private Sub chkGroup_CheckedChanged(sender As Object, e As EventArgs) Handles chkGroup.CheckedChanged
        If FormLoadChk = False Then Exit Sub
        If Public_Main Is Nothing Then Exit Sub
        sv.RowCount = 0
        Dim Jr As cspCalculateStructure.clsCalculateStructure.jrRecord = Public_Main.Jr
        Dim It As cspCalculateStructure.clsCalculateStructure.ittRecord = Public_Main.It
        ListLoad(Jr, It, "2")
    End Sub


    ''' <summary>
    ''' Paging trigger, raised when the grid's top row changes. Only viewport 0's bottom row is
    ''' checked.
    ''' </summary>
    Private Sub sprPsyList_TopChange(sender As Object, e As FarPoint.Win.Spread.TopChangeEventArgs) Handles sprPsyList.TopChange
        Dim bottemrowNo As Integer = sprPsyList.GetViewportBottomRow(0)


        With sv
            If .RowCount < 1 Then Exit Sub
            ' Paging fires only when the viewport bottom is the last row and the last row holds a
            ' PsySingleTherapyModel. The oldest loaded date becomes the next window's end.
            If bottemrowNo = sprPsyList.Sheets(0).RowCount - 1 AndAlso TypeOf .Cells(.RowCount - 1, 1).Tag Is PsySingleTherapyModel Then
                ' Stops when It.Ibymd is later than the oldest loaded date, and ListLoad itself
                ' also stops when the two are equal. Public_Main is late-bound, so it.ibymd and
                ' JR/IT resolve at runtime, without regard to letter case.
                If Public_Main.it.ibymd > (DirectCast(.Cells(.RowCount - 1, 1).Tag, PsySingleTherapyModel).Ymd) Then Exit Sub
                If chkAll.Checked = True Then
                    Dim Jr As cspCalculateStructure.clsCalculateStructure.jrRecord = Public_Main.JR
                    Dim It As cspCalculateStructure.clsCalculateStructure.ittRecord = Public_Main.IT
                    ' The grid is not cleared before this call, so the older window is added below
                    ' the rows already shown.
                    ListLoad(Jr, It, , True, DirectCast(.Cells(.RowCount - 1, 1).Tag, PsySingleTherapyModel).Ymd)
                ElseIf chkIndi.Checked = True Then
                    Dim Jr As cspCalculateStructure.clsCalculateStructure.jrRecord = Public_Main.JR
                    Dim It As cspCalculateStructure.clsCalculateStructure.ittRecord = Public_Main.IT
                    ListLoad(Jr, It, "1", True, DirectCast(.Cells(.RowCount - 1, 1).Tag, PsySingleTherapyModel).Ymd)
                ElseIf chkGroup.Checked = True Then
                    Dim Jr As cspCalculateStructure.clsCalculateStructure.jrRecord = Public_Main.JR
                    Dim It As cspCalculateStructure.clsCalculateStructure.ittRecord = Public_Main.IT
                    ListLoad(Jr, It, "2", True, DirectCast(.Cells(.RowCount - 1, 1).Tag, PsySingleTherapyModel).Ymd)
                End If
            End If
        End With

    End Sub

    Private Sub sprPsyList_KeyDown(sender As Object, e As KeyEventArgs) Handles sprPsyList.KeyDown
        ' In VB, = binds tighter than And, so this reads as Control And (KeyCode = F), which is
        ' true only for Ctrl+F.
        If e.Control And e.KeyCode = Keys.F Then
            HistoryKeywordSearch()
        End If
    End Sub

    Private Sub HistoryKeywordSearch()
        ' Hands the search component the current list start date in yyyyMMdd form, the grid and
        ' HistoryLoad_Keyword as the callback for the chosen range and keywords.
        clsKeyword.Search(Format(dtpYmd.Value, "yyyyMMdd"), sprPsyList, New HistoryDelegate(AddressOf HistoryLoad_Keyword), Nothing)
    End Sub

    ''' <summary>
    ''' Runs the keyword search with the currently ticked filter and redraws the grid with the
    ''' results. The filter is empty when chkAll is ticked or when no filter is ticked.
    ''' </summary>
    Private Sub HistoryLoad_Keyword(sDt As Date, eDt As Date, keywordList As List(Of String))
        Dim Gubun As String = ""

        If chkAll.Checked Then
            Gubun = ""
        ElseIf chkIndi.Checked Then
            Gubun = "1"
        ElseIf chkGroup.Checked Then
            Gubun = "2"
        End If

        Dim pssList As List(Of PsyTherapyModel) = GetPsyTherapyList(sDt, eDt, keywordList, Gubun)

        ' Nothing means the grid had no patient context. The grid is then left untouched.
        If pssList Is Nothing Then Exit Sub

        ' The results arrive chunk by chunk, so they are re-sorted newest first: by ps_ymd, then
        ' ps_stime, then ps_gubun, each compared as a string in descending order.
        pssList.Sort(Function(first As PsyTherapyModel, second As PsyTherapyModel)
                         Dim result As Integer = second.Ymd.CompareTo(first.Ymd)
                         If result <> 0 Then Return result
                         result = second.Stime.CompareTo(first.Stime)
                         If result <> 0 Then Return result
                         Return second.Gubun.CompareTo(first.Gubun)
                     End Function)
        ' An empty result returns before History_SpreadDisplay runs, so the grid keeps its current
        ' rows.
        If pssList.Count = 0 Then Exit Sub
        History_SpreadDisplay(pssList, keywordList)
    End Sub

    ''' <summary>
    ''' Turns an HHmm string into HH:mm. For example, "0930" gives "09:30". A blank or
    ''' whitespace-only value gives Nothing, and "9" gives "9:" because Mid past the end of the
    ''' string returns an empty string.
    ''' </summary>
    Friend Function Get_TimeString(TimeStr As String) As String
        If Trim(TimeStr) = "" Then
            Return Nothing
        Else
            Return Strings.Left(TimeStr, 2) & ":" & Mid(TimeStr, 3, 2)
        End If
    End Function

    ''' <summary>
    ''' Replaces the whole grid with search results, using the same two-row layout as ListLoad. When
    ''' keywords are passed, the detail text is built as RTF by
    ''' clsSelectionTextColor.GetRTF_FromText.
    ''' </summary>
    Private Sub History_SpreadDisplay(pss As IEnumerable(Of PsyTherapyModel),
                                      Optional ListKeyWord As List(Of String) = Nothing)
        Dim GroupGubun As String = "(NN021|NN022|NN023|NN040|NN062|NN090)"

        Dim Gubun As String = ""

        Dim sheet As FarPoint.Win.Spread.SheetView = sprPsyList.Sheets(0)
        With sheet
            ' Row 0's model is captured before the grid is cleared, so it can be put back on the
            ' new row 0.
            Dim HeadTag As Object = CellX(sheet, 0, "작성일자").Tag
            .RowCount = 0
            ' On a sheet that has just been emptied, GetLastNonEmptyRow returns -1, so writing
            ' starts at row 0.
            Dim RowNo As Integer = .GetLastNonEmptyRow + 1
            Dim RichText As FarPoint.Win.Spread.CellType.RichTextCellType = Nothing


            ' Rows are over-allocated, one per result up front and more as needed. The trim after
            ' the loop removes whatever is left unused.
            .RowCount = .RowCount + pss.Count
            For Each ps In pss
                ' If the write position reaches the row count, 100 more rows are added so cell
                ' access stays in range.
                If .RowCount <= RowNo Then
                    .RowCount += 100
                End If

                .RowCount += 1
                .Cells(RowNo, 0, RowNo, .ColumnCount - 1).BackColor = Color.LightSteelBlue
                .Cells(RowNo, 0, RowNo, .ColumnCount - 1).Font = New Font("gulim", 9)
                .Cells(RowNo, 0, RowNo, .ColumnCount - 1).ForeColor = Color.Blue

                sNode_Create(sprPsyList.Sheets(0), RowNo, .Columns("C").Index, CStr(ps.Auto), "", PlusImage, MinusImage)

                CellX(sheet, RowNo, "작성일자").Value = Format(Val(ps.Ymd), "0000-00-00")
                ' Keeps GetPsyTherapyList working for the next Ctrl+F. Every other tag written
                ' here is a PsyTherapyModel or a string, not a PsySingleTherapyModel, so
                ' TopChange's paging test does not match these rows.
                If RowNo = 0 Then CellX(sheet, RowNo, "작성일자").Tag = HeadTag

                If Regex.IsMatch(ps.Gubun, GroupGubun) = True Then
                    Gubun = "집단"
                Else
                    Gubun = "개인"
                End If

                ' Same header format as ListLoad, but the doctor name comes from the DoctorMyung
                ' alias.
                CellX(sheet, RowNo, "치료정보").Value = $"【{Gubun}】☞『 {ps.Ysmyung} / {ps.Jinchal} {ps.DoctorMyung}』"
                RowNo = RowNo + 1

                .RowCount += 1
                .Cells(RowNo, 0, RowNo, .ColumnCount - 1).BackColor = Color.White
                .Cells(RowNo, 0, RowNo, .ColumnCount - 1).Font = New Font("gulim", 9)
                .Cells(RowNo, 0, RowNo, .ColumnCount - 1).ForeColor = Color.Black

                CellX(sheet, RowNo, "C").CellType = Nothing

                .AddSpanCell(RowNo, 1, 1, 2)
                ' This PsyTherapyModel tag is replaced by the plain content string in each branch
                ' below.
                CellX(sheet, RowNo, "작성일자").Tag = ps
                CellX(sheet, RowNo, "치료정보").Tag = "0"

                sNode_SubCreate(sv, RowNo, .Columns("C").Index, CStr(ps.Auto))
                Dim RichText_work As New FarPoint.Win.Spread.CellType.RichTextCellType

                RichText_work.Multiline = True
                RichText_work.WordWrap = True
                RichText_work.ReadOnly = True
                RichText_work.ScrollBars = RichTextBoxScrollBars.Vertical
                RichText_work.MaxLength = 9999999
                CellX(sheet, RowNo, "작성일자").CellType = RichText_work
                CellX(sheet, RowNo, "작성일자").Locked = False
                CellX(sheet, RowNo, "작성일자").HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left

                ' Keyword mode uses a fresh rich text cell type without the scroll bar or
                ' MaxLength settings of RichText_work.
                If ListKeyWord IsNot Nothing Then
                    RichText = New FarPoint.Win.Spread.CellType.RichTextCellType With {
                        .ReadOnly = True,
                        .WordWrap = True,
                        .Multiline = True
                    }
                    CellX(sheet, RowNo, "작성일자").CellType = RichText

                    If Gubun = "집단" Then
                        ' Flattens line breaks to spaces, so "x" & vbCr & "y" becomes "x y". This
                        ' changes the model object in the result list itself.
                        ps.Program = (ps.Program.Replace(Environment.NewLine, " ").Replace(vbCrLf, " ").Replace(vbLf, " ").Replace(vbCr, " "))
                        ps.Theme = (ps.Theme.Replace(Environment.NewLine, " ").Replace(vbCrLf, " ").Replace(vbLf, " ").Replace(vbCr, " "))
                        ' Line breaks become the RTF \par control word before the text goes to
                        ' GetRTF_FromText. CRLF is replaced first, so each break turns into one
                        ' \par.
                        Dim contentTextStr = ps.Content.Replace(Environment.NewLine, "\par").Replace(vbCrLf, "\par").Replace(vbLf, "\par").Replace(vbCr, "\par")
                        Dim groupstr = " ※ 프로그램: " & ps.Program & " / 주제: " & ps.Theme & $"{vbCrLf} {vbCrLf} {contentTextStr} "
                        CellX(sheet, RowNo, "작성일자").Value = clsSelectionTextColor.GetRTF_FromText(groupstr, ListKeyWord.ToArray, Nothing)
                        ' The tag keeps the unhighlighted plain content, while the cell shows the
                        ' RTF value.
                        CellX(sheet, RowNo, "작성일자").Tag = ps.Content
                    Else
                        CellX(sheet, RowNo, "작성일자").Value = clsSelectionTextColor.GetRTF_FromText(ps.Content, ListKeyWord.ToArray, Nothing)
                        CellX(sheet, RowNo, "작성일자").Tag = ps.Content
                    End If

                Else
                    If Gubun = "집단" Then
                        ps.Program = (ps.Program.Replace(Environment.NewLine, " ").Replace(vbCrLf, " ").Replace(vbLf, " ").Replace(vbCr, " "))
                        ps.Theme = (ps.Theme.Replace(Environment.NewLine, " ").Replace(vbCrLf, " ").Replace(vbLf, " ").Replace(vbCr, " "))
                        CellX(sheet, RowNo, "작성일자").Value = $"※ 프로그램: {ps.Program} / 주제: {ps.Theme} " & vbNewLine & vbNewLine & ps.Content
                        CellX(sheet, RowNo, "작성일자").Tag = ps.Content
                    Else
                        CellX(sheet, RowNo, "작성일자").Value = ps.Content
                        CellX(sheet, RowNo, "작성일자").Tag = ps.Content
                    End If
                End If
                CellX(sheet, RowNo, "C").Locked = True
                CellX(sheet, RowNo, "작성일자").Locked = True

                ' Same height cap as ListLoad: rows taller than the control get its height minus
                ' 100, passed through Clamp, and the tag "S".
                Dim sx As Integer = .GetPreferredRowHeight(RowNo, True)

                If sprPsyList.Height < sx Then
                    .Rows(RowNo).Height = Clamp(sprPsyList.Height - 100, 20, 9999)
                    .Rows(RowNo).Tag = "S"
                Else
                    .Rows(RowNo).Height = sx
                    .Rows(RowNo).Tag = ""
                End If
                RowNo = RowNo + 1
            Next

        End With

        ' Removes the rows over-allocated above. This must run before node hiding so that step
        ' covers only real rows.
        sv.RowCount = sv.GetLastNonEmptyRow + 1 ' NodeHide

        If chkNode.Checked = False Then
            sNode_HideMode(sv, 0, New Integer() {sv.Columns("C").Index})
        End If

    End Sub

    ''' <summary>
    ''' Runs one keyword query per date chunk for the patient identified by row 0's model and
    ''' returns every match. It returns Nothing when the grid is empty, row 0 holds no model, or the
    ''' model's Gubun is empty.
    ''' </summary>
    Private Function GetPsyTherapyList(sDt As DateTime, eDt As DateTime, KeywordList As List(Of String), Gubun As String) As List(Of PsyTherapyModel)
        If sprPsyList.Sheets(0).RowCount < 1 Then Return Nothing

        ' Builds one OR group over the keywords. With keywords a and b and field ps_content, it
        ' yields (ps_content Like '%a%' OR ps_content LIKE '%b%'). Each keyword goes through
        ' SqlText first.
        Dim keyWordFunc As New FieldNameSelector(Of String, String)(
            Function(FieldName As String) As String
                Return $"({FieldName} Like '%{Join(KeywordList.Select(Function(keyword) SqlText(keyword)).ToArray, "%' OR " & FieldName & " LIKE '%")}%') "
            End Function
        )

        Dim psm As PsySingleTherapyModel = Nothing

        With sprPsyList.Sheets(0)
            ' Row 0 must be a header row written by ListLoad. History_SpreadDisplay carries that
            ' row's model over to its own row 0, so a later search finds it here as well.
            psm = CellX(sprPsyList.Sheets(0), 0, "작성일자").Tag

            ' A grid whose row 0 holds no model gets a message asking for the patient to be
            ' selected again.
            If psm Is Nothing Then
                Msg("환자를 다시 선택해주세요", MessageBoxButtons.OK, 1, "")
                Return Nothing
            End If
            If psm.Gubun = "" Then Return Nothing

            ' ListLoad never fills Saup, so the first search looks it up from the doctor code and
            ' date. The result stays on the model for later searches.
            If psm.Saup = "" Then
                psm.Saup = DoctorSaupSeek3(psm.Jinchal, psm.Ymd)
            End If
        End With

        Dim pss As New List(Of PsyTherapyModel)
        ' Registered before any query runs, so the result columns can land on PsyTherapyModel's
        ' properties through their Column attributes.
        DapperMapper.SetTypeMap(GetType(PsyTherapyModel))

        ' Each date pair from LoopDayRange gets its own query, and both ends are inclusive in the
        ' ps_ymd filter.
        For Each dr In DateUtils.LoopDayRange(sDt, eDt, 15)
            Dim sQuery_See As String = ""

            If Gubun = "" Then
                sQuery_See = $" SELECT *, ps_jinchal as psJinchal,
             (SELECT pg_jinchal from psygrouptherapy where pg_auto = ps_pgauto) pgJinchal,
             (SELECT doctor_name FROM doctor  
             WHERE doctor_code =
              CASE WHEN (SELECT pg_jinchal FROM psygrouptherapy WHERE pg_auto = ps_pgauto) IS NULL 
                   THEN ps_jinchal
                   ELSE (SELECT pg_jinchal FROM psygrouptherapy WHERE pg_auto = ps_pgauto)
              END
             AND  doctor_ymd <= (
              CASE WHEN (SELECT pg_jinchal FROM psygrouptherapy WHERE pg_auto = ps_pgauto) IS NULL 
                   THEN ps_ymd 
                   ELSE (SELECT pg_ymd FROM psygrouptherapy WHERE pg_auto = ps_pgauto)
              END           
             )
             AND (doctor_jungji = '' or doctor_jungji >= 
              CASE WHEN (SELECT pg_jinchal FROM psygrouptherapy WHERE pg_auto = ps_pgauto) IS NULL 
                   THEN ps_ymd
                   ELSE (SELECT pg_ymd FROM psygrouptherapy WHERE pg_auto = ps_pgauto)
              END
             )
             ORDER BY doctor_ymd DESC LIMIT 1) doctor_myung 
             FROM psysingletherapy 
             WHERE ps_saup = '{SqlText(psm.Saup)}' 
             AND ps_chart = '{SqlText(psm.Chart)}'
             AND ps_cancel <> '1'"
                ' With an empty keyword list, no content filter is added, and the query returns
                ' every note in the chunk for the selected filter.
                If KeywordList.Count > 0 Then
                    sQuery_See &= $"AND ({keyWordFunc.Invoke("ps_content")})"
                End If
                sQuery_See &= $" AND (ps_ymd >= '{dr.Item1:yyyyMMdd}' AND ps_ymd <= '{dr.Item2:yyyyMMdd}')
             ORDER BY ps_ymd DESC, ps_dup ASC "

            ElseIf Gubun = "1" Then
                sQuery_See = $" SELECT *,  (SELECT doctor_name FROM doctor 
                           WHERE doctor_code = ps_jinchal 
                           AND doctor_ymd <= ps_ymd
                           AND (doctor_jungji = '' or doctor_jungji >= ps_ymd)
                           ORDER BY doctor_ymd DESC LIMIT 1) doctor_myung
              FROM psysingletherapy 
              WHERE ps_saup = '{SqlText(psm.Saup)}' 
              AND ps_chart = '{SqlText(psm.Chart)}'
              AND ps_gubun NOT IN ('NN021', 'NN022', 'NN023', 'NN040', 'NN062', 'NN090') 
              AND ps_cancel <> '1'"
                If KeywordList.Count > 0 Then
                    sQuery_See &= $"AND ({keyWordFunc.Invoke("ps_content")})"
                End If

                sQuery_See &= $" AND(ps_ymd >= '{dr.Item1:yyyyMMdd}' AND ps_ymd <= '{dr.Item2:yyyyMMdd}')
              ORDER BY ps_ymd DESC, ps_dup ASC"

            ElseIf Gubun = "2" Then
                sQuery_See = $" SELECT *, (SELECT pg_jinchal from psygrouptherapy where pg_auto = ps_pgauto) pgJinchal,
                         (SELECT doctor_name FROM doctor WHERE doctor_code = (SELECT pg_jinchal FROM psygrouptherapy WHERE pg_auto = ps_pgauto)
                         AND  doctor_ymd <= (SELECT pg_ymd FROM psygrouptherapy WHERE pg_auto = ps_pgauto)
                         AND (doctor_jungji = '' or doctor_jungji >= (SELECT pg_ymd FROM psygrouptherapy WHERE pg_auto = ps_pgauto))
                         ORDER BY doctor_ymd DESC LIMIT 1) doctor_myung 
               FROM psysingletherapy 
               WHERE ps_gubun IN ('NN021', 'NN022', 'NN023', 'NN040', 'NN062', 'NN090') 
               AND ps_saup = '{SqlText(psm.Saup)}' 
               AND ps_chart = '{SqlText(psm.Chart)}'
               AND ps_cancel <> '1'"
                If KeywordList.Count > 0 Then
                    sQuery_See &= $"AND ({keyWordFunc.Invoke("ps_content")})"
                End If
                sQuery_See &= $" AND (ps_ymd >= '{dr.Item1:yyyyMMdd}' AND ps_ymd <= '{dr.Item2:yyyyMMdd}')
               ORDER BY ps_ymd DESC, ps_dup ASC "
            End If

            ' Each chunk's rows are appended in chunk order. HistoryLoad_Keyword restores the
            ' overall order afterwards.
            Dim See = DpQuery(Of PsyTherapyModel)(DbConnection, sQuery_See, Nothing, "cs2002")
            pss.AddRange(See)
        Next

        Return pss
    End Function

    ''' <summary>
    ''' A date change clears the grid and reloads with the all-notes query, whatever filter is
    ''' ticked.
    ''' </summary>
    Private Sub dtpYmd_TextChanged(sender As Object, e As EventArgs) Handles dtpYmd.TextChanged
        If FormLoadChk = False Then Exit Sub
        If Public_Main Is Nothing Then Exit Sub

        Dim Jr As cspCalculateStructure.clsCalculateStructure.jrRecord = Public_Main.Jr
        Dim It As cspCalculateStructure.clsCalculateStructure.ittRecord = Public_Main.It
        sv.RowCount = 0
        ListLoad(Jr, It)
    End Sub

    ''' <summary>
    ''' One psysingletherapy row as returned by the keyword queries. Each Column attribute names the
    ''' result column its property takes, and string properties start as String.Empty.
    ''' </summary>
    Public Class PsyTherapyModel
        <Column("ps_auto")> Public Property Auto As Double
        <Column("ps_pgauto")> Public Property Pgauto As Double
        <Column("ps_gubun")> Public Property Gubun As String = String.Empty
        <Column("ps_cancel")> Public Property Cancel As String = String.Empty
        <Column("ps_saup")> Public Property Saup As String = String.Empty
        <Column("ps_weibgu")> Public Property Weibgu As String = String.Empty
        <Column("ps_chart")> Public Property Chart As String = String.Empty
        <Column("ps_jinchal")> Public Property Jinchal As String = String.Empty
        <Column("ps_ymd")> Public Property Ymd As String = String.Empty
        <Column("ps_dup")> Public Property Dup As Integer
        <Column("ps_stime")> Public Property Stime As String = String.Empty
        <Column("ps_etime")> Public Property Etime As String = String.Empty
        <Column("ps_suname")> Public Property Suname As String = String.Empty
        <Column("ps_ibymd")> Public Property Ibymd As String = String.Empty
        <Column("ps_sex")> Public Property Sex As String = String.Empty
        <Column("ps_age")> Public Property Age As Integer
        <Column("ps_bscode")> Public Property Bscode As String = String.Empty
        <Column("ps_groupindex")> Public Property Groupindex As String = String.Empty
        <Column("ps_group")> Public Property Group As String = String.Empty
        <Column("ps_groupname")> Public Property Groupname As String = String.Empty
        <Column("ps_program")> Public Property Program As String = String.Empty
        <Column("ps_theme")> Public Property Theme As String = String.Empty
        <Column("ps_content")> Public Property Content As String = String.Empty
        <Column("ps_contentrtf")> Public Property Contentrtf As String = String.Empty
        <Column("ps_yscode")> Public Property Yscode As String = String.Empty
        <Column("ps_ysmyung")> Public Property Ysmyung As String = String.Empty
        <Column("ps_jyauto")> Public Property Jyauto As Double
        <Column("ps_indate")> Public Property Indate As String = String.Empty
        <Column("ps_username")> Public Property Username As String = String.Empty
        <Column("ps_update")> Public Property Update As String = String.Empty
        <Column("ps_updateuser")> Public Property Updateuser As String = String.Empty
        <Column("ps_cadate")> Public Property Cadate As String = String.Empty
        <Column("ps_canceluser")> Public Property Canceluser As String = String.Empty
        <Column("ps_etc1")> Public Property Etc1 As String = String.Empty
        <Column("ps_etc2")> Public Property Etc2 As String = String.Empty
        <Column("ps_etc3")> Public Property Etc3 As String = String.Empty
        <Column("ps_etc4")> Public Property Etc4 As String = String.Empty
        <Column("ps_etc5")> Public Property Etc5 As String = String.Empty
        <Column("ps_docdate")> Public Property Docdate As String = String.Empty
        <Column("ps_docuser")> Public Property Docuser As String = String.Empty
        ''' <summary>
        ''' Binary columns; no code in this form reads these four properties.
        ''' </summary>
        <Column("ps_insign")> Public Property Insign As Byte()
        <Column("ps_docsign")> Public Property Docsign As Byte()
        <Column("ps_upsign")> Public Property Upsign As Byte()
        <Column("ps_dcsign")> Public Property Dcsign As Byte()
        <Column("ps_incert")> Public Property Incert As String = String.Empty
        <Column("ps_doccert")> Public Property Doccert As String = String.Empty
        <Column("ps_upcert")> Public Property Upcert As String = String.Empty
        <Column("ps_dccert")> Public Property Dccert As String = String.Empty
        <Column("ps_etc6")> Public Property Etc6 As String = String.Empty
        <Column("ps_etc7")> Public Property Etc7 As String = String.Empty
        <Column("ps_etc8")> Public Property Etc8 As String = String.Empty
        <Column("ps_etc9")> Public Property Etc9 As String = String.Empty
        <Column("ps_etc10")> Public Property Etc10 As String = String.Empty
        ''' <summary>
        ''' These three map the aliased subquery columns. The individual filter's query selects no
        ''' psJinchal or pgJinchal, so for those results these two keep their String.Empty defaults.
        ''' </summary>
        <Column("psJinchal")> Public Property PsJinchal As String = String.Empty
        <Column("pgJinchal")> Public Property PgJinchal As String = String.Empty
        <Column("doctor_myung")> Public Property DoctorMyung As String = String.Empty
    End Class
End Class
