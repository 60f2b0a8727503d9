Imports cspModCommon
Imports cspModComSpread
Imports cspVarSetup.clsVarSetup
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports cspCalculateStructure
Imports DevComponents.AdvTree
Imports cspCalculateStructure.clsCalculateStructure
Imports DevComponents.DotNetBar.SuperGrid
Imports DevComponents.DotNetBar.SuperGrid.Style
Imports cspModels
Imports cspModels.Jinryo
''' <summary>
''' Shared helpers for several screens. Most of them build SQL text, run it through
''' modCommon.My_SELECT against DbConnection and the database in WSREC.DBDir, and turn the first row
''' or all rows into a string, flag, combo list or grid or sheet setting. HiraDurCheck chains
''' several table checks before an item is accepted: DurAgeNot and DurAgeCheck, a female-only check,
''' and DurNot against each grid row. Each hit shows a Yes/No prompt, and the chain stops with False
''' when the user answers No. JyRecordSet turns one saved DataRow into a jyRecord, using GetDanga
''' and further price queries, and it raises the ByRef counters and flags the caller passes across
''' rows. Module state consists of GumsaNames, which GumSaName fills from WSREC, and
''' TimeStampRecords.
''' </summary>
Module modPublic
    ''' <summary>
    ''' Win32 timeGetTime from winmm.dll returns the milliseconds since the system started, and the
    ''' value wraps around after about 49.7 days.
    ''' </summary>
    Public Declare Function timeGetTime Lib "winmm.dll" () As Integer
    ''' <summary>
    ''' Declared with upper bound 5, so it holds six records, indexed 0 through 5.
    ''' </summary>
    Public TimeStampRecords(5) As modDataSeek.TimeStampRecord
    ''' <summary>
    ''' Empty until GumSaName runs, and after that each of its ten fields holds a non-empty label.
    ''' </summary>
    Public GumsaNames As GumsaMyung
    ''' <summary>
    ''' Ten label slots, 0 to 9, kept as separate fields rather than an array, so each slot is read
    ''' by its field name.
    ''' </summary>
    Structure GumsaMyung
        Public KichoGum0 As String
        Public KichoGum1 As String
        Public KichoGum2 As String
        Public KichoGum3 As String
        Public KichoGum4 As String
        Public KichoGum5 As String
        Public KichoGum6 As String
        Public KichoGum7 As String
        Public KichoGum8 As String
        Public KichoGum9 As String

        ''' <summary>
        ''' String fields of a new structure start as Nothing, and this sets all ten to "" so
        ''' comparisons and concatenation see empty text.
        ''' </summary>
        Public Sub Initialize()
            KichoGum0 = ""
            KichoGum1 = ""
            KichoGum2 = ""
            KichoGum3 = ""
            KichoGum4 = ""
            KichoGum5 = ""
            KichoGum6 = ""
            KichoGum7 = ""
            KichoGum8 = ""
            KichoGum9 = ""
        End Sub
    End Structure

    ''' <summary>
    ''' Chooses a day count. A positive days argument wins outright. Otherwise, when WeekChurbang is
    ''' "Y", the count comes from the Setup103 setting. In every other case it is 1. For example,
    ''' days 0 with Setup103 "45" falls outside 1..31 and becomes 1, while days 0 with the flag not
    ''' "Y" is also 1.
    ''' </summary>
    Public Function GetSearchDays(ByVal days As Integer) As Integer
        Dim result As Integer = 1

        If days > 0 Then
            result = days
        ElseIf WSREC.WeekChurbang = "Y" Then
            ' Val reads leading digits and gives 0 for text with no number, so a blank or
            ' non-numeric setting ends up as 1 through the range check below.
            result = CInt(Val(WSREC.Setup103))
            If result < 1 Or result > 31 Then result = 1
        End If
        ' The result passes through modCommon.Clamp with limits 1 and 99. At this point only a
        ' caller-supplied days value can be above 31, so days 150 is the case that meets the upper
        ' limit.
        Return modCommon.Clamp(Of Integer)(result, 1, 99)
    End Function

    ''' <summary>
    ''' Fills every slot from the matching WSREC field. An empty field falls back to a letter by
    ''' position, so slot 0 gets "A" and slot 9 gets "J"; for example, an empty KichoGum3 gives "D".
    ''' </summary>
    Public Sub GumSaName()
        GumsaNames.Initialize()
        If WSREC.KichoGum0 <> "" Then GumsaNames.KichoGum0 = WSREC.KichoGum0 Else GumsaNames.KichoGum0 = "A"
        If WSREC.KichoGum1 <> "" Then GumsaNames.KichoGum1 = WSREC.KichoGum1 Else GumsaNames.KichoGum1 = "B"
        If WSREC.KichoGum2 <> "" Then GumsaNames.KichoGum2 = WSREC.KichoGum2 Else GumsaNames.KichoGum2 = "C"
        If WSREC.KichoGum3 <> "" Then GumsaNames.KichoGum3 = WSREC.KichoGum3 Else GumsaNames.KichoGum3 = "D"
        If WSREC.KichoGum4 <> "" Then GumsaNames.KichoGum4 = WSREC.KichoGum4 Else GumsaNames.KichoGum4 = "E"
        If WSREC.KichoGum5 <> "" Then GumsaNames.KichoGum5 = WSREC.KichoGum5 Else GumsaNames.KichoGum5 = "F"
        If WSREC.KichoGum6 <> "" Then GumsaNames.KichoGum6 = WSREC.KichoGum6 Else GumsaNames.KichoGum6 = "G"
        If WSREC.KichoGum7 <> "" Then GumsaNames.KichoGum7 = WSREC.KichoGum7 Else GumsaNames.KichoGum7 = "H"
        If WSREC.KichoGum8 <> "" Then GumsaNames.KichoGum8 = WSREC.KichoGum8 Else GumsaNames.KichoGum8 = "I"
        If WSREC.KichoGum9 <> "" Then GumsaNames.KichoGum9 = WSREC.KichoGum9 Else GumsaNames.KichoGum9 = "J"
    End Sub

    ''' <summary>
    ''' Loads kt rows whose code starts with "48", skipping sub-code "00". Characters 3-4 of each
    ''' code become the key and kt_myung the display text. ComObj is late-bound, so any control with
    ''' DataSource, DisplayMember and ValueMember works. With no rows the control is left untouched.
    ''' </summary>
    Public Sub MCombox_Group(ByVal ComObj As Object)
        Dim SQL As String
        Dim LoadDt As New DataTable

        SQL = ""
        SQL += vbLf + "Select substring(kt_code, 3,2) as kt_code, kt_myung"
        SQL += vbLf + "from kt"
        SQL += vbLf + "WHERE substring(kt_code,1,2) = '48'"
        ' The query has no ORDER BY, so items appear in whatever order the database returns them.
        SQL += vbLf + "AND substring(kt_code, 3,2) <> '00'"

        LoadDt = modCommon.My_SELECT(DbConnection, SQL, WSREC.DBDir)
        If LoadDt.Rows.Count > 0 Then
            Dim ItmsD = New Dictionary(Of String, String)()

            For Each dr As DataRow In LoadDt.Rows
                ' Dictionary.Add throws when two rows give the same two-character key, for example
                ' two codes sharing characters 3-4.
                ItmsD.Add(dr("kt_code"), dr("kt_myung"))
            Next

            ' A BindingSource over a dictionary lists KeyValuePair items, which is why the members
            ' are named "Value" for the shown text and "Key" for the selected value.
            ComObj.DataSource = New BindingSource(ItmsD, Nothing)
            ComObj.DisplayMember = "Value"
            ComObj.ValueMember = "Key"
        End If

        LoadDt = Nothing
    End Sub

    ''' <summary>
    ''' Same pattern as MCombox_Group but for codes starting with "16". It uses the SQL mid()
    ''' function, orders by kt_code, and leaves nothing selected after binding.
    ''' </summary>
    Public Sub MCombox_Kwamok(ByVal ComObj As Object)
        Dim SQL As String
        Dim LoadDt As New DataTable

        SQL = ""
        SQL += vbLf + "SELECT mid(kt_code, 3,2) as Code, kt_myung as Myung"
        SQL += vbLf + "FROM kt"
        SQL += vbLf + "WHERE mid(kt_code,1,2) = '16'"
        SQL += vbLf + " AND mid(kt_code, 3,2) <> '00'"
        SQL += vbLf + "ORDER BY kt_code"


        LoadDt = modCommon.My_SELECT(DbConnection, SQL, WSREC.DBDir)
        If LoadDt.Rows.Count > 0 Then
            Dim ItmsD = New Dictionary(Of String, String)()

            For Each dr As DataRow In LoadDt.Rows
                ItmsD.Add(dr("Code"), dr("Myung"))
            Next

            ComObj.DataSource = New BindingSource(ItmsD, Nothing)
            ComObj.DisplayMember = "Value"
            ComObj.ValueMember = "Key"
            ' -1 clears the automatic selection of the first item that binding would otherwise
            ' make.
            ComObj.SelectedIndex = -1
        End If

        LoadDt = Nothing
    End Sub

    ''' <summary>
    ''' Adds one fixed-width column header to the columns shown for a node's children in the tree.
    ''' </summary>
    Public Sub SetTree(ByVal Parent As DevComponents.AdvTree.Node, ByVal ColWidth As Integer, ByVal Htext As String)
        Dim col As New DevComponents.AdvTree.ColumnHeader
        col.Text = Htext
        col.Width.Absolute = ColWidth
        Parent.NodesColumns.Add(col)
    End Sub

    ''' <summary>
    ''' Configures an existing column by index, so ColNum must already exist in Panel.Columns. Name
    ''' is set to the header text, which lets code such as HiraDurCheck address cells by that text.
    ''' ColType "0"-"6" picks an editor type, and "" or any other value leaves the current editor as
    ''' it was.
    ''' </summary>
    Public Sub MCSetGrid(ByVal Panel As GridPanel, ByVal ColNum As Integer, ByVal ColWidth As Integer, ByVal Htext As String, ByVal ColAlignment As DevComponents.DotNetBar.SuperGrid.Style.Alignment, ByVal ColType As String)
        Panel.Columns(ColNum).HeaderText = Htext
        Panel.Columns(ColNum).Name = Htext
        Panel.Columns(ColNum).Width = ColWidth
        Panel.Columns(ColNum).CellStyles.Default.Alignment = ColAlignment

        Select Case ColType
            Case ""
            Case "0"
                Panel.Columns(ColNum).EditorType = GetType(GridLabelXEditControl)
            Case "1"
                Panel.Columns(ColNum).EditorType = GetType(GridComboBoxExEditControl)
            Case "2"
                Panel.Columns(ColNum).EditorType = GetType(GridCheckBoxXEditControl)
            Case "3"
                Panel.Columns(ColNum).EditorType = GetType(GridRadialMenuEditControl)
            Case "4"
                Panel.Columns(ColNum).EditorType = GetType(GridProgressBarXEditControl)
            Case "5"
                Panel.Columns(ColNum).EditorType = GetType(GridRatingStarEditControl)
            Case "6"
                Panel.Columns(ColNum).EditorType = GetType(GridImageEditControl)
            Case Else
        End Select
    End Sub


    ''' <summary>
    ''' Returns the colour string stored for a code, optionally narrowed by Jinchal. When no row
    ''' matches, the result is "000000". If several rows match, the first row returned wins, because
    ''' there is no ORDER BY.
    ''' </summary>
    Public Function YsColorRead(ByVal Jinchal As String, ByVal ysCode As String) As String
        Dim SQL As String
        Dim LoadDt As New DataTable

        ' Creates the yscolor table first when needed, so the SELECT does not fail on a database
        ' that lacks it.
        modCommon.TableCreate(DbConnection, "", WSREC.DBDir, "yscolor")

        SQL = ""
        SQL += vbLf + "SELECT yc_color"
        SQL += vbLf + "FROM yscolor "
        SQL += vbLf + "WHERE yc_code = '" + ysCode + "' "
        If Jinchal <> "" Then
            SQL += vbLf + "  AND yc_jinchal = '" + Jinchal + "' "
        End If
        LoadDt = modCommon.My_SELECT(DbConnection, SQL, WSREC.DBDir)
        If LoadDt.Rows.Count = 0 Then
            YsColorRead = "000000"
        Else
            YsColorRead = Trim(LoadDt.Rows(0)("yc_color") & "")
        End If

        LoadDt = Nothing
    End Function

    ''' <summary>
    ''' Runs the checks in a fixed order: status of the code, age rules, the female-only rule, then
    ''' pairs against rows already in Panel. Each hit prompts Yes/No. No returns False at once and
    ''' skips every later check, while Yes moves on to the next one. The function returns True when
    ''' nothing is found or every warning is confirmed.
    ''' </summary>
    Public Function HiraDurCheck(ByVal Panel As GridPanel,
                                 ByVal wJr As jrRecord,
                                 ByVal wJy As jyRecord,
                                 ByVal Ymd As String,
                                 ByVal wWj As wjtRecord) As Boolean
        Dim LoadDT = New DataTable
        Dim SQL As String = ""
        Dim mgsg As String = ""

        Dim spcAge As String = ""
        Dim spcAgeUnit As String = ""
        Dim agePrscndcd As String
        Dim RMK As String = ""
        Dim incomReason As String = ""

        Dim dPanel As GridPanel
        Dim gRow As GridRow
        Dim hyGumsaMyeong As String = ""
        Dim hyCome As String = ""
        Dim hySungbun As String = ""
        Dim itemCome As String = ""
        Dim wI As Integer

        SQL = ""
        SQL += vbLf + "SELECT medc_cd, medc_inf_type, rmk "
        SQL += vbLf + "FROM tbjbd48 "
        SQL += vbLf + "WHERE medc_cd = '" + wJy.yCode + "' "
        SQL += vbLf + "  AND medc_inf_type IN ( 'A', 'B', 'C', 'D' ) "
        SQL += vbLf + "  AND adpt_type = '0' "
        ' Ymd is compared as text against the range columns, so it must use the same fixed-width
        ' yyyyMMdd form for BETWEEN to order correctly.
        SQL += vbLf + "  AND '" + Ymd + "' BETWEEN adpt_fr_dt AND adpt_to_dt "
        ' Newest start date first, and only row 0 is used below, so the most recent rule in force
        ' on Ymd decides the message.
        SQL += vbLf + "ORDER BY adpt_fr_dt DESC "

        LoadDT = modCommon.My_SELECT(DbConnection, SQL, WSREC.DBDir)
        If LoadDT.Rows.Count > 0 Then
            Dim tmpA As String = Trim(LoadDT.Rows(0)("medc_inf_type") & "")
            RMK = Trim(LoadDT.Rows(0)("RMK") & "")
            mgsg = ""
            ' Types A-D each get their own message with rmk appended. Any other value leaves mgsg
            ' empty, so no prompt appears.
            Select Case UCase(tmpA)
                Case "A"
                    mgsg = wJy.Myung + "[" + wJy.yCode + "] 은(는) 안정성문제로 급여중지되었습니다.!!" + vbCrLf + vbCrLf + "금기사유===>" + vbCrLf + RMK
                Case "B"
                    mgsg = wJy.Myung + "[" + wJy.yCode + "] 은(는) 허가취소되었습니다.!!" + vbCrLf + vbCrLf + "금기사유===>" + vbCrLf + RMK
                Case "C"
                    mgsg = wJy.Myung + "[" + wJy.yCode + "] 은(는) 급여중지되었습니다.!!" + vbCrLf + vbCrLf + "금기사유===>" + vbCrLf + RMK
                Case "D"
                    mgsg = wJy.Myung + "[" + wJy.yCode + "] 은(는) 제한적 급여중지되었습니다.!!" + vbCrLf + vbCrLf + "금기사유===>" + vbCrLf + RMK
            End Select
            If Trim(mgsg) <> "" Then
                If Msg(mgsg + vbCrLf + vbCrLf + "그래도 처방하시겠습니까?", MessageBoxButtons.YesNo) = DialogResult.No Then
                    LoadDT = Nothing
                    Return False
                End If
            End If
        End If
        LoadDT = Nothing

        ' Every later check keys on the ingredient code, so an item without one passes once the
        ' status check is done.
        If Trim(wJy.Sungbun) = "" Then Return True

        mgsg = ""
        ' DurAgeNot returns True when tbjbd47 has an entry for this ingredient and code, and then
        ' the whole age check is skipped.
        If DurAgeNot(wJy.Sungbun, wJy.yCode, Ymd) = False Then
            'A : 연령금기, B : 임부금기
            '나이체크
            SQL = ""
            SQL += vbLf + "SELECT gnl_nm_cd, spc_age, spc_age_unit, age_prs_cnd_cd "
            SQL += vbLf + "FROM tbjbd44 "
            SQL += vbLf + "WHERE gnl_nm_cd = '" + wJy.Sungbun + "' "
            SQL += vbLf + "  AND '" + Ymd + "' BETWEEN adpt_fr_dt AND adpt_to_dt "
            SQL += vbLf + "  AND adpt_type = '0' "
            SQL += vbLf + "ORDER BY adpt_fr_dt DESC "

            LoadDT = modCommon.My_SELECT(DbConnection, SQL, WSREC.DBDir)
            If LoadDT.Rows.Count > 0 Then
                ' Every matching age row is checked, not just the newest, so one item can raise
                ' several prompts in a row.
                For wI = 0 To LoadDT.Rows.Count - 1
                    spcAge = Trim(LoadDT.Rows(wI)("spc_age") & "")
                    spcAgeUnit = Trim(LoadDT.Rows(wI)("spc_age_unit") & "")
                    agePrscndcd = Trim(LoadDT.Rows(wI)("age_prs_cnd_cd") & "")
                    ' DurAgeCheck fills mgsg through its ByRef argument, and only a True result
                    ' triggers the prompt.
                    If DurAgeCheck(Ymd, wWj.Jumin, spcAge, spcAgeUnit, agePrscndcd, wJy.yCode, wJy.Myung,
                                    mgsg) = True Then
                        If Msg(mgsg + vbCrLf + vbCrLf + "그래도 처방하시겠습니까?", MessageBoxButtons.YesNo) = DialogResult.No Then
                            LoadDT = Nothing
                            Return False
                        End If
                    End If
                Next
            End If
            LoadDT = Nothing
        End If

        mgsg = ""
        ' Runs only for sex "F", a jr date at or after the fixed cut-off (compared as text) and
        ' Gongje "1".
        If UCase(wJr.Sex) = "F" And Trim(wJr.Ymd) >= "20090401" And Trim(wJr.Gongje) = "1" Then
            '임부체크 (여성만 처리)
            '1.성분코드로 검색
            SQL = ""
            SQL += vbLf + "SELECT elmt_cd, exam_type, contrad_grade, incomp_reason "
            SQL += vbLf + "FROM tbjbd63 "
            SQL += vbLf + "WHERE elmt_cd = '" + wJy.Sungbun + "' "
            SQL += vbLf + "  AND adpt_type = '0' "
            SQL += vbLf + "  AND '" + Ymd + "' BETWEEN adpt_fr_dt AND adpt_to_dt "
            SQL += vbLf + "ORDER BY adpt_fr_dt DESC "

            LoadDT = modCommon.My_SELECT(DbConnection, SQL, WSREC.DBDir)

            If LoadDT.Rows.Count > 0 Then
                If Trim(wJr.Gongje) = "1" Then
                    Dim exmt As String = Trim(LoadDT.Rows(0)("exam_type") & "")
                    Dim contradict As String = Trim(LoadDT.Rows(0)("contrad_grade") & "")
                    incomReason = Trim(LoadDT.Rows(0)("incomp_Reason") & "")

                    ' Only row 0, the newest rule, is used. Grades "1", "2" and "M" produce a
                    ' message, and any other grade gives no prompt.
                    Select Case UCase(contradict)
                        Case "1"  '임부금기(1등급)
                            mgsg = wJy.Myung + "[" + wJy.yCode + "] 은(는) 임부금기(1등급)입니다.!!" + vbCrLf + vbCrLf + "금기사유===>" + vbCrLf + incomReason
                        Case "2"
                            mgsg = wJy.Myung + "[" + wJy.yCode + "] 은(는) 임부금기(2등급)입니다.!!" + vbCrLf + vbCrLf + "금기사유===>" + vbCrLf + incomReason
                        Case "M"
                            mgsg = wJy.Myung + "[" + wJy.yCode + "] 은 임부금기(1등급 또는 2등급)입니다" + vbCrLf + vbCrLf + "금기사유===>" + vbCrLf + incomReason
                    End Select
                    If Trim(mgsg) <> "" Then
                        If Msg(mgsg + vbCrLf + vbCrLf + "그래도 처방하시겠습니까?", MessageBoxButtons.YesNo) = DialogResult.No Then
                            LoadDT = Nothing
                            Return False
                        End If
                    End If
                End If
            End If
            LoadDT = Nothing
        End If

        mgsg = ""
        '병용금기
        dPanel = Panel
        ' Checks the new item against every row already in the grid, using the cells named 명칭,
        ' 전산코드, 성분코드, 처방일자 and DC.
        For wI = 0 To dPanel.Rows.Count - 1
            gRow = dPanel.Rows(wI)
            ' A row is skipped only when it is both hidden and marked DC "1". Hidden rows without
            ' that mark and visible DC rows are still checked.
            If Not (gRow.Visible = False And gRow.Cells("DC").Value = "1") Then
                hyGumsaMyeong = Trim(gRow.Cells("명칭").Value)
                hyCome = Trim(gRow.Cells("전산코드").Value)
                hySungbun = Trim(gRow.Cells("성분코드").Value)
                itemCome = Trim(gRow.Cells("처방일자").Value)

                ' A grid row takes part only if it has an ingredient and a code and its date
                ' equals Ymd, so items on other dates never trigger this warning.
                If Trim(hySungbun) <> "" And Trim(hyCome) <> "" And Trim(itemCome) = Trim(Ymd) Then
                    ' Either tbjbd46 exception, one for the new item's code or one for the row's
                    ' code, cancels the pair check. AndAlso skips the second lookup when the first
                    ' already finds one.
                    If DurNot(wJy.Sungbun, hySungbun, wJy.yCode, Ymd) = False AndAlso DurNot(wJy.Sungbun, hySungbun, hyCome, Ymd) = False Then
                        SQL = ""
                        SQL += vbLf + "SELECT dur_cd_a, dur_cd_b, incomp_medc_dt, unit_type "
                        SQL += vbLf + "FROM tbjbd43 "
                        ' The pair is looked up only as (new ingredient, row ingredient). A rule
                        ' stored only in the reverse order is not found by this query.
                        SQL += vbLf + "WHERE dur_cd_a = '" + wJy.Sungbun + "' "
                        SQL += vbLf + "  AND dur_cd_b = '" + hySungbun + "' "
                        SQL += vbLf + "  AND '" + Ymd + "' BETWEEN adpt_fr_dt AND adpt_to_dt "
                        SQL += vbLf + "  AND adpt_type = '0' "

                        LoadDT = modCommon.My_SELECT(DbConnection, SQL, WSREC.DBDir)
                        If LoadDT.Rows.Count > 0 Then
                            mgsg = wJy.Myung + "[" + wJy.yCode + "] 과(와) " + hyGumsaMyeong + "[" + hyCome + "] 은 는 병용금기입니다."
                            If Msg(mgsg + vbCrLf + vbCrLf + "그래도 처방하시겠습니까?", MessageBoxButtons.YesNo) = DialogResult.No Then
                                LoadDT = Nothing
                                Return False
                            End If
                        End If
                        LoadDT = Nothing
                    End If
                End If
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' True when tbjbd47 holds a row for this ingredient and code that is in force on Ymd, meaning
    ''' the age rules do not apply to that code. False when no such row exists.
    ''' </summary>
    Public Function DurAgeNot(ByVal Sungbun As String, ByVal yCode As String, ByVal Ymd As String) As Boolean
        Dim LoadDT = New DataTable
        Dim SQL As String = ""

        SQL = ""
        SQL += vbLf + "SELECT medc_cd FROM tbjbd47 "
        SQL += vbLf + "WHERE gnl_nm_cd = '" + Sungbun + "' "
        SQL += vbLf + "  AND '" + Ymd + "' BETWEEN adpt_fr_dt AND adpt_to_dt "
        SQL += vbLf + "  AND medc_cd = '" + yCode + "' "
        SQL += vbLf + "ORDER BY medc_cd "
        LoadDT = modCommon.My_SELECT(DbConnection, SQL, WSREC.DBDir)
        If LoadDT.Rows.Count = 0 Then
            DurAgeNot = False
        Else
            DurAgeNot = True
        End If
    End Function

    ''' <summary>
    ''' Works out the birth date from the first 7 characters of Jumin, adds the rule age to it, and
    ''' compares Ymd with that limit under the condition in agePrscndcd. It returns True and fills
    ''' durMessage when the rule applies. Any invalid birth part returns False with an empty
    ''' message.
    ''' </summary>
    Public Function DurAgeCheck(ByVal Ymd As String, ByVal Jumin As String,
                                ByVal spcAge As Double, ByVal spcAgeUnit As String,
                                ByVal agePrscndcd As String, ByVal yCode As String,
                                ByVal ysMyung As String, ByRef durMessage As String,
                                Optional ByRef jyMessage As String = "") As Boolean
        Dim LoadDT = New DataTable
        Dim juminB As String = ""
        Dim juminG As String = ""

        Dim juminDate As String = ""
        Dim durAge As String = ""

        Dim Chk As Boolean = False

        durMessage = ""
        juminB = Left(Jumin, 6)
        juminG = Mid(Jumin, 7, 1)

        ' Rejects a blank or all-zero birth part, and any whose month is not 01-12 or whose day is
        ' not 01-31, compared as two-character text.
        If Trim(juminB) = "" Or Trim(juminB) = "000000" Or Not (Mid(juminB, 3, 2) > "00" And Mid(juminB, 3, 2) < "13") _
            Or Not (Mid(juminB, 5, 2) > "00" And Mid(juminB, 5, 2) < "32") Then
            Return False
        End If

        ' The 7th character picks the century prefix: 0 or 9 gives 18, 3, 4, 7 or 8 gives 20, and
        ' anything else, including 1 or 2, gives 19. For example, YYMMDD with digit 3 becomes
        ' 20YYMMDD.
        If Trim(juminG) = "0" Or Trim(juminG) = "9" Then  '1800년
            juminB = "18" + juminB
        ElseIf Trim(juminG) = "3" Or Trim(juminG) = "4" Then
            juminB = "20" + juminB
        ElseIf Trim(juminG) = "7" Or Trim(juminG) = "8" Then
            juminB = "20" + juminB
        Else
            juminB = "19" + juminB
        End If

        ' Dtrim formats the 8-digit text for IsDate. Impossible dates such as day 31 in a 30-day
        ' month stop here with False.
        If Not IsDate(Dtrim(juminB)) Then Return False

        ' The limit date is the birth date plus spcAge in weeks (unit 1), months (unit 2) or years
        ' (units 3, 4 and 6). Any other unit leaves juminDate empty.
        Select Case Trim(spcAgeUnit)
            Case "1"
                juminDate = Format(DateAdd("ww", spcAge, Dtrim(juminB)), "yyyyMMdd")
            Case "2"
                juminDate = Format(DateAdd("m", spcAge, Dtrim(juminB)), "yyyyMMdd")
            Case "3"
                juminDate = Format(DateAdd("yyyy", spcAge, Dtrim(juminB)), "yyyyMMdd")
            Case "4"
                juminDate = Format(DateAdd("yyyy", spcAge, Dtrim(juminB)), "yyyyMMdd")
            Case "6"
                juminDate = Format(DateAdd("yyyy", spcAge, Dtrim(juminB)), "yyyyMMdd")
        End Select

        DurAgeCheck = False
        ' The Double is stored as text, for example 12 becomes "12". Only units 1-3 get a suffix,
        ' so units 4 and 6 show a bare number in the message.
        durAge = spcAge
        Select Case spcAgeUnit
            Case "1" : durAge += "주"
            Case "2" : durAge += "개월"
            Case "3" : durAge += "세"
        End Select

        Chk = False
        ' Codes 1-4 test Ymd below, at or below, above, or at or above the limit date, as text. A
        ' 12-year rule with code 1 flags any Ymd earlier than the date the patient turns 12. With
        ' an empty limit, codes 3 and 4 flag any non-empty Ymd, while codes 1 and 2 do not.
        Select Case agePrscndcd
            Case "1"
                durAge += "미만"
                If Trim(Ymd) < Trim(juminDate) Then Chk = True
            Case "2"
                durAge += "이하"
                If Trim(Ymd) <= Trim(juminDate) Then Chk = True
            Case "3"
                durAge += "초과"
                If Trim(Ymd) > Trim(juminDate) Then Chk = True
            Case "4"
                durAge += "이상"
                If Trim(Ymd) >= Trim(juminDate) Then Chk = True
        End Select

        If Chk = True Then
            DurAgeCheck = True
            durMessage = ysMyung + "[" + yCode + "] 은(는) " + durAge + " 연령금기입니다."
        End If
    End Function

    ''' <summary>
    ''' Looks in yakga for products whose ingredient matches the first 4 characters and the 7th
    ''' character of Sungbun and whose characters 7-9 are in the listed set, in force on or before
    ''' Ymd. It returns True as soon as the newest row of any one product has ya_bigub equal to the
    ''' fixed text value. No rows gives False.
    ''' </summary>
    Public Function liquidToMedSeek(ByVal Sungbun As String, ByVal Ymd As String) As Boolean
        Dim LoadDT As New DataTable
        Dim SQL As String = ""
        Dim yCode As String = ""
        Dim yaCode As String = ""

        Dim bigub As String = ""
        Dim temp As Boolean = False

        SQL = ""
        SQL += vbLf + "SELECT * FROM yakga "
        SQL += vbLf + "WHERE LEFT(ya_sungbun, 4) = '" + Left(Sungbun, 4) + "' "
        SQL += vbLf + "  AND MID(ya_sungbun, 7, 1) = '" + Mid(Sungbun, 7, 1) + "' "
        ' Every listed value starts with "A", so together with the 7th-character match above, only
        ' a Sungbun whose 7th character is "A" can find rows.
        SQL += vbLf + "  AND MID(ya_sungbun, 7, 3) IN ( 'ATB', 'ACH', 'ACS', 'ACE', 'ATE', 'ATR', 'ACR' ) "
        SQL += vbLf + "  AND ya_ymd <= '" + Ymd + "' "
        ' Rows are grouped by product with the newest date first, so the first row of each product
        ' is its current entry.
        SQL += vbLf + "ORDER BY ya_code ASC, ya_ymd DESC "
        LoadDT = modCommon.My_SELECT(DbConnection, SQL, WSREC.DBDir)
        If LoadDT.Rows.Count = 0 Then
            temp = False
        Else
            For Each dr As DataRow In LoadDT.Rows
                yaCode = Trim(dr("ya_code") & "")
                ' yCode holds the last product seen, so only the first (newest) row of each
                ' product is tested and its older rows are passed over.
                If Trim(yCode) <> Trim(yaCode) Then
                    bigub = Trim(Trim(dr("ya_bigub") & ""))
                    If bigub = "급여" Then
                        temp = True
                        Exit For
                    End If
                    yCode = Trim(yaCode)
                End If
            Next
        End If

        LoadDT = Nothing
        Return temp
    End Function

    ''' <summary>
    ''' True when tbjbd46 lists this ingredient pair together with the given product code and the
    ''' entry is in force on Ymd. HiraDurCheck uses a True result to skip the pair warning.
    ''' </summary>
    Public Function DurNot(ByVal Sungbun As String, ByVal dSungbun As String, ByVal yCode As String, ByVal Ymd As String) As Boolean
        Dim LoadDT = New DataTable
        Dim SQL As String = ""

        SQL = ""
        SQL += vbLf + "SELECT medc_cd FROM tbjbd46 "
        SQL += vbLf + "WHERE dur_cd_a = '" + Sungbun + "' "
        SQL += vbLf + "  AND dur_cd_b = '" + dSungbun + "' "
        SQL += vbLf + "  AND '" + Ymd + "' BETWEEN adpt_fr_dt AND adpt_to_dt "
        SQL += vbLf + "  AND medc_cd = '" + yCode + "' "
        SQL += vbLf + "ORDER BY medc_cd "
        LoadDT = modCommon.My_SELECT(DbConnection, SQL, WSREC.DBDir)
        If LoadDT.Rows.Count = 0 Then
            DurNot = False
        Else
            DurNot = True
        End If
    End Function

    ''' <summary>
    ''' Normalizes the code with NumFormat, then calls hyulListSeek on an object loaded by
    ''' DllReflection from cspSeek.dll. The call returns the codes and fills hyNames through its
    ''' arguments. When it returns False, the codes come back as "", but hyNames is not reset here.
    ''' </summary>
    Public Function hyListShow(ByVal ysCode As String, Optional ByRef hyNames As String = "") As String
        Dim hyCodes As String = ""

        ysCode = modCommon.NumFormat(ysCode)
        If modCommon.DllReflection("cspSeek.dll", "clsSeek").hyulListSeek(WSREC, DbConnection, ysCode, hyCodes, hyNames) = False Then hyCodes = ""
        hyListShow = hyCodes
    End Function

    ''' <summary>
    ''' Same as hyListShow, but calls hyulListShortSeek.
    ''' </summary>
    Public Function hyListShortShow(ByVal ysCode As String, Optional ByRef hyNames As String = "") As String
        Dim hyCodes As String = ""

        ysCode = modCommon.NumFormat(ysCode)
        If modCommon.DllReflection("cspSeek.dll", "clsSeek").hyulListShortSeek(WSREC, DbConnection, ysCode, hyCodes, hyNames) = False Then hyCodes = ""
        hyListShortShow = hyCodes
    End Function

    ''' <summary>
    ''' True when the chart's table from DDTABLESeek holds a gubun "B" row for this code within the
    ''' nDay days that end on Ymd, both ends included, for the given saup, weibgu, chart and
    ''' yuhyung.
    ''' </summary>
    Public Function lastHistorySeekFromCode(ByVal Saup As String, ByVal Weibgu As String,
                                            ByVal Chart As String, ByVal Yuhyung As String,
                                            ByVal Jinchal As String, ByVal Ymd As String, ByVal ysCode As String, ByVal nDay As Long) As Boolean
        Dim LoadDt = New DataTable
        Dim DDtable As String = ""
        Dim SQL As String = ""
        Dim sDate As String
        Dim eDate As String

        DDtable = modDataSeek.DDTABLESeek(Chart, True)
        ysCode = modCommon.NumFormat(ysCode)
        ' The start date is Ymd minus (nDay - 1) days. nDay 7 covers six days before Ymd through
        ' Ymd, and nDay 1 covers Ymd only. nDay 0 puts the start after Ymd, so no row can match.
        sDate = Format(DateAdd("d", -(nDay - 1), Dtrim(Ymd)), "yyyyMMdd")
        eDate = Ymd

        SQL = ""
        SQL += vbLf + "SELECT dd_chart "
        SQL += vbLf + "FROM " + DDtable + " "
        SQL += vbLf + "WHERE dd_saup = '" + Saup + "' "
        SQL += vbLf + "  AND dd_weibgu = '" + Weibgu + "' "
        SQL += vbLf + "  AND dd_chart = '" + Chart + "' "
        SQL += vbLf + "  AND dd_yuhyung = '" + Yuhyung + "' "
        SQL += vbLf + "  AND dd_ymd >= '" + sDate + "' "
        SQL += vbLf + "  AND dd_ymd <= '" + eDate + "' "
        SQL += vbLf + "  AND dd_gubun = 'B' "

        SQL += vbLf + "  AND dd_code = '" + ysCode + "' "
        LoadDt = modCommon.My_SELECT(DbConnection, SQL, WSREC.DBDir)
        If LoadDt.Rows.Count = 0 Then
            lastHistorySeekFromCode = False
        Else
            lastHistorySeekFromCode = True
        End If

        LoadDt = Nothing
    End Function


    ''' <summary>
    ''' Index 0-9 selects a fixed hex string, which Hex_To_Bytes turns into bytes for ImgLoad. Any
    ''' other index returns Nothing.
    ''' </summary>
    Friend Function MakeImage(Index As Integer) As Image
        Dim Bit As String = ""
        Select Case Index
            Case 0
                Bit = "89504E470D0A1A0A0000000D49484452000000140000001408060000008D891D0D000000017352474200AECE1CE90000000467414D410000B18F0BFC61050000002D49444154384F631805A3603082B7322AFF49C1506DB80148D1FF7A75A2F0C019480A866A1B05A36010010606009FA971A13F94BC3D0000000049454E44AE426082"
            Case 1
                Bit = "89504E470D0A1A0A0000000D49484452000000140000001408060000008D891D0D000000017352474200AECE1CE90000000467414D410000B18F0BFC61050000004F49444154384F631805B4074A1B7DFE2363A830F90064C8D667B2603C4C0D046942C7C806A263A836DC00A4086600213C7006A2636403D031541BF100A4892417110243C340640C151E0534030C0C00F54BBEE5CF89779B0000000049454E44AE426082"
            Case 2
                Bit = "89504E470D0A1A0A0000000D494844520000000F0000000F08060000003BD6954A000000017352474200AECE1CE90000000467414D410000B18F0BFC61050000001974455874536F6674776172650041646F626520496D616765526561647971C9653C0000007449444154384F63F8FFFF3FD918C2C8F363F89F68FBFF7F88EE7F308D0B83E4F3FC406C14CDFFFF6F9807920419821B83E441EA4006C135834CDC300F22894D130C433443D4C335439C85A918371ED58C264908534B33C5F14C4A0A03A54824CD90240A3211E205EC18260FCA0B70CD64E1FF0C00E4D1EC41658EE34B0000000049454E44AE426082"
            Case 3
                Bit = "89504E470D0A1A0A0000000D494844520000000F0000000F08060000003BD6954A000000017352474200AECE1CE90000000467414D410000B18F0BFC61050000001974455874536F6674776172650041646F626520496D616765526561647971C9653C000000D949444154384F63F8FFFF3FD9184200C1FF44DBFFFF4374FF83695C18249FE707D600D70C12F8BF611EC4140200A40E6C105C33D044A81C5100EC02B866A0495071A200AACD0434FF5FD8F3FFBF29FBFFFFE70E83D5E1D4FCFFD43E1483FE77E5FDFFA30F5496648750834DF3FF937B200A811AFE5F3DFDFF7FB6F7FFBF7A407E55DCFFFF2F5F8B837502016E9B136C201A7C94210675E7C3E56000B7E6C7372BFE87EAFDFF6FC0F8FFFF9685181A4100A766184076263A40D54C693C9394C2402912A6192C081200990832081786CA83D5C36D260BFF6700009D9D6C82370D1DC40000000049454E44AE426082"
            Case 4
                Bit = "89504E470D0A1A0A0000000D494844520000000F0000000F08060000003BD6954A000000017352474200AECE1CE90000000467414D410000B18F0BFC61050000001974455874536F6674776172650041646F626520496D616765526561647971C9653C0000006B49444154384F63F8FFFF3FD9184200C1FF35FEFFFF2F75F80FA6716190FCE638B006B86690C0FFABCB21A6100020756083E09A812642E588026017C035034D828A1305506D1ED54C10505133A5F14C520A03A5489866B02048006422C8205C182A0F560FB7992CFC9F01008C7A37C4C6E9874E0000000049454E44AE426082"
            Case 5
                Bit = "89504E470D0A1A0A0000000D494844520000000F0000000F08060000003BD6954A000000017352474200AECE1CE90000000467414D410000B18F0BFC61050000001974455874536F6674776172650041646F626520496D616765526561647971C9653C0000010A49444154384F9DD33F4A035110C7F1B9848A8567B0B5D42E8D682FE4045E41EFA008F68249111B2195E523451A214DB0B330224925165A095FE7B793AC9BF09E608A616777E6336FFFBC3560ED88A4DF36EE8EE0769FEA580AD5FB6DE54B18C65D1535A41CAAAB4F836AAC89E36E1473E8F1DAF87C335E87C2D15FE3B8AD689C0C8C74664C470194076E5538FA3278924A18AE7670BC58A48869E096E770B1E1F563E1C2CA154CD128301DC1FD899F6FC2C3297CBC248F02FE9A99C72EBDC300377BF341E7F03DDBAA6011EBA206BC3F43E7002EB7E1A9276C8E9BF04F6C8ED59C1CFB0B9BE35FB88273DF7979A588D82499EFFC9F1DA61DD9C0B14535311E211F8BBAFE851AAF15D80F6F65611E2CD6CCDE0000000049454E44AE426082"
            Case 6
                Bit = "89504E470D0A1A0A0000000D494844520000000F0000000F08060000003BD6954A000000017352474200AECE1CE90000000467414D410000B18F0BFC61050000005C49444154384F63A00A08581EF0DF7181E37F108D0B83E4E3D6C7FD876A810090C0F2CBCB51057100903A9041502E0303C84428932880A21EC52422008AFA51CD8401F534531CCFA4A430AC49146422C8205C18260FD5420960600000F2FC6FF1A306916F0000000049454E44AE426082"
            Case 7
                Bit = "89504E470D0A1A0A0000000D494844520000000F0000000F08060000003BD6954A000000017352474200AECE1CE90000000467414D410000B18F0BFC6105000000C349444154384F63A00A08581EF0DF7181E37F108D0B83E4E3D6C7FD876A810090C0F2CBCB51057100903A9041502E0303C84428932880A21EC52422008A7A429AA79F9EFE5FAE5FEEFF89C727C0EA706A3EF2E8088A4175FBEAFE8B7589FD0F5C110817C7AAF9D0C3436085200DE79F9FBF15B336E6BF78B7F8FF9C6D392806E2B4D96F991F5883E51C4BB041F5FBEB513482004ECD20E0B4C0E9BF548FD4FFD5575763680401BC9A090114F514C73329290C6B1205990832081786C943B550021818007598A5A21012E32B0000000049454E44AE426082"
            Case 8
                Bit = "89504E470D0A1A0A0000000D494844520000000F0000000F08060000003BD6954A000000017352474200AECE1CE90000000467414D410000B18F0BFC61050000001974455874536F6674776172650041646F626520496D616765526561647971C9653C0000003949444154384F63F8FFFF3FD9184CAC5FBF1E84FF93805134830548C0406DA39AD115E0C3A39AD124096114CD60011230581F98200FFF670000C1A02DE030A3A1270000000049454E44AE426082"
            Case 9
                Bit = "89504E470D0A1A0A0000000D494844520000000F0000000F08060000003BD6954A000000017352474200AECE1CE90000000467414D410000B18F0BFC61050000001974455874536F6674776172650041646F626520496D616765526561647971C9653C0000005B49444154384FD58BC10DC03008033376D7E824EC93655C8C424423350D79B58F43607C05C03636448420C14DB620816A7F916367593E15FE9764EE147C27B5DDBD33932387E2BFDE7992FD1EB3C8547EE323B20509CCB3B107CA0584C83C48FA1AB9350000000049454E44AE426082"
        End Select
        If Bit = "" Then
            Return Nothing
        Else
            Return modCommon.ImgLoad(modCommon.Hex_To_Bytes(Bit))
        End If
    End Function

    ''' <summary>
    ''' Rebuilds the list with the leading "all" entry at index 0, selected, followed by "code name"
    ''' items joined by a single space.
    ''' </summary>
    Public Sub DoctorComboset(ByVal cmbObj As DevComponents.DotNetBar.Controls.ComboBoxEx,
                              ByVal Ymd As String, Optional ByVal Hanbang As Boolean = False)
        Dim SQL As String
        Dim LoadDt = New DataTable

        cmbObj.Items.Clear()
        cmbObj.Items.Add("▒ 전체 ▒")
        cmbObj.SelectedIndex = 0

        SQL = "SELECT DISTINCT  doctor_code Code, doctor_myung Myung "
        SQL += " FROM doctor"
        SQL += " WHERE doctor_code <> ''"
        ' The Hanbang flag splits doctors by doctor_Kwamok, compared as text: below "80" normally,
        ' "80" and above for Hanbang.
        If Hanbang = False Then
            SQL += " AND doctor_Kwamok < '80'"
        Else
            SQL += " AND doctor_Kwamok >= '80'"
        End If
        ' A doctor counts as active on Ymd when the start date is on or before Ymd and the stop
        ' date is either empty or on or after Ymd. A doctor whose stop date is before Ymd is left
        ' out.
        SQL += " AND ((doctor_jungji = '' AND doctor_ymd <= '" + Ymd + "' ) "
        SQL += " OR ( doctor_jungji <> '' AND doctor_ymd <= '" + Ymd + "' AND doctor_jungji >= '" + Ymd + "' ))"
        SQL += " ORDER BY doctor_code"

        LoadDt = modCommon.My_SELECT(DbConnection, SQL, WSREC.DBDir)

        If LoadDt.Rows.Count > 0 Then
            For Each Row1 As DataRow In LoadDt.Rows
                cmbObj.Items.Add(Row1("Code") & " " & Row1("Myung"))
            Next
        End If
        LoadDt = Nothing
    End Sub

    ''' <summary>
    ''' Rebuilds the list as the "all" entry at index 0, selected, followed by one "station name"
    ''' item per bsbase row with index '1'.
    ''' </summary>
    Public Sub StationComboSet(ByVal cmbObj As DevComponents.DotNetBar.Controls.ComboBoxEx)
        Dim SQL As String
        Dim LoadDt = New DataTable

        cmbObj.Items.Clear()
        cmbObj.Items.Add("▒ 전체 ▒")
        cmbObj.SelectedIndex = 0

        SQL = "SELECT bsb_station, bsb_stationname FROM bsbase "
        SQL += " WHERE bsb_index =  '1'"

        LoadDt = modCommon.My_SELECT(DbConnection, SQL, WSREC.DBDir)
        If LoadDt.Rows.Count > 0 Then
            For Each Row As DataRow In LoadDt.Rows
                cmbObj.Items.Add(Row("bsb_station") & " " & Row("bsb_stationname"))
            Next
        End If
        LoadDt = Nothing
    End Sub

    ''' <summary>
    ''' Looks up the first matching gb_groupname. When no row matches, it returns the fixed
    ''' placeholder text instead.
    ''' </summary>
    Public Function groupNameSeek(ByVal gbSection As String, ByVal gbGubun As String, ByVal gIndex As Integer,
                                  ByVal nGroup As String, Optional ByVal lGroup As String = "", Optional ByVal mGroup As String = "") As String
        Dim LoadDT As DataTable
        Dim SQL As String

        SQL = " SELECT * FROM groupbase "
        SQL += " WHERE gb_section = '" + gbSection + "' "
        SQL += " AND gb_gubun = '" + gbGubun + "' "
        SQL += " AND gb_index = '" & gIndex & "' "
        SQL += " AND gb_group = '" + nGroup + "' "

        ' gIndex sets how many parent levels must match: 0 uses the group only, 1 adds lgroup, and
        ' 2 adds both lgroup and mgroup. Other values add no parent filter.
        Select Case gIndex
            Case 1
                SQL += " AND gb_lgroup = '" + lGroup + "' "
            Case 2
                SQL += " AND gb_lgroup = '" + lGroup + "' "
                SQL += " AND gb_mgroup = '" + mGroup + "' "
        End Select
        SQL += " ORDER BY gb_group ASC "

        LoadDT = My_SELECT(DbConnection, SQL, WSREC.DBDir)
        If LoadDT.Rows.Count = 0 Then
            groupNameSeek = "미등록"
        Else
            groupNameSeek = Trim(LoadDT.Rows(0)("gb_groupname") & "")
        End If
        LoadDT = Nothing
    End Function


    ''' <summary>
    ''' Returns an array with bounds 0-4, of which only slots 1-4 are ever filled and slot 0 stays
    ''' at its default. Slot n is set only when the doctor table has saup n written as two digits
    ''' ("01"-"04"). Slots without such a row keep default values.
    ''' </summary>
    Friend Function SetSaupRecord() As SaupRecord()
        Dim Dt As DataTable
        Dim SaupList As New List(Of String)
        Dim SQL As String
        Dim wSaupRec(4) As SaupRecord
        Dim Temp As Integer

        '사업장별 DB존재하는지 확인
        SQL = " SELECT DISTINCT doctor_saup FROM doctor ORDER BY doctor_saup "
        Dt = My_SELECT(DbConnection, SQL, WSREC.DBDir)
        For Temp = 1 To 4
            If Dt.Select("doctor_saup = '" + Format(Temp, "00") + "' ").Length > 0 Then
                wSaupRec(Temp).Hanbang = IIf(UCase(PatientSetupRecords(Temp).kSetup11) = "Y", True, False)
                ' The database name is MisDir for a Hanbang saup, otherwise JinryoDir, followed by
                ' the two-digit saup; for example, saup 2, not Hanbang, gives JinryoDir followed
                ' by "02".
                wSaupRec(Temp).DBName = IIf(wSaupRec(Temp).Hanbang, WSREC.MisDir, WSREC.JinryoDir) & Format(Temp, "00")
                ' This query is run without a database argument. A name with no matching database
                ' has its DBName cleared to "", so callers can tell a configured saup that lacks a
                ' database.
                SQL = " SHOW DATABASES LIKE '" + wSaupRec(Temp).DBName + "' "
                If My_SELECT(DbConnection, SQL).Rows.Count = 0 Then wSaupRec(Temp).DBName = ""
            End If
        Next
        Dt = Nothing
        SetSaupRecord = wSaupRec
    End Function

    ''' <summary>
    ''' Returns True only when both steps pass. The sign step runs only when Setup240 is "Y", and
    ''' the certificate step depends on certIndex. Each failure shows a message naming Gubun and
    ''' returns False.
    ''' </summary>
    Friend Function EMRSignCheck(ByVal Program As String, ByVal Gubun As String, ByVal Ymd As String, ByVal mUsrR As userRecord, ByVal EMRSIGN As Integer, ByVal EMRSignAuto As String, ByVal EMRSignFile As String) As Boolean
        Dim EmrTable As String
        Dim wSignText As String

        If UCase(WSREC.Setup240) = "Y" Then
            ' Signatures go into a yearly table named "emrsign" plus the first four characters of
            ' Ymd, created from the "emrsign" template when it does not yet exist.
            EmrTable = "emrsign" + Mid(Ymd, 1, 4)
            modCommon.TableCreate(DbConnection, "emrsign", WSREC.DBDir, EmrTable)
            wSignText = ""
            Select Case EMRSIGN
                ' Mode 1 asks for a signature now through EMRSignRequest. Mode 2 needs EMRSignAuto
                ' to be a non-zero number. Val of blank or non-numeric text is 0 and fails. Other
                ' modes skip the sign step.
                Case 1
                    If EMRSignRequest(mUsrR, wSignText, Program, Ymd, "", EMRSignAuto) = False Then
                        Msg("사인을 하셔야 " + Gubun + " 할 수 있습니다.!!", MessageBoxButtons.OK)
                        EMRSignCheck = False
                        Exit Function
                    End If
                Case 2
                    wSignText = EMRSignFile
                    If Val(EMRSignAuto) = 0 Then
                        Msg("사인을 하셔야 " + Gubun + " 할 수 있습니다.!!", MessageBoxButtons.OK)
                        EMRSignCheck = False
                        Exit Function
                    End If
            End Select
        End If

        ' certIndex 1 tries a certificate login when the user is not logged in yet, and fails only
        ' if that attempt fails. certIndex 2 requires an existing login. Other values skip the
        ' certificate step.
        Select Case mUsrR.certIndex
            Case 1
                If mUsrR.certYes = False Then
                    mUsrR.certYes = cspModCommon.clsCert.Login(mUsrR, False, True)
                    If mUsrR.certYes = False Then
                        Msg("인증서 로그인을 하지 않으면 " + Gubun + " 할 수 없습니다.!!", MessageBoxButtons.OK)
                        EMRSignCheck = False
                        Exit Function
                    End If
                End If
            Case 2
                If mUsrR.certYes = False Then
                    Msg("인증서 로그인을 하지 않으면 " + Gubun + " 할 수 없습니다.!!", MessageBoxButtons.OK)
                    EMRSignCheck = False
                    Exit Function
                End If
        End Select

        EMRSignCheck = True
    End Function

    ''' <summary>
    ''' Starts from boDanga. Yuhyung "07" switches to jbDanga and "06" to ilDanga. Gu "2" then
    ''' switches to ilDanga, and Gu "8" or "9" forces 0. Non-numeric text counts as 0. For example,
    ''' Yuhyung "07", Gu "2", bo 100, jb 120 and il 90 give 100, then 120, then 90.
    ''' </summary>
    Friend Function GetDanga(ByVal Yuhyung As String, ByVal Gu As String, boDanga As String, jbDanga As String, ilDanga As String) As Double
        Dim Danga As Double = 0

        If IsNumeric(boDanga) = True Then Danga = CDec(boDanga)

        ' In a single-line If, every colon-separated statement after Then is conditional, so the
        ' reset to 0 happens only when Yuhyung matches.
        If Trim(Yuhyung) = "07" Then Danga = 0 : If IsNumeric(jbDanga) = True Then Danga = CDec(jbDanga)
        If Trim(Yuhyung) = "06" Then Danga = 0 : If IsNumeric(ilDanga) = True Then Danga = CDec(ilDanga)

        If Gu = "2" Then
            Danga = 0 : If IsNumeric(ilDanga) = True Then Danga = CDec(ilDanga)
        ElseIf Gu = "8" Or Gu = "9" Then
            Danga = 0
        End If

        Return Danga
    End Function

    ''' <summary>
    ''' Builds a jyRecord from a saved row. The price part comes from ys/jk (hys/hjk when Hanbang)
    ''' or from mc/hmc for Gu "M" items. The ByRef arguments carry results across calls: SCHONGTO
    ''' and jySeq only ever rise, and addedJinchal is only ever set to True. The row must contain
    ''' every column read here, including the Hanbang-only or Weibgu "1"-only ones for those calls.
    ''' </summary>
    Friend Function JyRecordSet(ByVal dR As DataRow, ByVal Chart As String, ByVal Yuhyung As String, ByVal Ymd As String, ByVal Hanbang As Boolean,
                                ByVal EMRJINSU As Integer,
                                Optional ByVal Weibgu As String = "1", Optional ByRef addedJinchal As Boolean = False,
                                Optional ByRef SCHONGTO As Integer = 0,
                                Optional ByRef jySeq As Integer = 0) As jyRecord
        Dim SQL As String
        Dim bCode As String = ""
        Dim jCode As String = ""

        Dim dtbr As DataTable

        JyRecordSet = New jyRecord
        JyRecordSet.Initialize()
        JyRecordSet.Saup = Trim(dR("jy_saup") & "")
        JyRecordSet.Ymd = Trim(dR("jy_ymd") & "")
        JyRecordSet.DC = Trim(dR("jy_dc") & "")
        If Hanbang = True Then
            JyRecordSet.Basis = Trim(dR("jy_basis") & "")
            JyRecordSet.seCode = Trim(dR("jy_secode") & "")
            JyRecordSet.Chim = Trim(dR("jy_chim") & "")
            JyRecordSet.Hyul1 = Trim(dR("jy_hyul1") & "")
            JyRecordSet.Hyul2 = Trim(dR("jy_hyul2") & "")
            JyRecordSet.Hyul3 = Trim(dR("jy_hyul3") & "")
            JyRecordSet.JunyongMyung = Trim(dR("jy_etc23") & "")
        Else
            JyRecordSet.NotPulv = Trim(dR("jy_notpulv") & "")
            JyRecordSet.oNotPulv = Trim(dR("jy_onotpulv") & "")
            JyRecordSet.ActingTime = Trim(dR("jy_etc24") & "")
        End If
        JyRecordSet.pojang = Trim(dR("jy_etc26") & "")
        JyRecordSet.Auto = dR("jy_auto")
        ' The loaded Auto and Dup values are also kept in OldJyAuto and OldJy.
        JyRecordSet.OldJyAuto = JyRecordSet.Auto
        JyRecordSet.Dup = dR("jy_dup")
        JyRecordSet.OldJy = JyRecordSet.Dup
        JyRecordSet.ysCode = Trim(dR("jy_yscode") & "")
        JyRecordSet.Gu = Trim(dR("jy_gu") & "")
        JyRecordSet.Wecode = Trim(dR("jy_wecode") & "")
        JyRecordSet.Send = Trim(dR("jy_send") & "")
        JyRecordSet.bCode = Trim(dR("jy_bcode") & "")
        JyRecordSet.jCode = Trim(dR("jy_jcode") & "")
        JyRecordSet.buBCode = Trim(dR("jy_bubcode") & "")
        JyRecordSet.phCode = Trim(dR("jy_hcode") & "")
        JyRecordSet.pmCode = Trim(dR("jy_mcode") & "")
        JyRecordSet.ChangeOrder = Trim(dR("jy_changeorder") & "")
        JyRecordSet.Kind = Trim(dR("jy_kind") & "")
        ' With no ysCode, only the stored name is used and no price lookup runs, so Danga keeps
        ' whatever Initialize set.
        If Trim(JyRecordSet.ysCode) = "" Then
            JyRecordSet.Myung = Trim(dR("jy_myung") & "")
        Else
            ' Gu "M" items take their name from mc/hmc. The first two characters of mc_hmcode
            ' become jCode, which then looks up kt code "19"+jCode; for example, "05" gives
            ' "1905". Its kt_kita gives bCode. If the kt row is missing, both codes are cleared.
            If UCase(Trim(JyRecordSet.Gu)) = "M" Then
                JyRecordSet.Yakgu = "0"
                SQL = " SELECT mc_myung, mc_hmcode FROM " & IIf(Hanbang = True, "hmc", "mc")
                SQL = SQL + " WHERE mc_code = '" + JyRecordSet.ysCode + "' "
                dtbr = My_SELECT(DbConnection, SQL, WSREC.DBDir)
                If dtbr.Rows.Count > 0 Then
                    JyRecordSet.Myung = dtbr.Rows(0)("mc_myung") & ""
                    jCode = Left(Trim(dtbr.Rows(0)("mc_hmcode") & ""), 2)
                Else
                    jCode = ""
                End If
                dtbr = Nothing

                SQL = " SELECT kt_kita FROM " & IIf(Hanbang = True, "hkt", "kt")
                SQL = SQL + " WHERE kt_code = '19" + jCode + "' "
                dtbr = My_SELECT(DbConnection, SQL, WSREC.DBDir)
                If dtbr.Rows.Count > 0 Then
                    bCode = Left(dtbr.Rows(0)("kt_kita") & "", 2)
                Else
                    bCode = ""
                    jCode = ""
                End If
                dtbr = Nothing
            Else
                JyRecordSet.Myung = Trim(dR("jy_myung") & "")

                ' Columns common to both product tables. Each branch below appends its own
                ' columns. The line breaks inside the literal only add whitespace to the SQL.
                Dim fieldString As String = "jk_kormyung, jk_bodanga, jk_jbdanga, jk_ildanga, ys_hmcode, ys_ilto, ys_yakgu, jk_bogu, jk_bogasan, 
                                        jk_jbgu, jk_jbgasan, jk_sjgu, jk_sjgasan, ys_sutakgu, ys_yoyangno, ys_yewe, ys_dcode,
                                        ys_amp, jk_ycode, jk_tejang, jk_ghcheck, jk_smcheck, jk_naicheck, jk_xraycheck, jk_macheck,
                                        jk_ycodecheck, jk_noincheck, ys_wechk, jk_addpct, jk_minuspct, ys_bucode, jk_dur, jk_age, jk_agedanwi, 
                                        ys_sungbun, ys_maxilto, ys_etc8, ys_etc9, jk_ymd "

                ' Products are joined to their price rows on or before Ymd, newest first, and only
                ' the first row is read, so the price in force on Ymd is used.
                If Hanbang = True Then
                    SQL = $"SELECT {fieldString}, ys_notldrg, ys_bigup, ys_bohoon, ys_notjumsu, ys_spcode, 
                                   ys_childilto1, ys_childilto2, ys_childilto3, ys_childilto4, ys_basis, ys_etc2, ys_etc3, ys_etc4
                            FROM hys AS y, hjk AS k 
                            WHERE ys_code = jk_code 
                            AND ys_code = '{JyRecordSet.ysCode}'
                            AND jk_ymd <= '{Ymd}' 
                            ORDER BY jk_ymd DESC"
                Else
                    SQL = $"SELECT {fieldString}, ys_etc1, ys_etc2, ys_etc3, ys_etc4, jk_extend, jk_daeche, 
                                   jk_bokdanga, jk_etc1, jk_etc2, jk_etc3, jk_etc4, jk_etc5
                            FROM ys AS y, jk AS k 
                            WHERE ys_code = jk_code 
                            AND ys_code = '{JyRecordSet.ysCode}'
                            AND jk_ymd <= '{Ymd}' 
                            ORDER BY jk_ymd DESC"
                End If

                Dim myRd As MySql.Data.MySqlClient.MySqlDataReader
                ' The reader is closed and disposed separately in each branch below, so any new
                ' early exit has to close it as well.
                myRd = MyReader(DbConnection, SQL, WSREC.DBDir)
                If myRd.HasRows = True Then
                    myRd.Read()
                    ' A name stored on the row takes priority over the product's jk_kormyung.
                    If Trim(JyRecordSet.Myung) = "" Then JyRecordSet.Myung = myRd("jk_kormyung") & ""
                    Dim danga As String = Trim(myRd("jk_bodanga") & "")
                    Dim jbDanga As String = Trim(myRd("jk_jbdanga") & "")
                    Dim ilDanga As String = Trim(myRd("jk_ildanga") & "")
                    Dim hmCode As String = Trim(myRd("ys_hmcode") & "")

                    JyRecordSet.Danga = GetDanga(Yuhyung, JyRecordSet.Gu, danga, jbDanga, ilDanga)
                    JyRecordSet.Jumsu = JyRecordSet.Danga
                    Dim baseIlto As String = Trim(myRd("ys_ilto") & "")
                    ' BaseIlto defaults to 1 and is replaced only by a numeric ys_ilto.
                    JyRecordSet.BaseIlto = 1
                    If IsNumeric(baseIlto) = True Then JyRecordSet.BaseIlto = CDec(baseIlto)
                    ' ys_hmcode is split into two-character parts, for example "0312" gives hCode
                    ' "03" and mCode "12".
                    JyRecordSet.hCode = Left(hmCode, 2)
                    JyRecordSet.mCode = Mid(hmCode, 3, 2)

                    JyRecordSet.Yakgu = Trim(myRd("ys_yakgu") & "")
                    ' The bo columns are the default, replaced by the jb columns for Yuhyung "07"
                    ' and the sj columns for "08".
                    JyRecordSet.Jy1 = Trim(myRd("jk_bogu") & "")
                    JyRecordSet.Gasan = Trim(myRd("jk_bogasan") & "")
                    If Trim(Yuhyung) = "07" Then
                        JyRecordSet.Jy1 = Trim(myRd("jk_jbgu") & "")
                        JyRecordSet.Gasan = Trim(myRd("jk_jbgasan") & "")
                    End If
                    If Trim(Yuhyung) = "08" Then
                        JyRecordSet.Jy1 = Trim(myRd("jk_sjgu") & "")
                        JyRecordSet.Gasan = Trim(myRd("jk_sjgasan") & "")
                    End If
                    JyRecordSet.Sutakgu = Trim(myRd("ys_sutakgu") & "")
                    JyRecordSet.Yoyangno = myRd("ys_yoyangno") & ""

                    ' Sutakgu and Yoyangno survive only for hCode "09" with Yakgu "1" and Sutakgu
                    ' above "00" as text. For example, "01" is kept and "00" is cleared.
                    If Not (Trim(JyRecordSet.hCode) = "09" And Trim(JyRecordSet.Yakgu) = "1" And Trim(JyRecordSet.Sutakgu) > "00") Then
                        JyRecordSet.Sutakgu = ""
                        JyRecordSet.Yoyangno = ""
                    End If
                    JyRecordSet.Yewe = Trim(myRd("ys_yewe") & "")
                    JyRecordSet.dCode = Trim(myRd("ys_dcode") & "")
                    JyRecordSet.Amp = Trim(myRd("ys_amp") & "")
                    ' Any Amp other than "1" or "2" is stored as 0.
                    If Trim(JyRecordSet.Amp) <> "1" And Trim(JyRecordSet.Amp) <> "2" Then
                        JyRecordSet.Amp = 0
                    End If

                    JyRecordSet.yCode = Trim(myRd("jk_ycode") & "")
                    Dim tTejang As String = Trim(myRd("jk_tejang") & "")
                    JyRecordSet.Tejang = 0
                    If IsNumeric(tTejang) = True Then JyRecordSet.Tejang = CDec(tTejang)

                    ' The ghChk, smChk, naiChk and noinChk flags are inverted, so they read "N"
                    ' when their column is "Y" and "Y" otherwise. xrayChk, maChk, ycodeChk and
                    ' weChk copy "Y" and default to "N".
                    JyRecordSet.ghChk = "Y"
                    If Trim(myRd("jk_ghcheck") & "") = "Y" Then JyRecordSet.ghChk = "N"
                    JyRecordSet.smChk = "Y"
                    If Trim(myRd("jk_smcheck") & "") = "Y" Then JyRecordSet.smChk = "N"
                    JyRecordSet.naiChk = "Y"
                    If Trim(myRd("jk_naicheck") & "") = "Y" Then JyRecordSet.naiChk = "N"
                    JyRecordSet.xrayChk = "N"
                    If Trim(myRd("jk_xraycheck") & "") = "Y" Then JyRecordSet.xrayChk = "Y"
                    JyRecordSet.maChk = "N"
                    If Trim(myRd("jk_macheck") & "") = "Y" Then JyRecordSet.maChk = "Y"
                    JyRecordSet.ycodeChk = "N"
                    If Trim(myRd("jk_ycodecheck") & "") = "Y" Then JyRecordSet.ycodeChk = "Y"
                    JyRecordSet.noinChk = "Y"
                    If Trim(myRd("jk_noincheck") & "") = "Y" Then JyRecordSet.noinChk = "N"
                    JyRecordSet.weChk = "N"
                    If Trim(myRd("ys_wechk") & "") = "Y" Then JyRecordSet.weChk = "Y"


                    Dim txtAddPct As String = Trim(myRd("jk_addpct") & "")
                    Dim txtMinusPct As String = Trim(myRd("jk_minuspct") & "")
                    JyRecordSet.AddPct = 0
                    If IsNumeric(txtAddPct) = True Then JyRecordSet.AddPct = CDec(txtAddPct)
                    JyRecordSet.MinusPct = 0
                    If IsNumeric(txtMinusPct) = True Then JyRecordSet.MinusPct = txtMinusPct

                    bCode = Trim(myRd("ys_bucode") & "")
                    JyRecordSet.Dur = Trim(myRd("jk_dur") & "")
                    JyRecordSet.Age = Trim(myRd("jk_age") & "")
                    JyRecordSet.AgeDanwi = Trim(myRd("jk_agedanwi") & "")
                    JyRecordSet.Sungbun = Trim(myRd("ys_sungbun") & "")
                    JyRecordSet.Jy16 = myRd("ys_maxilto")
                    ' A non-numeric ys_maxilto is replaced by 0.
                    If IsNumeric(JyRecordSet.Jy16) = False Then JyRecordSet.Jy16 = 0
                    JyRecordSet.spMyung = Trim(myRd("ys_etc8") & "")
                    JyRecordSet.NotReChongto = Trim(myRd("ys_etc9") & "")
                    If Hanbang = True Then
                        JyRecordSet.NotLDRG = Trim(myRd("ys_notldrg") & "")
                        JyRecordSet.Bigup = Trim(myRd("ys_bigup") & "")
                        JyRecordSet.Bohoon = Trim(myRd("ys_bohoon") & "")
                        JyRecordSet.NotJumsu = Trim(myRd("ys_notjumsu") & "")
                        JyRecordSet.spCode = Trim(myRd("ys_spcode") & "")
                        JyRecordSet.ChildIlto1 = myRd("ys_childilto1")
                        JyRecordSet.ChildIlto2 = myRd("ys_childilto2")
                        JyRecordSet.ChildIlto3 = myRd("ys_childilto3")
                        JyRecordSet.ChildIlto4 = myRd("ys_childilto4")
                        JyRecordSet.ysGu = Trim(myRd("ys_basis") & "")
                        JyRecordSet.Jy27 = Trim(myRd("ys_etc2") & "")
                        ' For Hanbang the positional flags come from ys_etc3 characters 6 and 8,
                        ' and Jy7 takes all of jy_etc4.
                        JyRecordSet.Gongsang = Mid(Trim(myRd("ys_etc3") & ""), 6, 1)
                        JyRecordSet.onlyMedicalJumsu = Mid(Trim(myRd("ys_etc3") & ""), 8, 1)
                        JyRecordSet.Jy28 = Trim(myRd("ys_etc4") & "")
                        JyRecordSet.Jy7 = Trim(dR("jy_etc4") & "")
                        myRd.Close()
                        myRd.Dispose()
                    Else
                        JyRecordSet.Jy29 = Trim(myRd("jk_ymd") & "")
                        JyRecordSet.spCode = Trim(myRd("ys_etc1") & "")
                        JyRecordSet.Jy28 = Trim(myRd("ys_etc2") & "")
                        ' Outside Hanbang, ys_etc3 is a string of one-character flags: 1 NotLDRG,
                        ' 2 Bigup, 3 Bohoon, 4 Jy20, 5 Jy21, 6 Jy27, 12 Gongsang, 13 npNot, 14
                        ' hemoNot, 15 overNot, 18 onlyMedicalJumsu. Mid past the end gives "".
                        Dim t1Etc3 As String = Trim(myRd("ys_etc3") & "")
                        JyRecordSet.onlyMedicalJumsu = Mid(Trim(myRd("ys_etc3") & ""), 18, 1)
                        JyRecordSet.NotLDRG = Left(t1Etc3, 1)
                        JyRecordSet.Bigup = Mid(t1Etc3, 2, 1)
                        JyRecordSet.Bohoon = Mid(t1Etc3, 3, 1)
                        JyRecordSet.Jy20 = Mid(t1Etc3, 4, 1)
                        JyRecordSet.NotJumsu = Trim(myRd("ys_etc4") & "")
                        JyRecordSet.Jy14 = Trim(myRd("jk_extend") & "")
                        JyRecordSet.Jy15 = Trim(myRd("jk_daeche") & "")
                        Dim tJy17 As String = Trim(myRd("jk_bokdanga") & "")
                        JyRecordSet.Jy17 = 0
                        If IsNumeric(tJy17) = True Then JyRecordSet.Jy17 = CDec(tJy17)
                        ' Jy17 is forced to 0 from the fixed cut-off date onward when jk_etc1 is
                        ' "1".
                        If Trim(Ymd) >= "20110228" And Trim(myRd("jk_etc1") & "") = "1" Then JyRecordSet.Jy17 = 0
                        JyRecordSet.Jy21 = Mid(t1Etc3, 5, 1)
                        JyRecordSet.Jy27 = Mid(t1Etc3, 6, 1)
                        JyRecordSet.Gongsang = Mid(t1Etc3, 12, 1)
                        JyRecordSet.npNot = Mid(t1Etc3, 13, 1)
                        JyRecordSet.hemoNot = Mid(t1Etc3, 14, 1)
                        JyRecordSet.overNot = Mid(t1Etc3, 15, 1)

                        JyRecordSet.Jy34 = Trim(myRd("jk_etc2") & "")
                        JyRecordSet.Jy37 = Trim(myRd("jk_etc3") & "")
                        ' Jy37 is normalized so that only "1" or "0" remain.
                        If Trim(JyRecordSet.Jy37) <> "1" Then JyRecordSet.Jy37 = "0"
                        JyRecordSet.satChk = Trim(myRd("jk_etc4") & "")
                        JyRecordSet.Jy7 = Mid(Trim(dR("jy_etc4") & ""), 2, 1)
                        JyRecordSet.Neuro = Trim(myRd("jk_etc5") & "")
                        myRd.Close()
                        myRd.Dispose()

                        ' The formula fields are reset, and getYsFormula fills them only when flag
                        ' Jy21 is "1".
                        JyRecordSet.Jy22 = ""
                        JyRecordSet.Jy23 = 0
                        JyRecordSet.Jy24 = 0
                        JyRecordSet.Jy35 = 0
                        JyRecordSet.Jy39 = 0
                        If Trim(JyRecordSet.Jy21) = "1" Then JyRecordSet.Jy22 = clsCalcModule.getYsFormula("0", JyRecordSet.ysCode, Ymd, JyRecordSet.Jy23, JyRecordSet.Jy24, JyRecordSet.Jy35, JyRecordSet.Jy39)
                    End If
                Else
                    ' No price row leaves every price field at its Initialize value.
                    myRd.Close()
                    myRd.Dispose()
                End If
            End If
        End If
        JyRecordSet.mcAuto = dR("jy_mcauto")
        JyRecordSet.mcCode = Trim(dR("jy_etc1") & "")
        JyRecordSet.Ilto = CDec(dR("jy_ilto"))
        JyRecordSet.Haesu = dR("jy_haesu")
        JyRecordSet.Chongto = dR("jy_chongto")
        JyRecordSet.Htoyak = dR("jy_htoyak")
        JyRecordSet.Yongbup = GetStr(Trim(dR("jy_yongbup") & ""), 0)
        JyRecordSet.Chamgo = Trim(dR("jy_chamgo") & "")
        JyRecordSet.Simya = Trim(dR("jy_simya") & "")
        JyRecordSet.gsChk = Trim(dR("jy_gschk") & "")

        JyRecordSet.Extendcode = Trim(dR("jy_extendcode") & "")
        JyRecordSet.Gyobu = dR("jy_gyobu")
        JyRecordSet.Gumsaymd = Trim(dR("jy_gumymd") & "")
        JyRecordSet.Changeymd = RTrim(dR("jy_changeymd") & "")
        JyRecordSet.dpGubun = Trim(dR("jy_dpgubun") & "")
        JyRecordSet.dpCode = Trim(dR("jy_dpcode") & "")
        JyRecordSet.SutakKiho = Trim(dR("jy_sutakkiho") & "")
        ' An empty stored SutakKiho falls back to Yoyangno, which may already have been cleared
        ' above.
        If Trim(JyRecordSet.SutakKiho) = "" Then JyRecordSet.SutakKiho = Trim(JyRecordSet.Yoyangno)
        JyRecordSet.Giwang = Trim(dR("jy_giwang") & "")
        JyRecordSet.Bs = Trim(dR("jy_bs") & "")
        JyRecordSet.rIlto = dR("jy_rilto")
        JyRecordSet.mIlto = dR("jy_milto")
        JyRecordSet.lIlto = dR("jy_lilto")
        JyRecordSet.dIlto = dR("jy_dilto")
        JyRecordSet.bIlto = dR("jy_bilto")
        JyRecordSet.ybChasu = Trim(dR("jy_ybchasu") & "")
        JyRecordSet.Jy5 = Trim(dR("jy_etc2") & "")
        JyRecordSet.Jy6 = Left(Trim(dR("jy_etc4") & ""), 1)
        JyRecordSet.Jy8 = Mid(Trim(dR("jy_etc4") & ""), 3, 1)
        ' Codes stored on the row take priority. The looked-up bCode and jCode fill only empty
        ' ones.
        If Trim(JyRecordSet.bCode) = "" Then JyRecordSet.bCode = bCode
        If Trim(JyRecordSet.jCode) = "" Then JyRecordSet.jCode = jCode
        JyRecordSet.OrderDay = Trim(dR("jy_orderday") & "")
        JyRecordSet.OrderChongto = dR("jy_orderchongto")
        JyRecordSet.OrderCount = dR("jy_ordercount")
        JyRecordSet.TewonYak = Trim(dR("jy_tewonyak") & "")
        ' The o-prefixed columns are read only for Weibgu "1". For other calls they keep their
        ' Initialize values.
        If Trim(Weibgu) = "1" Then
            If Hanbang = True Then
                JyRecordSet.oBasis = Trim(dR("jy_obasis") & "")
                JyRecordSet.oSeCode = Trim(dR("jy_osecode") & "")
                JyRecordSet.oChim = Trim(dR("jy_ochim") & "")
                JyRecordSet.oHyul1 = Trim(dR("jy_ohyul1") & "")
                JyRecordSet.oHyul2 = Trim(dR("jy_ohyul2") & "")
                JyRecordSet.oHyul3 = Trim(dR("jy_ohyul3") & "")
            Else
                If EMRJINSU = 2 Then
                    JyRecordSet.Changed = Trim(dR("jy_changed") & "")
                End If
            End If
            JyRecordSet.oGu = Trim(dR("jy_ogu") & "")
            JyRecordSet.oWecode = Trim(dR("jy_owecode") & "")
            JyRecordSet.oIlto = dR("jy_oilto")
            JyRecordSet.oHaesu = dR("jy_ohaesu")
            JyRecordSet.oChongto = dR("jy_ochongto")
            JyRecordSet.oYongbup = Trim(dR("jy_oyongbup") & "")
            JyRecordSet.oSimya = Trim(dR("jy_osimya") & "")
            JyRecordSet.oGonghyu = Trim(dR("jy_ogonghyu") & "")
            JyRecordSet.oStat = Trim(dR("jy_ostat") & "")
            JyRecordSet.oGsChk = Trim(dR("jy_ogschk") & "")
            JyRecordSet.oExtendcode = Trim(dR("jy_oextendcode") & "")
            JyRecordSet.oChamgo = Trim(dR("jy_ochamgo") & "")
            JyRecordSet.oGiwang = Trim(dR("jy_ogiwang") & "")
            JyRecordSet.odpGubun = Trim(dR("jy_odpgubun") & "")
            JyRecordSet.odpCode = Trim(dR("jy_odpcode") & "")
            JyRecordSet.oSend = Trim(dR("jy_osend") & "")
        End If
        JyRecordSet.docDate = Trim(dR("jy_docdate") & "")
        JyRecordSet.dcDate = Trim(dR("jy_dcdate") & "")
        JyRecordSet.puDate = Trim(dR("jy_pudate") & "")
        JyRecordSet.actDate = Trim(dR("jy_actdate") & "")
        JyRecordSet.docUser = Trim(dR("jy_docuser") & "")
        JyRecordSet.upUser = Trim(dR("jy_upuser") & "")
        JyRecordSet.dcUser = Trim(dR("jy_dcuser") & "")
        JyRecordSet.puUser = Trim(dR("jy_puuser") & "")
        JyRecordSet.actUser = Trim(dR("jy_actuser") & "")
        JyRecordSet.inCert = Trim(dR("jy_incert") & "")
        JyRecordSet.docCert = Trim(dR("jy_doccert") & "")
        JyRecordSet.upCert = Trim(dR("jy_upcert") & "")
        JyRecordSet.dcCert = Trim(dR("jy_dccert") & "")
        JyRecordSet.puCert = Trim(dR("jy_pucert") & "")
        JyRecordSet.actCert = Trim(dR("jy_actcert") & "")
        JyRecordSet.Etc3 = Trim(dR("jy_etc3") & "")
        JyRecordSet.Etc8 = Trim(dR("jy_etc8") & "")
        JyRecordSet.Etc9 = Trim(dR("jy_etc9") & "")
        JyRecordSet.Etc10 = Trim(dR("jy_etc10") & "")
        JyRecordSet.Etc13 = Trim(dR("jy_etc13") & "")
        ' Etc13 is normalized to "1" or 0.
        If Trim(JyRecordSet.Etc13) <> "1" Then JyRecordSet.Etc13 = 0
        JyRecordSet.jyEtc15 = Trim(dR("jy_etc15") & "")
        JyRecordSet.OrderListStr = Trim(dR("jy_etc22") & "")
        ' ListolR is parsed from the jy_etc22 text that was just stored.
        JyRecordSet.ListolR = GetList_OrderNeyong(JyRecordSet.OrderListStr)
        JyRecordSet.orderNumber = Trim(dR("jy_ordernumber") & "")
        JyRecordSet.durNumber = Trim(dR("jy_durnumber") & "")
        JyRecordSet.Etc18 = Trim(dR("jy_etc18") & "")
        JyRecordSet.gubun = Trim(dR("jy_etc25") & "")
        JyRecordSet.ReIn = Trim(dR("jy_etc28") & "")
        JyRecordSet.JGubun = Trim(dR("jy_jgubun") & "")
        ' For hCode 08, 10, 11 or 12 with Yongbup "B", BaseIlto doubles, for example 1.5 becomes
        ' 3.
        If (Trim(JyRecordSet.hCode) = "08" Or Trim(JyRecordSet.hCode) = "10" Or Trim(JyRecordSet.hCode) = "11" Or Trim(JyRecordSet.hCode) = "12") And
         UCase(Trim(JyRecordSet.Yongbup)) = "B" Then
            JyRecordSet.BaseIlto = JyRecordSet.BaseIlto * 2
        End If

        ' With both dp fields set, a non-empty code from DpRepository replaces SutakKiho.
        If Not Trim(JyRecordSet.dpGubun) = "" And Not Trim(JyRecordSet.dpCode) = "" Then
            Dim yoyangKiho As String = DpRepository.GetYoyangKiho(JyRecordSet.dpGubun, JyRecordSet.dpCode)
            If yoyangKiho <> "" Then
                JyRecordSet.SutakKiho = yoyangKiho
            End If
        End If

        ' SCHONGTO keeps the largest Chongto seen among hCode "03"/mCode "10" items, so the caller
        ' passes the same variable for every row. A previous 5 and a current 14 give 14.
        If Trim(JyRecordSet.hCode) = "03" And Trim(JyRecordSet.mCode) = "10" Then
            If JyRecordSet.Chongto > SCHONGTO Then SCHONGTO = JyRecordSet.Chongto
        End If
        ' The amount is Danga × Ilto × Chongto, for example 100 × 1.5 × 3 = 450. It is taken here,
        ' so the later Kind "1" change to Danga does not affect it.
        JyRecordSet.Kumak = JyRecordSet.Danga * JyRecordSet.Ilto * JyRecordSet.Chongto

        JyRecordSet.Username = Trim(dR("jy_username") & "")
        If Trim(JyRecordSet.Username) <> "" Then
            Dim position As Integer
            ' Only the text before the first comma is kept, so "A,B" becomes "A".
            position = InStr(1, JyRecordSet.Username, ",")
            If position > 0 Then
                JyRecordSet.Username = Left(JyRecordSet.Username, (position - 1))
            End If
        End If
        If Hanbang = True Then
            ' For Hanbang Kind "1" with a model found, hCode and mCode come from the stored ph and
            ' pm codes, Yakgu becomes "4", and Danga is the model's amount per Chongto.
            If JyRecordSet.Kind = "1" Then  '약주 출력
                Dim jrRxl = HerbsRxRepository.GetModelWithRxl(Ymd, dR("jy_jrauto"), JyRecordSet.Auto)
                If Not jrRxl Is Nothing Then
                    JyRecordSet.obj = jrRxl
                    JyRecordSet.hCode = JyRecordSet.phCode
                    JyRecordSet.mCode = JyRecordSet.pmCode
                    JyRecordSet.Yakgu = "4"
                    JyRecordSet.Danga = jrRxl.Kumak / jrRxl.Chongto
                End If
            End If
        Else
            ' Outside Hanbang, Yongbup, hCode and mCode go through clsKicho.mCodeSeek. Afterwards
            ' hCode "13" items take ybChasu from YbRepository when it returns one.
            clsKicho.mCodeSeek(Hanbang, JyRecordSet.Yongbup, JyRecordSet.hCode, JyRecordSet.mCode)
            If Trim(JyRecordSet.hCode) = "13" Then
                Dim chasu As String = YbRepository.GetChasu(Chart, Ymd, JyRecordSet.mCode)
                If Not chasu = "" Then JyRecordSet.ybChasu = chasu
            End If
        End If
        ' addedJinchal is only ever set to True here, never back to False, so once any row
        ' matches, it stays True for the caller.
        If Trim(JyRecordSet.hCode) = "01" And (Left(JyRecordSet.mCode, 1) = "1" Or Left(JyRecordSet.mCode, 1) = "2") And Left(JyRecordSet.yCode, 2) = "AA" Then
            addedJinchal = True
        End If
        ' An mIlto of 0 falls back to Dup, and jySeq keeps the largest Dup across calls.
        If JyRecordSet.mIlto = 0 Then JyRecordSet.mIlto = JyRecordSet.Dup
        If jySeq < JyRecordSet.Dup Then jySeq = JyRecordSet.Dup
    End Function

    ''' <summary>
    ''' Returns the hy_index of the first hhy row for the code, or "" when there is none.
    ''' </summary>
    Friend Function hyIndexSeek(ByVal hyCode As String) As String
        Dim LoadDT As DataTable
        Dim SQL As String

        SQL = " SELECT hy_index FROM hhy "
        SQL += " WHERE hy_code = '" + hyCode + "' "
        LoadDT = My_SELECT(DbConnection, SQL, WSREC.DBDir)
        If LoadDT.Rows.Count = 0 Then
            hyIndexSeek = ""
        Else
            hyIndexSeek = Trim(LoadDT.Rows(0)("hy_index") & "")
        End If
        LoadDT = Nothing
    End Function

    ''' <summary>
    ''' Returns every hy_skcode for the code with index '1', in hy_seq order, each preceded by a
    ''' tab. Codes X and Y give tab-X-tab-Y, so splitting on tab yields an empty first element. No
    ''' rows gives "".
    ''' </summary>
    Friend Function hySkSeek(ByVal hyCode As String) As String
        Dim LoadDT As DataTable
        Dim SQL As String
        Dim Temp As String = ""

        SQL = " SELECT hy_skcode FROM hysk "
        SQL += " WHERE hy_code = '" + hyCode + "' "
        SQL += " AND hy_index = '1' "
        SQL += " ORDER BY hy_seq ASC "
        LoadDT = My_SELECT(DbConnection, SQL, WSREC.DBDir)
        If LoadDT.Rows.Count = 0 Then
            LoadDT = Nothing
            hySkSeek = ""
        Else
            For Each Row As DataRow In LoadDT.Rows
                Temp += vbTab + Trim(Row("hy_skcode") & "")
            Next
            LoadDT = Nothing
            hySkSeek = Temp
        End If
    End Function


    Public Function GetGiwanColor(ByVal giwang As String) As System.Drawing.Color
        ' With giwang Nothing, ?. gives Nothing, and VB treats a Nothing string as equal to "", so
        ' it falls into the black case. "1" gives dark red, and any other value gives orange.
        Select Case giwang?.Trim()
            Case "1"
                Return System.Drawing.Color.FromArgb(192, 0, 0)
            Case "", "0"
                Return System.Drawing.Color.Black
            Case Else
                Return System.Drawing.Color.FromArgb(255, 128, 0)
        End Select
    End Function

    ''' <summary>
    ''' Reads ys_etc26 of the first ys or hys row for the code. It returns Nothing when no row
    ''' exists.
    ''' </summary>
    Private Function GetYsChChamgo(ByVal Code As String, Hanbang As Boolean) As String
        Dim SQL As String
        Dim tbName As String

        If Hanbang Then
            tbName = "hys"
        Else
            tbName = "ys"
        End If
        SQL = String.Format(" SELECT ys_etc26 FROM {0} WHERE ys_code = '{1}' ", tbName, Code)

        Dim dt As DataTable
        dt = modCommon.My_SELECT(DbConnection, SQL, WSREC.DBDir)
        If dt.Rows.Count <> 0 Then
            GetYsChChamgo = dt.Rows(0)("ys_etc26")
        Else
            GetYsChChamgo = Nothing
        End If
    End Function

    ''' <summary>
    ''' Compares two values after trimming, with Nothing counting as "". When defaultValue is given,
    ''' an empty side takes that default first, so " " and "0" with default "0" are equal.
    ''' </summary>
    Private Function IsEqualJyValue(ByVal value1 As String, ByVal value2 As String, Optional ByVal defaultValue As String = "") As Boolean
        value1 = If(value1?.Trim(), "")
        value2 = If(value2?.Trim(), "")

        If defaultValue <> "" Then
            If String.IsNullOrEmpty(value1) Then value1 = defaultValue
            If String.IsNullOrEmpty(value2) Then value2 = defaultValue
        End If

        Return value1 = value2
    End Function

    ''' <summary>
    ''' Looks up bCode in the opposite direction from JyRecordSet: it finds the lowest kt or hkt
    ''' code between "1900" and "2000", compared as text, whose kt_kita equals bCode, and returns
    ''' characters 3-4 as jCode. With no match, both ByRef codes are cleared.
    ''' </summary>
    Friend Sub bjCodeSeek(ByRef bCode As String, ByRef jCode As String, Hanbang As Boolean)
        Dim SQL As String
        Dim myDT As DataTable

        SQL = " SELECT kt_code FROM " & IIf(Hanbang = True, "hkt", "kt")
        SQL += " WHERE kt_code > '1900' "
        SQL += " AND kt_code < '2000' "
        SQL += " AND kt_kita = '" + bCode + "' "
        SQL += " ORDER BY kt_code "
        myDT = My_SELECT(DbConnection, SQL, WSREC.DBDir)
        If myDT.Rows.Count = 0 Then
            bCode = ""
            jCode = ""
        Else
            jCode = Mid(Trim(myDT.Rows(0)("kt_code") & ""), 3, 2)
        End If
        myDT = Nothing
    End Sub

    Friend Function ExsitsKtCode(bCode As String) As Boolean
        Dim SQL As String

        SQL = " SELECT 1 FROM kt"
        SQL += " WHERE kt_code > '1900' "
        SQL += " AND kt_code < '2000' "
        SQL += " AND kt_kita = @bCode "
        SQL += " ORDER BY kt_code "
        Return modCommon.DpQueryFirst(Of Boolean)(DbConnection, SQL, New With {bCode}, "cs2002")
    End Function

    ''' <summary>
    ''' Only for Weibgu "1" and the two named sheets: a column G value starting with "8" turns red
    ''' and bold, and any other value goes back to the spread's default colour and font.
    ''' </summary>
    Friend Sub SelfColorSet(ByVal Spread As FarPoint.Win.Spread.FpSpread, ByVal SheetName As String, ByVal Weibgu As String, ByVal Row As Integer)
        Dim FS0 As FarPoint.Win.Spread.SheetView
        FS0 = Spread.Sheets(SheetName)

        If Weibgu = "1" Then
            If FS0.SheetName = "전체내역" Or FS0.SheetName = "진료내역" Then
                If Left(FS0.Cells(Row, FS0.Columns("G").Index).Value, 1) = "8" Then
                    FS0.Cells(Row, FS0.Columns("G").Index).ForeColor = Color.Red
                    FS0.Cells(Row, FS0.Columns("G").Index).Font = New System.Drawing.Font(Spread.Font, FontStyle.Bold)
                Else
                    FS0.Cells(Row, FS0.Columns("G").Index).ForeColor = Nothing
                    FS0.Cells(Row, FS0.Columns("G").Index).Font = Spread.Font
                End If
            End If
        End If
        FS0 = Nothing
    End Sub

    ''' <summary>
    ''' Fills the 용법 cell from the D count, but only for rows whose 항 is "03" and whose 예 is not
    ''' blank. It does nothing when a saved row (Auto &gt; 0) already has 용법, when CbDisplay is set
    ''' and 용법 is filled, or when the product has its own ys_yongbup.
    ''' </summary>
    Friend Sub YongbupSetting(ByVal Spread As FpSpread, ByVal SheetName As String, ByVal Hanbang As Boolean, ByVal Row As Integer,
                              Optional ByVal CbDisplay As Boolean = False)
        Dim cSheet As SheetView
        Dim ysCode As String
        Dim sAuto As Integer
        Dim yongbup As String
        Dim Haesu As Integer

        cSheet = Spread.Sheets(SheetName)
        ysCode = Trim(cSheet.Cells(Row, cSheet.Columns("코드").Index).Value)
        sAuto = NumericV(cSheet.Cells(Row, cSheet.Columns("Auto").Index), 0)
        yongbup = Trim(cSheet.Cells(Row, cSheet.Columns("용법").Index).Value)
        If (yongbup <> "" And sAuto > 0) Or (CbDisplay And yongbup <> "") Then Exit Sub

        If Trim(cSheet.Cells(Row, cSheet.Columns("항").Index).Value) <> "03" Then Exit Sub
        If Trim(cSheet.Cells(Row, cSheet.Columns("예").Index).Value) = "" Then Exit Sub
        Haesu = NumericV(cSheet.Cells(Row, cSheet.Columns("D").Index), 0)
        If YsYongbupExist(ysCode, Hanbang) = True Then Exit Sub
        yongbup = Get_YongbupFromHaesu(Haesu, Hanbang)
        If Not yongbup = "" Then cSheet.Cells(Row, cSheet.Columns("용법").Index).Value = yongbup
        cSheet = Nothing
    End Sub


    ''' <summary>
    ''' Picks the first br or hbr code starting with "13" and flagged br_etc1 '1' whose br_toyak has
    ''' exactly Haesu "1" characters. It returns that code without its first two characters. For
    ''' example, toyak "1010" counts 2, so Haesu 2 with code "1305" gives "05". No match gives "".
    ''' </summary>
    Private Function Get_YongbupFromHaesu(ByVal Haesu As Integer, ByVal Hanbang As Boolean) As String
        Dim LoadDt As DataTable
        Dim SQL As String
        Get_YongbupFromHaesu = ""

        SQL = " SELECT br_code, br_toyak FROM " & IIf(Hanbang = True, "hbr", "br")
        SQL += " WHERE LEFT(br_code, 2) = '13' "
        SQL += " AND br_etc1 = '1' "
        LoadDt = My_SELECT(DbConnection, SQL, WSREC.DBDir)

        If LoadDt.Rows.Count > 0 Then
            For Each Row1 As DataRow In LoadDt.Rows
                If (Function()
                        Dim toyak As String = Trim(Row1("br_toyak") & "")
                        Dim cnt As Integer = 0
                        If toyak.Length > 0 Then
                            For Each ch As Char In toyak
                                If ch = "1" Then cnt += 1
                            Next
                        End If
                        Return cnt
                    End Function)() = Haesu Then
                    Get_YongbupFromHaesu = Trim(Mid(Row1("br_code"), 3))
                    Exit For
                End If
            Next
        End If
        LoadDt.Dispose()
    End Function

    ''' <summary>
    ''' True only when the product row exists and its ys_yongbup is not blank after trimming.
    ''' </summary>
    Friend Function YsYongbupExist(ByVal ysCode As String, ByVal Hanbang As Boolean) As Boolean
        Dim LoadDt As DataTable
        Dim SQL As String

        SQL = " SELECT ys_yongbup FROM " & IIf(Hanbang = True, "hys", "ys")
        SQL += " WHERE ys_code = '" + ysCode + "' "
        LoadDt = My_SELECT(DbConnection, SQL, WSREC.DBDir)
        If LoadDt.Rows.Count > 0 Then
            If Trim(LoadDt.Rows(0)("ys_yongbup")) <> "" Then
                LoadDt = Nothing
                Return True
            End If
        End If
        LoadDt = Nothing
        Return False
    End Function

    Friend Function NumericV(ByVal myCell As FarPoint.Win.Spread.Cell, Optional ByVal NotValue As Decimal = 0) As Decimal
        ' Reads the cell's Value and applies the object overload.
        Return NumericV(myCell.Value, NotValue)
    End Function

    Friend Function NumericV(ByVal value As Object, Optional ByVal NotValue As Decimal = 0) As Decimal
        ' A numeric value is converted to Decimal, for example "12" gives 12. Anything else,
        ' including "" or Nothing, returns NotValue.
        If IsNumeric(value) Then Return value Else Return NotValue
    End Function

    ''' <summary>
    ''' Sets up a tree node in a sheet cell. A group row gets a node with two images, and any other
    ''' row becomes a "≫" sub-node. With nHistory, only Gu "M" makes a group. Otherwise Extend "M"
    ''' together with Gu "8" does as well.
    ''' </summary>
    Public Sub spreadGroupSetting(SETUPGROUPTREE As String, Sv As SheetView, Row As Integer, Col As Integer, Gu As String, NodeKey As String, Optional ByVal Extend As String = "", Optional ByVal nHistory As Boolean = False)
        Dim Grp As Boolean = False
        Dim img1 As Image = Nothing
        Dim img2 As Image = Nothing

        If nHistory = True Then
            If UCase(Gu) = "M" Then Grp = True
        Else
            If UCase(Gu) = "M" Or (Trim(Extend) = "M" And Trim(Gu) = "8") Then Grp = True
        End If

        With Sv
            Select Case UCase(SETUPGROUPTREE)
                ' "N" clears the cell type in column 0, whatever Col is, and creates no node.
                Case "N"    'NO
                    .Cells(Row, 0).CellType = Nothing
                Case Else
                    If Grp = True Then
                        img1 = New Bitmap(My.Resources.Plus_mini)
                        img2 = New Bitmap(My.Resources.Minus_mini)
                        ' "Y" passes the two images in swapped order. "D" creates nothing when
                        ' nHistory is set, though the alignment below still applies. Any other
                        ' value uses the plain order.
                        Select Case UCase(SETUPGROUPTREE)
                            Case "D"    'DropDown
                                If nHistory = False Then Node_Create(Sv, Row, Col, NodeKey, "", img1, img2)
                            Case "Y"    'Yes
                                Node_Create(Sv, Row, Col, NodeKey, "", img2, img1)
                            Case Else
                                Node_Create(Sv, Row, Col, NodeKey, "", img1, img2)
                        End Select
                        .Cells(Row, Col).HorizontalAlignment = CellHorizontalAlignment.Center
                        .Cells(Row, Col).Locked = False
                    Else
                        Select Case UCase(SETUPGROUPTREE)
                            Case "D"    'DropDown
                                If nHistory = False Then SubNode_Add(Sv, Row, Col, NodeKey, "≫", True)
                            Case "Y"    'Yes
                                SubNode_Add(Sv, Row, Col, NodeKey, "≫", False)
                            Case Else
                                SubNode_Add(Sv, Row, Col, NodeKey, "≫", True)
                        End Select
                        .Cells(Row, Col).HorizontalAlignment = CellHorizontalAlignment.Right
                    End If
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Re-shows hidden child rows whose parent is gone. The jyRecord stored in each row's colName
    ''' Tag links a child through mcAuto to a Gu "M" row. Parents are collected in a first full
    ''' pass, so a parent placed below its child is still found.
    ''' </summary>
    Public Sub ValidateAndUpdateRowVisibility(ByVal sv As SheetView, ByVal colName As String)
        Dim nValidAutoList As New List(Of Long)
        Dim nRowInfoList As New List(Of (Integer, jyRecord))
        Dim lastIndex As Integer = sv.GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data)

        For row As Integer = 0 To lastIndex
            Dim tag As Object = sv.Cells(row, sv.Columns(colName).Index).Tag
            Dim jyR As jyRecord = If(tag Is Nothing, New jyRecord(), DirectCast(tag, jyRecord))

            ' Rows with an empty Tag become a new jyRecord, and rows with Auto 0 are skipped, so
            ' they neither count as parents nor get shown.
            If jyR.Auto = 0 Then Continue For
            If jyR.Gu = "M" Then nValidAutoList.Add(jyR.mcAuto)
            If sv.Rows(row).Visible = False AndAlso jyR.mcAuto > 0 Then
                nRowInfoList.Add((row, jyR))
            End If
        Next

        For Each nRow In nRowInfoList
            Dim row As Integer = nRow.Item1
            Dim rowInfo As jyRecord = DirectCast(nRow.Item2, jyRecord)
            ' For example, a hidden row with mcAuto 42 becomes visible when no Gu "M" row carries
            ' mcAuto 42.
            If Not nValidAutoList.Contains(rowInfo.mcAuto) Then
                sv.Rows(row).Visible = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns it_fymd for the chart and admission date, ignoring DC rows. When no row exists it
    ''' returns Ibymd itself, but a found row's value is returned even when empty.
    ''' </summary>
    Friend Function FymdSeek(ByVal Chart As String, ByVal Ibymd As String) As String
        Dim LoadDT As DataTable
        Dim SQL As String

        Dim Result As String = Ibymd

        SQL = " SELECT it_fymd FROM it"
        SQL += " WHERE it_chart = '" + Chart + "' "
        SQL += " AND it_ibymd = '" + Ibymd + "' "
        SQL += " AND it_dc <> '1' "
        LoadDT = My_SELECT(DbConnection, SQL, WSREC.DBDir)
        If LoadDT.Rows.Count > 0 Then
            Result = Trim(LoadDT.Rows(0)("it_fymd") & "")
        End If
        LoadDT.Dispose()
        LoadDT = Nothing
        Return Result
    End Function

    Public Function Is준용명칭가능(ByVal yuhyung As String, ByVal hCode As String, ByVal mCode As String) As Boolean
        Dim result As Boolean = False
        Dim hm As String = hCode + mCode

        ' hCode+mCode "0340" qualifies only for yuhyung "07", while "0341", "0452" and "0612"
        ' qualify for any type. For example, "03"+"40" with "06" gives False.
        result = (yuhyung = "07" AndAlso hm = "0340") Or hm = "0341" Or hm = "0452" Or hm = "0612"

        Return result
    End Function


    ''' <summary>
    ''' Only Hanbang items with Gubun "B" whose codes pass Is준용명칭가능 are looked up, and every other
    ''' case returns Nothing. The row is read from MisDir+Saup, in the monthly table "jy" plus the
    ''' first six characters of Ymd.
    ''' </summary>
    Friend Function GetJunyongMyung(Hanbang As Boolean, ddR As ddRecord) As String
        If Not Hanbang OrElse ddR.Gubun <> "B" Then
            Return Nothing
        End If

        If Not Is준용명칭가능(ddR.Yuhyung, ddR.hCode, ddR.mCode) Then Return Nothing

        Dim dbName As String = WSREC.MisDir + ddR.Saup
        Dim tbName As String = $"jy{Left(ddR.Ymd, 6)}"
        ' A WHERE fragment starting with AND is passed to JyData.GetModel, which reads jy_etc23
        ' from the matching row. jy_milto is matched against Seq without quotes.
        Dim SQL As String = $"
AND jy_saup = '{ddR.Saup}'
AND jy_weibgu = '{ddR.Weibgu}'
AND jy_chart = '{ddR.Chart}'
AND jy_yuhyung = '{ddR.Yuhyung}'
AND jy_jinchal = '{ddR.Jinchal}'
AND jy_ymd = '{ddR.Ymd}'
AND jy_milto = {ddR.Seq}
AND jy_dc <> '1' "

        Dim jyModel As Jy = JyData.GetModel(dbName, tbName, "jy_etc23", SQL)

        Return jyModel.Etc23
    End Function

    ''' <summary>
    ''' Same lookup as GetJunyongMyung, but against JinryoDir+Saup and column jy_etc26, with no
    ''' Hanbang or code checks.
    ''' </summary>
    Friend Function GetPojang(ddR As ddRecord) As String
        Dim dbName As String = WSREC.JinryoDir + ddR.Saup
        Dim tbName As String = $"jy{Left(ddR.Ymd, 6)}"
        Dim SQL As String = $"
AND jy_saup = '{ddR.Saup}'
AND jy_weibgu = '{ddR.Weibgu}'
AND jy_chart = '{ddR.Chart}'
AND jy_yuhyung = '{ddR.Yuhyung}'
AND jy_jinchal = '{ddR.Jinchal}'
AND jy_ymd = '{ddR.Ymd}'
AND jy_milto = {ddR.Seq}
AND jy_dc <> '1' "
        Dim jyModel As Jy = JyData.GetModel(dbName, tbName, "jy_etc26", SQL)
        Return jyModel.Etc26
    End Function

    ''' <summary>
    ''' False for a blank chart, for Weibgu other than "1", or when neither Ibymd nor Teymd equals
    ''' jr.Ymd. Only when all three checks pass is ItData.IsReIbwon asked.
    ''' </summary>
    Public Function IsReIbwon(jr As jrRecord, it As ittRecord) As Boolean
        If String.IsNullOrWhiteSpace(jr.Chart) Then
            Return False
        End If
        If jr.Weibgu <> "1" Then
            Return False
        End If
        If it.Ibymd <> jr.Ymd AndAlso it.Teymd <> jr.Ymd Then
            Return False
        End If
        Return ItData.IsReIbwon(jr.Chart, jr.Ymd)
    End Function

    Public Function NpString(Np As String) As String
        ' Codes "0"-"4" return the code followed by a fixed label. Any other value returns "".
        Select Case Np
            Case "0"
                Return "0 일반입원"
            Case "1"
                Return "1 정신과정액입원"
            Case "2"
                Return "2 정신과정액낮병동입원"
            Case "3"
                Return "3 낮병동입원"
            Case "4"
                Return "4 DRG입원"
        End Select
        Return ""
    End Function

    ''' <summary>
    ''' 처방의 처방동의 적용 및 동의 확인
    ''' </summary>
    ''' <returns>0 : 처방 아님, 1: 미적용 처방, 2: 동의 처방</returns>
    Public Function jyDCbsChk(ByVal jrAuto As Integer, Saup As String, Ymd As String, Optional Hanbang As Boolean = False) As String
        Dim result As String = ""
        ' The database is MisDir or JinryoDir plus Saup, and the table is "jy" plus the year and
        ' month of Ymd. Only DC rows (jy_dc '1') of this jrAuto are read.
        Dim dbName As String = IIf(Hanbang, WSREC.MisDir, WSREC.JinryoDir) & Saup
        Dim SQL As String = $" SELECT jy_bs, jy_etc11 FROM jy{Left(Ymd, 6)}
             WHERE jy_jrauto = @jrAuto
             AND jy_dc = '1' {vbCrLf}"

        Dim jys As IEnumerable(Of Jy) = modCommon.DpQuery(Of Jy)(DbConnection, SQL, New With {jrAuto}, dbName)
        Dim lBsList = New List(Of String)
        Dim lEtcList = New List(Of String)


        Dim i As Integer = 0

        For Each jy In jys
            lBsList.Add(jy.Bs)
            lEtcList.Add(jy.Etc11)
            i += 1
        Next

        If lBsList.Count = 0 Then
            result = "0"
        Else
            ' For example, rows with (Bs "1", Etc11 "1"), (Bs "0"), (Bs "1", Etc11 "0") give "1",
            ' keep "1", then return "2". The first Bs "1" row without Etc11 "1" ends the scan.
            ' Rows with other Bs values only turn an empty result into "0".
            For j = 0 To lBsList.Count - 1
                If lBsList(j) = "1" Then
                    If lEtcList(j) = "1" Then
                        result = "1"
                    Else
                        result = "2"
                        jyDCbsChk = result
                        Exit Function
                    End If
                Else
                    If result <> "1" Then result = "0"
                End If
            Next
        End If

        jyDCbsChk = result
    End Function

    Public Function SKSpecialCodeChk(fpSpread As FpSpread, sheets As Integer, Optional ysCode As String = "") As Boolean
        Dim sp As SheetView = fpSpread.Sheets(sheets)
        Dim brCode As String
        Dim SQL As String
        Dim ysSegab As String

        ' A passed ysCode is used for the lookup. Otherwise the code comes from row 0's 코드 cell.
        If ysCode <> "" Then
            ysCode = ysCode
        Else
            ysCode = CellX(sp, 0, "코드").Value
        End If
        SQL = " SELECT ys_etc29 FROM ys WHERE ys_code = @ysCode "
        ' ys_etc29 is read with a parameter and becomes the entry to preselect.
        brCode = modCommon.DpQueryFirst(Of String)(DbConnection, SQL, New With {ysCode}, WSREC.DBDir)
        ' The combo is applied only when row 0 has a code and its 특정기호 cell is blank. That case
        ' returns True, and every other case returns False.
        If Trim(CellX(sp, 0, "코드").Value & "") <> "" Then
            ysSegab = Trim(CellX(sp, 0, "특정기호").Value & "")
            If ysSegab = "" Then
                SetSkSpecialValue(0, brCode, fpSpread, sheets)
                Return True
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' Turns the row's 특정기호 cell into a combo. The list starts with an empty entry, followed by one
    ''' "code   name" entry per usable br code starting with "06". When the query returns nothing,
    ''' the cell is left unchanged.
    ''' </summary>
    Private Sub SetSkSpecialValue(row As Integer, brCode As String, fpSpread As FpSpread, sheets As Integer)
        Dim SQL As String
        Dim brSegab As String
        Dim gcComboCell As cspModCommon.clsSpread.GcComboCellController
        Dim gcList As List(Of String)

        Dim LoadDt As DataTable
        Dim dRow As DataRow
        Dim myKey As String
        Dim myValue As String
        Dim myGcCombo As String
        Dim getColIndex = Function(colName As String) fpSpread.Sheets(sheets).Columns(colName).Index

        myGcCombo = ""
        gcList = New List(Of String)
        gcList.Add("")
        SQL = " SELECT substring(br_code, 3) as brcode, br_myung FROM br
             WHERE LEFT(br_code,2) = '06' 
             AND br_notused <> '1'
             AND MID(br_code, 3, 2) <> '00'
             AND br_etc3 <> '1'
             ORDER BY br_code ASC "

        LoadDt = modCommon.My_SELECT(DbConnection, SQL, WSREC.DBDir)
        If LoadDt IsNot Nothing AndAlso LoadDt.Rows.Count <> 0 Then
            gcComboCell = New clsSpread.GcComboCellController(800, 700, 0, 0)
            gcComboCell.ColumnAdd("", 800)
            For Each dRow In LoadDt.Rows
                ' brcode is everything after the first two characters, for example "0612" gives
                ' "12". An entry whose key equals brCode becomes the cell's value.
                myKey = Trim(dRow("brcode").ToString)
                brSegab = Trim(dRow("br_myung").ToString)
                myValue = myKey & "   " & brSegab
                gcList.Add(myValue)
                If myKey = brCode Then
                    myGcCombo = myValue
                End If
            Next

            gcList.ForEach(Sub(x)
                               gcComboCell.ItemsAdd(New Object() {x})
                           End Sub)

            With fpSpread.Sheets(sheets)
                .Cells(row, getColIndex("특정기호")).CellType = gcComboCell.gcComboCellType
                If myGcCombo <> "" Then
                    .Cells(row, getColIndex("특정기호")).Value = myGcCombo
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Value "1" paints the 구분 cell with ClickColor.IbwonPatient, and any other value clears its
    ''' back colour.
    ''' </summary>
    Public Sub SetReinBackColor(sv As SheetView, row As Integer, value As String)
        Dim cell = CellX(sv, row, "구분")
        If value <> "1" Then
            cell.BackColor = Nothing
        Else
            cell.BackColor = ClickColor.IbwonPatient
        End If
    End Sub

End Module
