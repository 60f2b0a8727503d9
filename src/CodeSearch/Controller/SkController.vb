' Drives a code search screen built from a category tree, a category sheet (sprSeek1) and a detail
' sheet (sprSeek2), reading from MySQL tables whose names depend on the Hanbang flag. Clicking a
' tree node or a category row calls LoadData. LoadData stores the search parameters in the nested
' SkDataDisplay through Init, then calls Display, which assembles SQL from those stored values and
' fills or appends to the detail sheet. Scrolling the detail sheet to its last row triggers a
' follow-up load that appends the next page. The save and delete handlers copy a detail row into
' the per-Jinchal query table or remove it from there.
Imports cspCalculateStructure.clsCalculateStructure
Imports cspModCommon
Imports cspModComSpread
Imports cspModels
Imports cspVarSetup.clsVarSetup
Imports DevComponents.AdvTree
Imports DevComponents.DotNetBar
Imports FarPoint.Win.Spread
Imports MySql.Data.MySqlClient

Namespace CodeSearch.Controller
    Public Class SkController
        Friend ReadOnly view As UserSkCodeSearch
        ''' <summary>
        ''' Holds the parameters of the last search between Init and Display; the tooltip, paging
        ''' and save handlers all read the sheets this object fills.
        ''' </summary>
        Private ReadOnly skDisp As SkDataDisplay
        ''' <summary>
        ''' True only after a "코드" search has built its query, because Init resets the flag and only
        ''' the "코드" branches set it; scroll paging therefore follows code searches only.
        ''' </summary>
        Friend ReadOnly Property CanTopChange As Boolean
            Get
                Return skDisp.CanTopChange
            End Get
        End Property

        Private ReadOnly Property Sv1 As SheetView
            Get
                Return view.sprSeek1.Sheets(0)
            End Get
        End Property

        Friend ReadOnly Property DetailSheet As SheetView
            Get
                Return view.sprSeek2.Sheets(0)
            End Get
        End Property

        ''' <summary>
        ''' Typed As Object, so JR, mUsrR, Hanbang, com_Jinchal and PGNAME are resolved by late
        ''' binding at run time.
        ''' </summary>
        Private ReadOnly Property PublicMain As Object
            Get
                Return view.Public_Main
            End Get
        End Property

        Private ReadOnly Property Jr As jrRecord
            Get
                Return PublicMain.JR
            End Get
        End Property

        Private ReadOnly Property mUsrR As userRecord
            Get
                Return PublicMain.mUsrR
            End Get
        End Property

        Private ReadOnly Property Hanbang As Boolean
            Get
                Return PublicMain.Hanbang
            End Get
        End Property

        Private ReadOnly Property Jinchal As String
            Get
                Return PublicMain.com_Jinchal.SelectedValue
            End Get
        End Property

        ''' <summary>
        ''' Every query reuses the same sk_ column names against either table, so hsk and sk must
        ''' share a column layout; the same holds for the two query tables below.
        ''' </summary>
        Private ReadOnly Property SkTbl As String
            Get
                Return If(Hanbang, "hsk", "sk")
            End Get
        End Property

        Private ReadOnly Property SkQTbl As String
            Get
                Return If(Hanbang, "hskquery", "skquery")
            End Get
        End Property

        Private ReadOnly Property Is진료상병 As Boolean
            Get
                Return view.opt진료상병.Checked
            End Get
        End Property

        Public Sub New(view As UserSkCodeSearch)
            Me.view = view
            Me.skDisp = New SkDataDisplay(Me)
        End Sub

        ''' <summary>
        ''' Turns Nothing into an empty string before escaping, so callers can pass unset fields
        ''' such as Jinchal or model names.
        ''' </summary>
        Private Shared Function EscapeSql(value As String) As String
            Return MySqlHelper.EscapeString(If(value, ""))
        End Function

        Private Function GetMyung(korMyung As String, engMyung As String) As String
            Return If(view.chk_Engmyung.Checked, engMyung, korMyung)
        End Function

        Public Sub SetComboBox()
            AddComboBoxOnSearch(view.cmbSeek2)
        End Sub

        Public Sub SetSearchComboText()
            view.cmbSeek2.Text = If(view.chk_Engmyung.Checked, "영문명칭", "명칭")
            SetSearchTextIMEMode()
        End Sub

        ''' <summary>
        ''' Only the exact text "명칭" gets Hangul input; "영문명칭" and every other search mode get
        ''' Alpha.
        ''' </summary>
        Public Sub SetSearchTextIMEMode()
            For Each t In {view.txtSeek2, view.txtSeek2_2}
                t.ImeMode = If(view.cmbSeek2.Text = "명칭", Windows.Forms.ImeMode.Hangul, Windows.Forms.ImeMode.Alpha)
            Next
        End Sub

        ''' <summary>
        ''' Rebuilds the tree from the rows whose smd_mcode is '000' and empties both sheets first,
        ''' so no stale rows stay from the previous tree.
        ''' </summary>
        Public Sub AddNode()
            Dim node As Node = Nothing
            Dim configureNode =
                Sub(Tag As String, Text As String, expand As Boolean)
                    node = New Node()
                    node.Tag = Tag
                    node.Cells.Add(New DevComponents.AdvTree.Cell(Text))
                    node.ExpandVisibility = eNodeExpandVisibility.Auto
                    node.Expanded = expand
                End Sub

            With view.tvwCode
                .Nodes.Clear()
                Sv1.RowCount = 0
                DetailSheet.RowCount = 0

                Dim sklBig = SkMidData.GetList(" smd_hcode, smd_kormyung, smd_engmyung", "AND smd_mcode = '000' ")

                If sklBig.Count > 0 Then
                    .BeginUpdate()
                    ' The "전체" node gets tag "100", which has the same shape as a category tag
                    ' built from hcode "00" (e.g. hcode "05" gives tag "105").
                    configureNode("100", "전체", False)
                    .Nodes.Add(node)
                    ' Raising the click here runs the tree's click handler on "전체" before the
                    ' category nodes below are added.
                    CType(node, Node).RaiseClick()

                    For Each m As SkMidModel In sklBig
                        Dim namen = GetMyung(m.kormyung, m.engmyung)
                        configureNode("1" & m.hcode, namen, False)
                        .Nodes.Add(node)
                    Next
                    node = Nothing
                    .EndUpdate()
                End If

            End With
        End Sub

        ''' <summary>
        ''' Hcode "00" skips the category sheet and loads the detail sheet directly in "코드" mode,
        ''' which GetGubunSelectQuery treats as having no start code.
        ''' </summary>
        Public Sub LoadList(hCode As String)
            Sv1.RowCount = 0
            If Trim(hCode) = "00" Then
                LoadData("코드", "00")
            Else
                LoadHeaderList(hCode)
            End If
        End Sub

        Public Sub Clear()
            With view
                .opt전체상병.Checked = True
                .opt진료상병.Checked = False
                .chk_Detail.Checked = False
                ' English names are on by default only when the first character of Setup84 is "Y".
                .chk_Engmyung.Checked = (Left(WSREC.Setup84, 1) = "Y")
            End With

            Sv1.RowCount = 0
            DetailSheet.RowCount = 0
            ' WSREC.Jinsk overrides the defaults set above and switches the search to the Jinchal
            ' query table.
            If WSREC.Jinsk Then
                view.opt진료상병.Checked = True
            End If

            view.txtSeek2.Focus()
            view.txtSeek2.Text = ""
            view.txtSeek2_2.Text = ""
        End Sub

        ''' <summary>
        ''' Each row keeps hcode, mcode and the start/end codes, which
        ''' LoadDataFromSprSeek1_CellClick and LoadDataFromSprSeek1 read back as the code range of a
        ''' search; an empty result leaves the sheet at the zero rows LoadList set.
        ''' </summary>
        Private Sub LoadHeaderList(hCode As String)
            Dim sklMinor As List(Of SkMidModel) = SkMidData.GetList(
                    "smd_hcode, smd_mcode, smd_kormyung, smd_engmyung, smd_sskcode, smd_eskcode",
                    $"AND smd_mcode <> '000' AND smd_hcode = '{hCode}'")

            If sklMinor.Count > 0 Then
                Dim row = 0
                Sv1.RowCount = sklMinor.Count
                For Each mm In sklMinor
                    CellX(Sv1, row, "분류명칭").Value = GetMyung(mm.kormyung, mm.engmyung)
                    CellX(Sv1, row, "항").Value = mm.hcode
                    CellX(Sv1, row, "목").Value = mm.mcode
                    CellX(Sv1, row, "시작").Value = mm.sskcode
                    CellX(Sv1, row, "종료").Value = mm.eskcode
                    row += 1
                Next
            End If
        End Sub

        ''' <summary>
        ''' Init always runs, but Display runs only for a non-blank code, so a blank search keeps
        ''' the detail sheet as it was.
        ''' </summary>
        Friend Sub LoadData(sGubun As String, Code As String, Optional isPageDown As Boolean = False, Optional sSkCode As String = Nothing, Optional eSkCode As String = Nothing)
            skDisp.Init(sGubun, Code, isPageDown, sSkCode, eSkCode)
            If Trim(Code) <> "" Then skDisp.Display()
        End Sub

        Friend Sub LoadDataFromSprSeek1_CellClick(row As Integer)
            Dim hCode As String = Trim(CellX(Sv1, row, "항").Value)
            Dim sSkCode As String = Trim(CellX(Sv1, row, "시작").Value)
            Dim eSkCode As String = Trim(CellX(Sv1, row, "종료").Value)

            ' Starts the code search at the row's start code and bounds it with start..end; rows
            ' with hcode "00" load nothing.
            If hCode <> "00" Then LoadData("코드", sSkCode, False, sSkCode, eSkCode)
            view.txtSeek2.Text = ""
            view.txtSeek2_2.Text = ""
        End Sub

        Friend Sub LoadDataFromSprSeek1()
            Dim code = Trim(view.txtSeek2.Text)
            Dim code2 = Trim(view.txtSeek2_2.Text)

            ' Two terms travel as one string split later by CodeArray: "abc" and "def" become
            ' "abc|def". With only the second box filled the code is "|def", which is not blank,
            ' so Display runs with an empty first term.
            If code2 <> "" Then code &= "|" & code2

            Dim sskcode As String = ""
            Dim eskcode As String = ""

            ' When a category row is active its start/end codes bound the text search and remove
            ' the 500-row limit.
            If Not (Sv1.RowCount = 0 Or Sv1.ActiveRowIndex < 0) Then
                sskcode = Trim(CellX(Sv1, Sv1.ActiveRowIndex, "시작").Value)
                eskcode = Trim(CellX(Sv1, Sv1.ActiveRowIndex, "종료").Value)
            End If

            LoadData(view.cmbSeek2.Text, code, False, sskcode, eskcode)
        End Sub

        Friend Sub SendDataToPrescription(row As Integer)
            ' Column 0's Tag holds the CallVariableModel that Display stored for that row.
            Dim varList As CallVariableModel = CType(DetailSheet.Cells(row, 0).Tag, CallVariableModel)
            view.IPublicMain.Read_Code(varList)
        End Sub

        Public Sub 진료실상병으로저장()
            Dim RowNow As Integer = DetailSheet.ActiveRowIndex
            ' Dots are removed to match the stored form, e.g. "A00.1" becomes "A001".
            Dim Code As String = Replace(DetailSheet.Cells(RowNow, DetailSheet.Columns("코드").Index).Value, ".", "")

            If view.opt전체상병.Checked Then

                ' Takes the sk row whose sk_ymd is the latest one not later than Jr.Ymd, to copy
                ' its names, chcode and kwamok.
                Dim skm As SkModel = SkData.GetModel(SkTbl, "max(sk_ymd) as sk_ymd, sk_kormyung, sk_engmyung, sk_chcode, sk_kwamok",
                    $"AND sk_code = '{EscapeSql(Code)}' AND sk_ymd = (SELECT MAX(sk_ymd) FROM {SkTbl} WHERE sk_code = '{EscapeSql(Code)}' AND sk_ymd <= '{Jr.Ymd}')  ORDER BY sk_ymd DESC")

                ' If no row exists for that date, nothing is saved and no message is shown.
                If skm.ymd <> "" Then

                    Dim sql As String = $" 
SELECT sk_code FROM {SkQTbl}
WHERE sk_code = '{EscapeSql(Code)}' 
AND sk_jinchal = '{EscapeSql(Jinchal)}' "
                    Dim DT As DataTable = My_SELECT(DbConnection, sql, WSREC.DBDir)

                    ' The existence check on code plus Jinchal runs first, so an existing entry
                    ' gets a message instead of being overwritten by REPLACE.
                    If DT.Rows.Count = 0 Then
                        sql = $"
REPLACE INTO {SkQTbl}(
sk_code, sk_jinchal, sk_kormyung, sk_engmyung, sk_chcode, sk_kwamok, sk_username 
) VALUES ( 
'{EscapeSql(Code)}', '{EscapeSql(Jinchal)}', '{EscapeSql(skm.kormyung)}', '{EscapeSql(skm.engmyung)}','{EscapeSql(skm.chcode)}','{EscapeSql(skm.kwamok)}','{EscapeSql(mUsrR.ID)} ' 
) "
                        My_EXECUTE(DbConnection, sql, WSREC.DBDir)
                        Msg("저장되었습니다.")
                    Else
                        Msg("이미 등록된 코드입니다.!!!")
                    End If

                End If

            End If
        End Sub

        Public Sub 진료실상병삭제()
            Dim rowNow As Integer = DetailSheet.ActiveRowIndex
            If rowNow < 0 Then Exit Sub
            Dim Code As String = Replace(CellX(DetailSheet, rowNow, "코드").Value, ".", "")

            ' Deletion is allowed only while the sheet shows the query table; the row is removed
            ' locally instead of reloading the list.
            If view.opt진료상병.Checked Then

                Dim sql As String = $" 
DELETE FROM {SkQTbl}
WHERE sk_code = '{EscapeSql(Code)}' 
AND sk_jinchal = '{EscapeSql(Jinchal)}' "
                My_EXECUTE(DbConnection, sql, WSREC.DBDir)
                Msg("삭제되었습니다.")

                DetailSheet.RemoveRows(rowNow, 1)

            End If
        End Sub

        Public Sub ChangeButtonText_AndOr()
            view.btnAndOR.Text = If(view.btnAndOR.Text = "AND", "OR", "AND")
        End Sub

        Public Sub ChangeButtonVisible_AndOr()
            ' The AND/OR panel is shown for both "명칭" and "영문명칭", since both end with "명칭".
            view.pnlSeek2AndOr.Visible = Right(view.cmbSeek2.Text, 2) = "명칭"
        End Sub

        Public Sub AutoSelectSearchComboBox()
            If Right(view.cmbSeek2.Text, 2) = "명칭" Then
                Dim Kwan = Trim(view.txtSeek2.Text)
                ' An empty term or one that isKorean accepts selects "명칭"; anything else selects
                ' "영문명칭".
                view.cmbSeek2.Text = If(Kwan = "" OrElse isKorean(Kwan), "명칭", "영문명칭")
            End If
        End Sub

        Public Sub ShowContextMenu()
            ' The menu appears only when PGNAME ends with "진료실". Save is enabled in whole-list
            ' mode and delete in query-table mode, matching the checks inside each handler.
            If Right(PublicMain.PGNAME, 3) = "진료실" Then
                Dim isTotalSangbyeong = view.opt전체상병.Checked
                view.진료실상병으로저장.Enabled = isTotalSangbyeong
                view.진료실상병삭제.Enabled = Not isTotalSangbyeong

                view.ctmsSeek2Sk.Show(Cursor.Position)
            End If
        End Sub

        Public Sub Event_SprSeek2_TopChange(e As TopChangeEventArgs)
            If CanTopChange Then
                Dim bottomRow = view.sprSeek2.GetViewportBottomRow(0)
                ' The load is triggered only once the last row is in view; bottomRow > 0 keeps an
                ' empty or one-row sheet from triggering it.
                If bottomRow > 0 AndAlso bottomRow = DetailSheet.RowCount - 1 Then
                    Dim Code = Trim(CellX(DetailSheet, DetailSheet.RowCount - 1, "코드").Value)
                    ' Paging passes the last shown code with isPageDown, so the query uses ">" and
                    ' the sheet is appended rather than cleared. No start/end range is passed, so
                    ' GetLimitQuery adds LIMIT 500 again.
                    LoadData(view.cmbSeek2.Text, Code, True)
                End If
            End If
        End Sub

        Public Sub Event_SprSeek1_TextTipFetch(e As TextTipFetchEventArgs)

            If e.ColumnHeader Then Exit Sub

            With Sv1
                Dim SheetName As String = .SheetName
                Dim HEADING_COL As Integer = -1

                If .RowCount = 0 Then Exit Sub

                ' Sheet names other than these three leave HEADING_COL at -1, so no cell gets a
                ' tip.
                If SheetName = "분류별" Then
                    HEADING_COL = .Columns("명칭").Index
                ElseIf SheetName = "상병별" Then
                    HEADING_COL = .Columns("분류명칭").Index
                ElseIf SheetName = "묶음별" Then
                    HEADING_COL = .Columns("명칭").Index
                End If


                If e.Column <> HEADING_COL Then
                    e.ShowTip = False
                Else
                    Dim xg = .Cells(e.Row, HEADING_COL).Value

                    e.ShowTip = True
                    e.TipText = Chr(13) & Chr(10) & xg & Chr(13) & Chr(10) & " "
                End If
            End With

        End Sub

        Public Sub Event_SprSeek2_TextTipFetch(e As TextTipFetchEventArgs)

            With DetailSheet
                If .RowCount = 0 Then Exit Sub

                Dim myungIdx = .Columns("명칭").Index
                Dim engIdx = .Columns("영문명칭").Index

                If e.Column = myungIdx Or e.Column = engIdx Then
                    '----- 컬럼명 변환 --------
                    Dim myungName As String = .ColumnHeader.Cells(0, myungIdx).Value
                    Dim engName As String = .ColumnHeader.Cells(0, engIdx).Value
                    ' Display may relabel the "명칭" header to "영문명칭", so a header reading "명칭" is
                    ' shown as "한글명칭" to tell the two name blocks apart.
                    If myungName = "명칭" Then myungName = "한글명칭"
                    If engName = "명칭" Then engName = "한글명칭"

                    '----- Tooltip Content ---------
                    Dim tipData As New List(Of String)
                    tipData.Add("")
                    tipData.Add($" ━━ {myungName} ━━")
                    tipData.Add($"{.Cells(e.Row, myungIdx).Value}{vbCrLf}")
                    tipData.Add($" ━━ {engName} ━━")
                    tipData.Add($"{.Cells(e.Row, engIdx).Value}{vbCrLf} ")
                    e.ShowTip = True
                    e.TipText = Join(tipData.ToArray(), vbCrLf)
                End If
            End With

        End Sub

        ''' <summary>
        ''' Builds and runs the detail query from the parameters stored by Init; each SQL fragment
        ''' is a property evaluated when Display runs, so Init must come first. GetGubunSelectQuery
        ''' and GetSortQuery also set CanTopChange as a side effect.
        ''' </summary>
        Public Class SkDataDisplay
            ReadOnly ctr As SkController
            ReadOnly view As UserSkCodeSearch
            Private sGubun As String
            Private code As String
            Private isPageDown As Boolean
            Private sSkCode As String
            Private eSkCode As String

            Public Property CanTopChange As Boolean = False
            Private ReadOnly Property DetailSheet As SheetView
                Get
                    Return ctr.DetailSheet
                End Get
            End Property

            Private ReadOnly Property SkYmdColumnName As String
                Get
                    Return If(ctr.Is진료상병, "skn_ymd", "sk_ymd")
                End Get
            End Property

            Private ReadOnly Property IsEng As Boolean
                Get
                    ' The English name column is used when either the checkbox is on or the search
                    ' mode is "영문명칭".
                    Return view.chk_Engmyung.Checked Or sGubun = "영문명칭"
                End Get
            End Property

            Private ReadOnly Property MyungColumnName As String
                Get
                    Return If(IsEng, "engmyung", "kormyung")
                End Get
            End Property

            Private ReadOnly Property CodeArray As String()
                Get
                    ' "abc|def" gives {"abc", "def"}; "abc|def|ghi" gives three parts, which makes
                    ' the two second-term properties below return "" so only "abc" is searched.
                    Return Split(code, "|")
                End Get
            End Property

            Private ReadOnly Property SkSelectQuery As String
                Get
                    If CodeArray.Length <> 2 Then Return ""
                    ' With the button on "AND", Korean names and term "def", this yields " AND
                    ' sk_kormyung LIKE '%def%'".
                    Return $" {view.btnAndOR.Text} sk_{MyungColumnName} LIKE '%{EscapeSql(CodeArray(1))}%'"
                End Get
            End Property

            Private ReadOnly Property SknSelectQuery As String
                Get
                    If CodeArray.Length <> 2 Then Return ""
                    Return $" {view.btnAndOR.Text} skn_{MyungColumnName} LIKE '%{EscapeSql(CodeArray(1))}%'"
                End Get
            End Property

            Private ReadOnly Property GetMyungQuery As String
                Get
                    Dim q As String = Nothing
                    If code <> "" Then
                        ' Matches a name either in the sk table or in sknames. For "abc|def" with
                        ' OR: (sk_kormyung LIKE '%abc%' OR sk_kormyung LIKE '%def%') OR
                        ' (skn_kormyung LIKE '%abc%' OR skn_kormyung LIKE '%def%').
                        q = $" 
AND ((sk_{MyungColumnName} LIKE '%{EscapeSql(CodeArray(0))}%' {SkSelectQuery}) OR (skn_{MyungColumnName} LIKE '%{EscapeSql(CodeArray(0))}%' {SknSelectQuery})) "
                    End If
                    Return q
                End Get
            End Property

            Private ReadOnly Property IsSelectSkCode As Boolean
                Get
                    ' Unlike GetCodeSelectQuery this does not trim, so it alone decides whether
                    ' LIMIT 500 applies.
                    Return sSkCode <> "" AndAlso eSkCode <> ""
                End Get
            End Property

            Private ReadOnly Property GetCodeSelectQuery As String
                Get
                    Dim q As String
                    If Trim(sSkCode) <> "" And Trim(eSkCode) <> "" Then
                        ' "999" is appended to the end code before dots are removed. Start "A00"
                        ' and end "A09" give sk_code between 'A00' and 'A09999', which by string
                        ' comparison takes in the longer codes under A09 as well.
                        q = $" 
AND sk_code >= '{EscapeSql(Replace(sSkCode, ".", ""))}' 
AND sk_code <= '{EscapeSql(Replace(eSkCode & "999", ".", ""))}' "

                    Else
                        q = Nothing
                    End If
                    Return q
                End Get
            End Property

            Private ReadOnly Property GetGubunSelectQuery As String
                Get
                    Dim kwan = CodeArray(0)
                    Dim q As String = Nothing
                    Select Case sGubun
                        Case "코드"
                            CanTopChange = True
                            ' While paging, ">" skips the code already shown on the last row. With
                            ' no usable start code, the whole list is restricted to codes starting
                            ' with 'a', while the query table is left unrestricted.
                            If kwan <> "" AndAlso kwan <> "00" Then
                                q &= $"
AND sk_code {If(isPageDown, ">", ">=")} '{EscapeSql(Replace(kwan, ".", ""))}' "
                            Else
                                If Not ctr.Is진료상병 Then q &= "
AND sk_code LIKE 'a%' "
                            End If

                        Case "명칭", "영문명칭"
                            q &= GetMyungQuery
                            ' Name and 과목 searches group by sk_code, one row per code. This
                            ' fragment is placed before the sort fragment so GROUP BY precedes
                            ' ORDER BY.
                            q &= "
GROUP BY sk_code "

                        Case "과목"
                            If kwan <> "" Then q &= $" 
AND sk_kwamok = '{EscapeSql(kwan)}' "
                            q &= "
GROUP BY sk_code "
                    End Select
                    Return q
                End Get
            End Property

            Private ReadOnly Property GetSortQuery As String
                Get
                    Dim q As String
                    Dim IsDetailSH As Boolean = view.chk_Detail.Checked
                    Dim sortlist As New List(Of String)
                    Select Case sGubun
                        Case "코드", "과목"
                            If sGubun = "코드" Then CanTopChange = True
                            If IsDetailSH AndAlso ctr.Is진료상병 Then
                                ' For 상세 query-table results, skn_ilyun sorts the name rows of one
                                ' code before their dates.
                                sortlist.AddRange({"sk_code", "skn_ilyun", "skn_ymd DESC"})
                            Else
                                sortlist.AddRange({"sk_code", $"{SkYmdColumnName} DESC"})
                            End If

                        Case "명칭", "영문명칭"
                            If IsDetailSH Then
                                sortlist.AddRange({$"skn_{MyungColumnName}", "sk_code", "skn_ymd DESC"})
                            Else
                                sortlist.AddRange({$"sk_{MyungColumnName}", "sk_code"})
                            End If

                            With New My.MySettings()
                                ' The user setting moves sk_code to the front so name results sort
                                ' by code first.
                                If .CodeSearch_Sk_상병코드정렬 Then
                                    sortlist.Remove("sk_code")
                                    sortlist.Insert(0, "sk_code")
                                End If
                            End With

                        Case Else
                            ' An unknown mode returns Nothing before the skn_ilyun step, so such
                            ' queries get no ORDER BY at all.
                            Return Nothing
                    End Select

                    ' Query-table searches always end with skn_ilyun; in 상세 code mode it then
                    ' appears twice, which MySQL accepts.
                    If ctr.Is진료상병 Then sortlist.Add("skn_ilyun")
                    q = If(sortlist.Count > 0, "ORDER BY " & Join(sortlist.ToArray, ", "), "")

                    Return q
                End Get
            End Property

            Private ReadOnly Property GetLimitQuery As String
                Get
                    Return If(Not IsSelectSkCode, "
LIMIT 500 ", Nothing)
                End Get
            End Property

            Public Sub New(parent As SkController)
                ctr = parent
                view = parent.view
            End Sub

            Public Sub Init(sGubun As String,
                            code As String,
                            Optional isPageDown As Boolean = False,
                            Optional sSkCode As String = Nothing,
                            Optional eSkCode As String = Nothing)
                ' Clearing the flag here means only the query built for this search can turn
                ' paging back on.
                CanTopChange = False
                Me.sGubun = sGubun
                Me.code = code
                Me.isPageDown = isPageDown
                Me.sSkCode = sSkCode
                Me.eSkCode = eSkCode
            End Sub

            Public Sub Display()
                ' Paging keeps the existing rows and writes the new ones starting at the current
                ' RowCount.
                If Not isPageDown Then DetailSheet.RowCount = 0

                Dim varList As List(Of CallVariableModel) = GetVarList()

                If varList.Count > 0 Then
                    Dim row = DetailSheet.RowCount
                    With DetailSheet
                        .RowCount += varList.Count
                    End With

                    For Each sk As CallVariableModel In varList
                        If sk.sk_imperfect = "1" Then
                            DetailSheet.Cells(row, 0, row, DetailSheet.ColumnCount - 1).ForeColor = Drawing.Color.Red
                        End If
                        CellX(DetailSheet, row, 0).Tag = sk
                        CellX(DetailSheet, row, DetailSheet.Columns("코드").Index).Value = sk.code
                        If IsEng Then
                            ' In English mode the "명칭" column shows the English name under an
                            ' "영문명칭" header, and the "영문명칭" column shows the Korean name, so the
                            ' two columns swap content.
                            DetailSheet.ColumnHeader.Cells(0, DetailSheet.Columns("명칭").Index).Value = "영문명칭"
                            CellX(DetailSheet, row, "명칭").Value = sk.engMyung
                            CellX(DetailSheet, row, "영문명칭").Value = sk.myung
                        Else
                            DetailSheet.ColumnHeader.Cells(0, DetailSheet.Columns("명칭").Index).Value = "명칭"
                            CellX(DetailSheet, row, "명칭").Value = sk.myung
                            CellX(DetailSheet, row, "영문명칭").Value = sk.engMyung
                        End If
                        ' The Tag follows only the checkbox, not a "영문명칭" search mode.
                        CellX(DetailSheet, row, "명칭").Tag = If(view.chk_Engmyung.Checked, sk.engMyung, sk.myung)
                        CellX(DetailSheet, row, "과목").Value = sk.sk_kwamok

                        row += 1
                    Next
                End If
            End Sub

            Private Function GetVarList() As List(Of CallVariableModel)
                Dim res = New List(Of CallVariableModel)
                Dim q As String
                If ctr.Is진료상병 Then
                    q = GetQuery_진료상병()
                Else
                    q = GetQuery_전체상병()
                End If

                Dim DT As DataTable = My_SELECT(DbConnection, q, WSREC.DBDir)

                If DT.Rows.Count > 0 Then

                    Dim codeList As New List(Of String)
                    Dim LastCode As String = Nothing

                    For Each R As DataRow In DT.Rows
                        Dim sk As New CallVariableModel
                        sk.SetVariables_Sk(R)

                        '--- 코드별의 경우 중복 코드 제거 -----
                        If sGubun = "코드" Then
                            If codeList.Contains(sk.code) Then Continue For
                            codeList.Add(sk.code)
                        End If

                        '--- 상세옵션의 경우 중복 상병 -----
                        Dim xCode = If(view.chk_Detail.Checked, sk.code & sk.sk_ilyun, sk.code)
                        If LastCode <> xCode Then
                            res.Add(sk)
                            LastCode = Trim(xCode)
                        End If
                    Next
                End If
                DT.Dispose()
                Return res
            End Function

            Private Function GetSkCodeList() As List(Of String)
                ' The first term has its dots removed before matching names here, unlike in
                ' GetMyungQuery.
                Dim kwan = CodeArray(0)?.Replace(".", "")
                Dim res As New List(Of String)
                ' Collects distinct codes whose name matches in either the sk table or sknames;
                ' the name-mode query uses them to limit its IN lists.
                Dim sql As String = $" 
SELECT DISTINCT sk_code FROM 
(
    SELECT sk_code FROM {ctr.SkTbl} 
    WHERE (sk_{MyungColumnName} LIKE '%{EscapeSql(kwan)}%' {SkSelectQuery}) 
    UNION ALL
    SELECT skn_code FROM sknames 
    WHERE (skn_{MyungColumnName} LIKE '%{EscapeSql(kwan)}%' {SknSelectQuery})
) tbl "

                Dim DT As DataTable = My_SELECT(DbConnection, sql, WSREC.DBDir)
                If DT.Rows.Count > 0 Then
                    For Each R As DataRow In DT.Rows
                        res.Add(Trim(R("sk_code") & ""))
                    Next
                End If
                DT.Dispose()
                Return res
            End Function

            ''' <summary>
            ''' GetSkCodeList runs before the mode check, so this name lookup runs in every
            ''' whole-list mode, even though only the name-mode query uses its result.
            ''' </summary>
            Private Function GetQuery_전체상병() As Object
                Dim skCodes = GetSkCodeList()
                Dim query As String
                If Right(sGubun, 2) = "명칭" Then
                    ' Subquery c gives each code its latest sknames date not later than Jr.Ymd,
                    ' and joining b on that date gives one current name row per code. When no code
                    ' matched, both IN lists are ('') and nothing is returned.
                    query = $" 
SELECT sk_code, skn_kormyung AS sk_kormyung, skn_engmyung AS sk_engmyung, sk_kwamok, sk_imperfect, skn_ilyun
FROM {ctr.SkTbl} a
INNER JOIN sknames b
    ON a.sk_code = b.skn_code AND b.skn_ymd <= '{ctr.Jr.Ymd}'
INNER JOIN (SELECT skn_code skcode, MAX(skn_ymd) maxymd FROM sknames
            WHERE skn_code IN ('{Join(skCodes.ToArray(), "','")}') AND skn_ymd <= '{ctr.Jr.Ymd}' GROUP BY skn_code) c 
    ON a.sk_code = c.skcode AND b.skn_ymd = c.maxymd  
WHERE a.sk_ymd <= '{ctr.Jr.Ymd}' 
    AND sk_code IN ('{Join(skCodes.ToArray, "','")}') "

                Else
                    query = $" 
SELECT sk_code, sk_kormyung, sk_engmyung, sk_kwamok, sk_imperfect FROM {ctr.SkTbl} a 
WHERE sk_ymd <= '{ctr.Jr.Ymd}' "
                End If


                ' Rows are kept only if sk_etc1 is empty or later than Jr.Ymd. Fragment order
                ' (range, mode, sort, limit) matters: GROUP BY must precede ORDER BY, and LIMIT
                ' must come last.
                query &= $" 
AND ( sk_etc1 = '' OR sk_etc1 > '{ctr.Jr.Ymd}' ) 
{GetCodeSelectQuery}
{GetGubunSelectQuery}
{GetSortQuery}
{GetLimitQuery}"

                Return query
            End Function

            Private Function GetQuery_진료상병() As String
                ' Joins the current Jinchal's query-table rows to every sknames row dated on or
                ' before Jr.Ymd, so one code can return several name rows and there is no LIMIT.
                ' GetVarList's duplicate handling reduces these rows.
                Return $" 
SELECT sk_code, skn_kormyung AS sk_kormyung, skn_engmyung AS sk_engmyung, sk_kwamok, skn_ilyun  
FROM {ctr.SkQTbl}, sknames 
WHERE sk_code = skn_code 
AND skn_ymd <= '{ctr.Jr.Ymd}' 
AND sk_jinchal = '{EscapeSql(ctr.Jinchal)}'
{GetCodeSelectQuery}
{GetGubunSelectQuery}
{GetSortQuery}"
            End Function
        End Class

    End Class
End Namespace
