' Lets the user browse and search nursing text entries kept in the cc table and pass a chosen
' entry to the host form through IPublicMainBy.Read_Nurse. Inpatient entries use cc_gubun '07' and
' outpatient entries '22'. The constructor picks one of two layouts: with GubunIdx 1, a tree of
' group codes drives a flat list in sprCode1; otherwise sprCode shows a collapsible three-level
' L/M/S outline built row by row. Every query appends the station condition from GetCcStationQuery
' and escapes typed text with SqlEscape. Check boxes set in the constructor change before the Load
' event sets FormloadChk, so their handlers neither reload nor save until the form is shown.
Imports ComPublic.modPublic
Imports cspModCommon
Imports cspModCommon.modCommon
Imports cspModComSpread.modComSpread
Imports cspModComRecord.modComRecord
Imports cspVarSetup
Imports FarPoint.Win.Spread

Public Class frmNurseCode
    ''' <summary>
    ''' Owner form set by the caller. It is read late-bound for mUsrR and cast to IPublicMainBy
    ''' whenever an entry is sent, so it must implement that interface before any selection is made.
    ''' </summary>
    Public Public_Main As Object
    ReadOnly Property CurrentUser() As clsVarSetup.userRecord
        Get
            Return Public_Main.mUsrR
        End Get
    End Property
    ReadOnly Property IPublicMainBy As IPublicMainBy
        Get
            Return DirectCast(Public_Main, IPublicMainBy)
        End Get
    End Property
    ReadOnly Property BaseCheckIndex As String
        Get
            ' Index of the first checked box in {False, process, action}, used as the first
            ' argument of every Read_Nurse call. The leading False keeps index 0 from ever
            ' matching. Process checked gives "1"; only action checked gives "2"; neither checked
            ' gives "-1".
            Return Array.IndexOf(New Boolean() {False, chk_NuresPro.Checked, chk_NuresAct.Checked}, True).ToString
        End Get
    End Property
    Private ReadOnly Property Sv As SheetView
        Get
            Return sprCode.ActiveSheet
        End Get
    End Property
    Private IsOut As Boolean = False
    ''' <summary>
    ''' True swaps the process/action boxes and their panel for the in/out nursing boxes. IsOut is
    ''' only ever raised, so after one True it stays True even if False is assigned later.
    ''' </summary>
    Public WriteOnly Property OutRadioVisible As Boolean
        Set(value As Boolean)
            chk_NuresAct.Visible = Not value
            chk_NuresPro.Visible = Not value
            pnlChkEntry.Visible = Not value
            chkInNursing.Visible = value
            chkOutNursing.Visible = value
            If value Then
                IsOut = value
            End If
        End Set
    End Property
    Public ReadOnly Property OutChecked As Boolean
        Get
            Return chkOutNursing.Checked
        End Get
    End Property
    Dim _isStaytion As Boolean = False
    ''' <summary>
    ''' GubunIdx 1 selects the tree plus flat-list layout; any other value selects the outline
    ''' layout. setload becomes BaseLoad, which decides the sheet, the set-mode columns and whether
    ''' the outpatient boxes are shown. OutRadioVisible runs last, so its visibility settings for
    ''' chk_NuresPro and chk_NuresAct replace the ones made in the If block above it.
    ''' </summary>
    Sub New(Optional ByVal GubunIdx As Integer = 0, Optional ByVal setload As Boolean = False)
        InitializeComponent()
        ' Created before the layout branch because mySet.Load below and the right-click menu
        ' handlers both go through it.
        mySet = New MySetting(Me)
        BaseLoad = setload
        SpreadSetCursor(Me)
        ' Collapse and expand images handed to sNode_Create for every group header row in the
        ' outline.
        MinusImage = MakeImage(0)
        PlusImage = MakeImage(1)
        SearchIndex = GubunIdx
        If GubunIdx = 1 Then
            TopPanel.Visible = False
            TreePanel.Visible = True
            TreePanel.Dock = DockStyle.Fill
            ' Item order defines the search kind, because seekGubun is SelectedIndex + 1: "1" is a
            ' code range, "2" matches the name (cc_etc1), "3" matches the content (cc_myung).
            ' Index 1 makes name search the default.
            cmbSearch1.Items.AddRange({"코드", "이름", "내용"})
            cmbSearch1.SelectedIndex = 1
            TxtSelectALL(New Object() {txtSearch1, txtCode1})
        Else
            TopPanel.Visible = True
            TreePanel.Visible = False
            TopPanel.Dock = DockStyle.Fill
            cmbSearch.Items.AddRange({"코드", "이름", "내용"})
            cmbSearch.SelectedIndex = 1
            TxtSelectALL(New Object() {txtSearch, txtCode})
            ' Restores the saved node option and default check box. FormloadChk is still False
            ' here, so chkNode_CheckedChanged does not save or reload in response.
            mySet.Load()
            ' The outline's node buttons are wired only in this layout, since sprCode is not shown
            ' in the tree layout.
            AddHandler sprCode.ButtonClicked, AddressOf sNode_ButtonClickedEvent
        End If
        If Not BaseLoad AndAlso BaseListR.병동.간호묶음세트사용 Then
            chk_NuresPro.Visible = False
            chk_NuresAct.Visible = False
            TableCreate(DbConnection, "", WSREC.DBDir, "cc")
        Else
            chk_NuresPro.Visible = True
            chk_NuresAct.Visible = True
        End If
        OutRadioVisible = setload
        _isStaytion = setload
    End Sub
    Private FormloadChk As Boolean
    ''' <summary>
    ''' Marks the form as shown. The CheckedChanged handlers test this flag so that values applied
    ''' during construction do not trigger queries or settings writes.
    ''' </summary>
    Private Sub frmNurseCode_Load(ByVal sender As System.Object,
                                    ByVal e As System.EventArgs) Handles MyBase.Load
        Me.FormloadChk = True
    End Sub

    Private PlusImage, MinusImage As Image
    Private SearchIndex As Integer
    ''' <summary>
    ''' Rebuilds the tree from the distinct L/M/S group combinations of the inpatient entries. Each
    ''' node's ImageKey stores its path "L^M^S", which tv_AfterSelect splits to filter the list.
    ''' </summary>
    Private Sub NodeSet()
        tv.Nodes.Clear()
        ' The root's key "^^^" splits into empty group codes. nurseList1 then adds no group
        ' filter, so selecting it lists every entry.
        tv.Nodes.Add("전체조회", "전체").ImageKey = "^^^"
        Dim sql As String
        sql = " SELECT * FROM cc "
        sql += " WHERE cc_gubun = '07' "
        sql += GetCcStationQuery()
        ' GROUP BY returns one row per combination, and the ORDER BY keeps each L and M group
        ' contiguous. The change-detection loop below depends on that order to add each parent
        ' node once.
        sql += " GROUP BY cc_bunryu, cc_etc2, cc_etc3 "
        sql += " ORDER BY cc_bunryu, cc_etc2, cc_etc3 "
        Dim dt As DataTable = My_SELECT(DbConnection, sql, WSREC.DBDir)
        If dt.Rows.Count <= 0 Then Exit Sub
        ' "^" cannot equal a trimmed code, so the first row always creates a top node, even when
        ' cc_bunryu is empty.
        Dim Lgroup As String = "^"
        Dim Mgroup As String = ""
        Dim Sgroup As String = ""
        For Each dr As DataRow In dt.Rows
            Dim CC As ccRecord
            CC = New ccRecord
            ' Concatenating with "" turns DBNull into an empty string before trimming, so null
            ' columns read as "".
            CC.Lgroup = Trim(dr("cc_bunryu") & "")
            CC.Mgroup = Trim(dr("cc_etc2") & "")
            CC.Sgroup = Trim(dr("cc_etc3") & "")
            If Lgroup <> CC.Lgroup Then
                Dim NodeName As String = groupNameSeek("07", "00", 0, CC.Lgroup, "", "") & IIf(CC.Lgroup = "", "", "(" & CC.Lgroup & ")")
                ' Nodes are keyed by their own code, so the lookups tv.Nodes(L) and .Nodes(M)
                ' below find the parents. For example, L "A", M "B", S "C" give ImageKeys "A^^",
                ' "A^B^" and "A^B^C".
                tv.Nodes.Add(CC.Lgroup, NodeName).ImageKey = CC.Lgroup & "^^"
                Lgroup = CC.Lgroup
                ' Clearing the lower levels makes a new L group create its M and S nodes, even if
                ' those codes repeat codes seen under the previous L.
                Mgroup = ""
                Sgroup = ""
            End If
            If Mgroup <> CC.Mgroup Then
                Dim NodeName As String = groupNameSeek("07", "00", 1, CC.Mgroup, CC.Lgroup, "") & IIf(CC.Mgroup = "", "", "(" & CC.Mgroup & ")")
                tv.Nodes(CC.Lgroup).Nodes.Add(CC.Mgroup, NodeName).ImageKey = CC.Lgroup & "^" & CC.Mgroup & "^"
                Mgroup = CC.Mgroup
                Sgroup = ""
            End If
            If Sgroup <> CC.Sgroup Then
                Dim NodeName As String = groupNameSeek("07", "00", 2, CC.Sgroup, CC.Lgroup, CC.Mgroup) & IIf(CC.Sgroup = "", "", "(" & CC.Sgroup & ")")
                tv.Nodes(CC.Lgroup).Nodes(CC.Mgroup).Nodes.Add(CC.Sgroup, NodeName).ImageKey = CC.Lgroup & "^" & CC.Mgroup & "^" & CC.Sgroup
                Sgroup = CC.Sgroup
            End If
        Next
    End Sub

    Private Sub tv_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles tv.AfterSelect
        ' ImageKey always holds at least three "^"-separated parts, so indexes 0 to 2 exist for
        ' every node NodeSet or OutNodeSet creates.
        Dim Keys() As String = Split(tv.SelectedNode.ImageKey, "^")
        Dim Lgroup As String = Keys(0)
        Dim Mgroup As String = Keys(1)
        Dim Sgroup As String = Keys(2)
        ' Clears the search boxes so they no longer suggest a search that differs from the group
        ' now listed.
        mCancel()
        ' The outpatient list is used only when the form was opened with the outpatient options
        ' and that box is checked.
        If IsOut AndAlso chkOutNursing.Checked Then
            OutNurseList(False, "", "", Lgroup, Mgroup, Sgroup)
            Return
        End If
        nurseList1(LGroup:=Lgroup, MGroup:=Mgroup, SGroup:=Sgroup)
    End Sub
    ''' <summary>
    ''' Fills the flat list sprCode1 with inpatient entries. Search mode applies when soSeek is set
    ''' and seekCode is not blank; otherwise the group codes from the tree filter the rows, and
    ''' empty codes mean no filter.
    ''' </summary>
    Private Sub nurseList1(Optional ByVal soSeek As Boolean = False,
                          Optional ByVal seekGubun As String = "",
                          Optional ByVal seekCode As String = "",
                          Optional ByVal LGroup As String = "",
                          Optional ByVal MGroup As String = "",
                          Optional ByVal SGroup As String = "")
        sprCode1.Sheets(0).RowCount = 0
        Dim sql As String
        sql = " SELECT * FROM cc "
        sql += " WHERE cc_gubun = '07' "
        sql += GetCcStationQuery()
        ' A seekGubun other than "1" to "3" adds neither a condition nor an ORDER BY, so every
        ' entry for the station is returned.
        If soSeek And Trim(seekCode) <> "" Then
            Select Case Trim(seekGubun)
                Case "1"
                    ' Code search is a starting point, not an exact match: "0100" returns 0100 and
                    ' every later code.
                    sql += " AND cc_code >= '" & SqlEscape(seekCode) & "' "
                    sql += " ORDER BY cc_bunryu ASC, cc_code ASC "
                Case "2"
                    sql += " AND cc_etc1 LIKE '%" & SqlEscape(seekCode) & "%' "
                    sql += " ORDER BY cc_bunryu ASC, cc_etc1 ASC "
                Case "3"
                    sql += " AND cc_myung LIKE '%" & SqlEscape(seekCode) & "%' "
                    sql += " ORDER BY cc_bunryu ASC, cc_myung ASC "
            End Select
        Else
            If LGroup <> "" Then
                sql += " AND cc_bunryu = '" & SqlEscape(LGroup) & "' "
            End If
            If MGroup <> "" Then
                sql += " AND cc_etc2 = '" & SqlEscape(MGroup) & "' "
            End If
            If SGroup <> "" Then
                sql += " AND cc_etc3 = '" & SqlEscape(SGroup) & "' "
            End If
            ' Ordering by code first lists a selected group's entries in code order rather than
            ' grouped by subgroup.
            sql += "ORDER BY cc_code, cc_bunryu, cc_etc2, cc_etc3 "
        End If

        Dim dt As DataTable = My_SELECT(DbConnection, sql, WSREC.DBDir)
        ' The sheet was already emptied above, so an empty result leaves a blank list.
        If dt.Rows.Count <= 0 Then Exit Sub
        With sprCode1.Sheets(0)
            ' Starts with one row per record. Multi-line contents need more rows, so the count
            ' grows in steps of 100 and is cut back to the last non-empty row at the end.
            .RowCount = dt.Rows.Count
            Dim R As Integer = -1
            For Each dr As DataRow In dt.Rows
                Dim cc As ccRecord = New ccRecord
                Dim SR As Integer = R + 1
                With cc
                    .Code = Trim(dr("cc_code") & "")
                    .Myung = Trim(dr("cc_myung") & "")
                    .Etc1 = Trim(dr("cc_etc1") & "")
                End With
                ' Each line of the content gets its own sheet row. For example, "A" CR LF "B" CR
                ' LF "C" loses its CRs and splits on LF into three rows, while empty content still
                ' yields one blank row.
                Dim myung As String = Replace(cc.Myung, Chr(13), "")
                Dim Keys() As String = Split(myung, vbLf)
                Dim S As Integer
                For S = 0 To UBound(Keys)
                    R = R + 1
                    If R >= .RowCount Then .RowCount += 100
                    ' Every line row carries the record, so double-clicking the code or name on
                    ' any line of it still finds the full content.
                    .Cells(R, .Columns("코드").Index).Tag = cc
                    .Cells(R, .Columns("코드").Index).Value = cc.Code
                    .Cells(R, .Columns("이름").Index).Value = cc.Etc1
                    .Cells(R, .Columns("내용").Index).Value = Keys(S)
                Next
                ' SR is the record's first row. With three lines, R - SR + 1 = 3, and code and
                ' name span those three rows.
                Dim spanCnt As Integer = R - SR + 1
                If spanCnt > 1 Then
                    .AddSpanCell(SR, .Columns("코드").Index, spanCnt, 1)
                    .AddSpanCell(SR, .Columns("이름").Index, spanCnt, 1)
                Else
                    ' Only single-line records are resized here. After the loop, a gray border is
                    ' drawn on each record's last row to separate records.
                    .Rows(R).Height = .GetPreferredRowHeight(R)
                End If
                '2019-01-26 줄사이 추가
                BorderSet(sprCode1.Sheets(0), R, 0, R, .ColumnCount - 1, New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle), Color.Gray), False, False, False, True)
            Next
            '2019-01-26 빈줄 삭제
            .RowCount = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
        End With
    End Sub
    ''' <summary>
    ''' Adds a cc_jinchal condition only when the ward's station option is on. A user with Bu "11"
    ''' and a Jinchal other than "00" sees only their own station's entries; every other user sees
    ''' the '00' entries. With the option off, it returns "" and station is not filtered.
    ''' </summary>
    Private Function GetCcStationQuery() As String
        Dim Result As String = ""
        If BaseListR.병동.간호묶음스테이션적용 Then
            If CurrentUser.Bu = "11" AndAlso CurrentUser.Jinchal <> "00" Then
                Result = $" AND cc_jinchal = '{SqlEscape(CurrentUser.Jinchal)}'"
            Else
                Result = " AND cc_jinchal = '00' "
            End If
        End If
        Return Result
    End Function
    ''' <summary>
    ''' Nothing becomes "" and other values go through MySqlHelper.EscapeString. Callers still write
    ''' the surrounding quotes themselves, so the result is only valid inside a quoted literal.
    ''' </summary>
    Private Function SqlEscape(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(value)
    End Function
    ''' <summary>
    ''' Loads inpatient entries into whichever layout SearchIndex selected. In the outline layout,
    ''' rows are appended in query order, and a header row is inserted each time the L, M or S code
    ''' changes.
    ''' </summary>
    Public Sub nurseSoLoad(Optional ByVal soSeek As Boolean = False,
                           Optional ByVal seekGubun As String = "",
                           Optional ByVal seekCode As String = "")

        Select Case SearchIndex
            Case 1
                ' The tree is rebuilt only on a plain load; a search keeps the current tree and
                ' refills only the list.
                If Not soSeek Then NodeSet()
                nurseList1(soSeek, seekGubun, seekCode)
                Exit Sub
        End Select
        ' Set mode without BaseLoad uses the second sheet, which has the 내용2 column read below;
        ' otherwise the first sheet is used.
        If Not BaseLoad AndAlso BaseListR.병동.간호묶음세트사용 Then
            sprCode.ActiveSheetIndex = 1
        Else
            sprCode.ActiveSheetIndex = 0
        End If
        With sprCode.Sheets(sprCode.ActiveSheetIndex)
            .RowCount = 0
        End With
        Dim sql As String
        sql = " SELECT * FROM cc "
        sql += " WHERE cc_gubun = '07' "
        sql += GetCcStationQuery()
        If soSeek And Trim(seekCode) <> "" Then
            Select Case Trim(seekGubun)
                Case "1"
                    sql += " AND cc_code >= '" & SqlEscape(seekCode) & "' "
                    sql += " ORDER BY cc_bunryu ASC, cc_code ASC "
                Case "2"
                    sql += " AND cc_etc1 LIKE '%" & SqlEscape(seekCode) & "%' "
                    sql += " ORDER BY cc_bunryu ASC, cc_etc1 ASC "
                Case "3"
                    sql += " AND cc_myung LIKE '%" & SqlEscape(seekCode) & "%' "
                    sql += " ORDER BY cc_bunryu ASC, cc_myung ASC "
            End Select
        Else
            ' This order keeps every L, M and S group contiguous, so each header appears once.
            ' Search results are sorted by cc_bunryu and the matched column only, so an M or S
            ' header can appear again after a different subgroup.
            sql += "ORDER BY cc_bunryu, cc_etc2, cc_etc3, cc_code "
        End If
        Dim dt As DataTable = My_SELECT(DbConnection, sql, WSREC.DBDir)
        If dt.Rows.Count <= 0 Then Exit Sub
        With sprCode.Sheets(sprCode.ActiveSheetIndex)
            Dim R As Integer = -1
            ' "^" never equals a trimmed code, so the first record always produces an L header
            ' row.
            Dim Lgroup As String = "^"
            Dim Mgroup As String = ""
            Dim Sgroup As String = ""
            Dim NodeCnt As Integer = 0
            ' G is the depth of the deepest header active for the current record: 0 for L only, 1
            ' for M, 2 for S. It decides the column where the entry's content starts.
            Dim G As Integer

            For Each dr As DataRow In dt.Rows
                Dim cc As ccRecord = New ccRecord
                With cc
                    .Lgroup = Trim(dr("cc_bunryu") & "")
                    .Mgroup = Trim(dr("cc_etc2") & "")
                    .Sgroup = Trim(dr("cc_etc3") & "")
                    .Myung = Trim(dr("cc_myung") & "")
                    ' cc_myung2 is read only in set mode, the only mode whose sheet shows 내용2.
                    If Not BaseLoad AndAlso BaseListR.병동.간호묶음세트사용 Then
                        .Myung2 = Trim(dr("cc_myung2") & "")
                    End If
                    .Code = Trim(dr("cc_code") & "")
                    .Etc1 = Trim(dr("cc_etc1") & "")
                End With
                Dim cols() As String = {"L", "M", "S"}
                ' Moves to the next row and grows the sheet by 100 rows when R reaches the end.
                ' Unused rows are trimmed after the loop.
                Dim addRowcnt = Sub()
                                    R += 1
                                    If .RowCount <= R Then
                                        .RowCount += 100
                                    End If
                                End Sub
                ' New L group: a header row whose node cell spans from column L to the last
                ' column. Resetting M and S forces the lower headers to be rebuilt, and G drops to
                ' 0.
                If Lgroup <> cc.Lgroup Then
                    Dim NodeName As String = groupNameSeek("07", "00", 0, cc.Lgroup, "", "") & IIf(cc.Lgroup = "", "", "[" & cc.Lgroup & "]")
                    addRowcnt()
                    sNode_Create(sprCode.Sheets(sprCode.ActiveSheetIndex), R, sprCode.Sheets(sprCode.ActiveSheetIndex).Columns("L").Index,
                                 cc.Lgroup, NodeName, PlusImage, MinusImage, Nothing)
                    .AddSpanCell(R, sprCode.Sheets(sprCode.ActiveSheetIndex).Columns("L").Index, 1, .ColumnCount - sprCode.Sheets(sprCode.ActiveSheetIndex).Columns("L").Index)
                    Lgroup = cc.Lgroup
                    Mgroup = ""
                    Sgroup = ""
                    G = 0
                    NodeCnt += 1
                End If
                ' An empty M code right after a new L does not differ from the reset "", so no M
                ' header is added and the entries stay at depth 0 under L. The same holds for an
                ' empty S.
                If Mgroup <> cc.Mgroup Then
                    Dim NodeName As String = groupNameSeek("07", "00", 1, cc.Mgroup, cc.Lgroup, "") & "[" & cc.Mgroup & "]"
                    addRowcnt()
                    ' The parent's key in column L is passed with the new M header, linking it to
                    ' the L group above.
                    sNode_SubCreate(sprCode.Sheets(sprCode.ActiveSheetIndex), R, sprCode.Sheets(sprCode.ActiveSheetIndex).Columns("L").Index, Lgroup, "", Nothing)
                    sNode_Create(sprCode.Sheets(sprCode.ActiveSheetIndex), R, sprCode.Sheets(sprCode.ActiveSheetIndex).Columns("M").Index,
                                 cc.Mgroup, NodeName, PlusImage, MinusImage, Nothing)
                    .AddSpanCell(R, sprCode.Sheets(sprCode.ActiveSheetIndex).Columns("M").Index, 1, .ColumnCount - sprCode.Sheets(sprCode.ActiveSheetIndex).Columns("M").Index)
                    Mgroup = cc.Mgroup
                    Sgroup = ""
                    G = 1
                    ' Locks the parent column on header rows so it cannot be edited in place.
                    .Cells(R, sprCode.Sheets(sprCode.ActiveSheetIndex).Columns("L").Index).Locked = True
                End If
                If Sgroup <> cc.Sgroup Then
                    Dim NodeName As String = groupNameSeek("07", "00", 2, cc.Sgroup, cc.Lgroup, cc.Mgroup) & "[" & cc.Sgroup & "]"
                    addRowcnt()
                    sNode_SubCreate(sprCode.Sheets(sprCode.ActiveSheetIndex), R, sprCode.Sheets(sprCode.ActiveSheetIndex).Columns("M").Index, Mgroup, "", Nothing)
                    sNode_Create(sprCode.Sheets(sprCode.ActiveSheetIndex), R, sprCode.Sheets(sprCode.ActiveSheetIndex).Columns("S").Index,
                                 cc.Sgroup, NodeName, PlusImage, MinusImage, Nothing)
                    .AddSpanCell(R, sprCode.Sheets(sprCode.ActiveSheetIndex).Columns("S").Index, 1, .ColumnCount - sprCode.Sheets(sprCode.ActiveSheetIndex).Columns("S").Index)
                    Sgroup = cc.Sgroup
                    G = 2
                    .Cells(R, sprCode.Sheets(sprCode.ActiveSheetIndex).Columns("L").Index, R, sprCode.Sheets(sprCode.ActiveSheetIndex).Columns("M").Index).Locked = True
                End If
                ' Entry row: linked to its deepest group, tagged with the record, and shown with
                ' content, name and code.
                addRowcnt()
                Dim mGr As String = ""
                Select Case G
                    Case 0
                        mGr = Lgroup
                    Case 1
                        mGr = Mgroup
                    Case 2
                        mGr = Sgroup
                End Select
                sNode_SubCreate(sprCode.Sheets(sprCode.ActiveSheetIndex), R, sprCode.Sheets(sprCode.ActiveSheetIndex).Columns(cols(G)).Index, mGr, "", Nothing)
                .Cells(R, sprCode.Sheets(sprCode.ActiveSheetIndex).Columns("코드").Index).Tag = cc
                ' Content starts one column right of the deepest group column and spans 3 - G
                ' columns. With G 0 it starts at M and spans 3 columns; with G 2 it sits just
                ' after S without a span, so all contents end in the same column.
                .Cells(R, sprCode.Sheets(sprCode.ActiveSheetIndex).Columns(cols(G)).Index + 1).Value = cc.Myung
                If G < 2 Then .AddSpanCell(R, sprCode.Sheets(sprCode.ActiveSheetIndex).Columns(cols(G)).Index + 1, 1, 3 - G)
                .Cells(R, sprCode.Sheets(sprCode.ActiveSheetIndex).Columns("이름").Index).Value = cc.Etc1
                .Cells(R, sprCode.Sheets(sprCode.ActiveSheetIndex).Columns("코드").Index).Value = cc.Code
                ' Locks the whole row, then unlocks only the content cell (and 내용2 below), leaving
                ' those as the only editable cells of an entry row.
                .Cells(R, 0, R, .ColumnCount - 1).Locked = True
                .Cells(R, sprCode.Sheets(sprCode.ActiveSheetIndex).Columns(cols(G)).Index + 1).Locked = False
                If Not BaseLoad AndAlso BaseListR.병동.간호묶음세트사용 Then
                    CellX(sprCode.Sheets(sprCode.ActiveSheetIndex), R, "내용2").Value = cc.Myung2
                    CellX(sprCode.Sheets(sprCode.ActiveSheetIndex), R, "내용2").Locked = False
                End If
                ' The 1.05 factor adds a little space below the measured height of each entry row.
                .Rows(R).Height = .GetPreferredRowHeight(R) * 1.05
            Next
            '2019-01-26 빈줄 삭제
            .RowCount = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
            ' With the node option off, sNode_HideMode is applied from row 0 over the S, M and L
            ' columns of the filled sheet.
            If Not chkNode.Checked Then
                sNode_HideMode(sprCode.Sheets(sprCode.ActiveSheetIndex), 0, .Columns("S").Index, .Columns("M").Index, .Columns("L").Index)
            End If
        End With
    End Sub
    ''' <summary>
    ''' kt_code is looked up as the two arguments joined, so ktGubun "A" and ktCode "01" search for
    ''' "A01". When no row matches, the code itself is returned in place of a name.
    ''' </summary>
    Public Function ktNameSeek(ByVal ktGubun As String, ByVal ktCode As String) As String
        Dim sql As String
        sql = " SELECT kt_myung FROM kt "
        sql += " WHERE kt_code = '" & SqlEscape(ktGubun & ktCode) & "' "
        Dim dt As DataTable = My_SELECT(DbConnection, sql, WSREC.DBDir)
        If dt.Rows.Count = 0 Then
            ktNameSeek = ktCode
        Else
            ktNameSeek = Trim(dt.Rows(0)("kt_myung") & "")
        End If
        dt = Nothing
    End Function

    ''' <summary>
    ''' Enter runs the search picked in cmbSearch. Code searches with numeric text are normalised by
    ''' NumFormat and written back, with the caret moved to the end. chkNode_CheckedChanged also
    ''' calls this with a synthetic Enter to reload.
    ''' </summary>
    Private Sub txtSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim seekCode = Trim(txtSearch.Text)
            Dim seekGubun As String = (cmbSearch.SelectedIndex + 1).ToString
            If seekGubun = "1" Then
                If IsNumeric(seekCode) Then seekCode = NumFormat(seekCode)
                txtSearch.Text = seekCode
                txtSearch.SelectionStart = Len(txtSearch.Text)
            End If
            ' Only BaseLoad forms can switch to the outpatient list; every other case searches the
            ' inpatient entries.
            If BaseLoad Then
                If chkOutNursing.Checked Then
                    LoadOutpatientNurse(True, seekGubun, seekCode)
                    Return
                End If
                nurseSoLoad(True, seekGubun, seekCode)
            Else
                nurseSoLoad(True, seekGubun, seekCode)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Set from the constructor's setload argument. It selects the sheet, the visibility of the
    ''' outpatient options, and whether set mode (two-value entries) applies.
    ''' </summary>
    Dim BaseLoad As Boolean = False
    ''' <summary>
    ''' Enter looks up the typed code and sends the result straight to the host. NumFormat
    ''' normalises the code first, as in the code search.
    ''' </summary>
    Private Sub txtCode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCode.KeyDown
        Dim nrKey As String
        Dim seekKeys As List(Of String) = New List(Of String)
        Select Case e.KeyCode
            Case Keys.Enter
                Dim code = Trim(txtCode.Text)
                code = NumFormat(code)
                If Not BaseLoad AndAlso BaseListR.병동.간호묶음세트사용 Then
                    ' In set mode the lookup returns two values, sent together. When nothing is
                    ' found the call is skipped and the box keeps its text.
                    seekKeys = nurseSoSeek2(code)
                    If seekKeys IsNot Nothing Then
                        Dim value1 = seekKeys(0)
                        Dim value2 = seekKeys(1)
                        Call IPublicMainBy.Read_Nurse(BaseCheckIndex, value1, value2)
                    End If
                Else
                    ' In the other modes a single key is sent, even when the lookup returns an
                    ' empty string, and the box is then cleared.
                    nrKey = nurseSoSeek(code)
                    Call IPublicMainBy.Read_Nurse(BaseCheckIndex, nrKey)
                    txtCode.Text = ""
                End If
        End Select
    End Sub

    Private Sub txtSearch_Enter(sender As Object, e As EventArgs) Handles txtSearch.Enter
        ' Switches the input method to Hangul on entry, since name and content searches are typed
        ' in Korean.
        txtSearch.ImeMode = ImeMode.Hangul
    End Sub

    ''' <summary>
    ''' Sends the record tagged on the active row's code cell. Rows without a ccRecord tag are
    ''' ignored. The record is sent when it has content in either Myung or Myung2.
    ''' </summary>
    Private Sub sprCode_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprCode.CellDoubleClick
        Dim cc As ccRecord = New ccRecord
        With sprCode.Sheets(sprCode.ActiveSheetIndex)
            If TypeOf (.Cells(.ActiveRowIndex, .Columns("코드").Index).Tag) Is ccRecord Then
                cc = CType(.Cells(.ActiveRowIndex, .Columns("코드").Index).Tag, ccRecord)
                If cc.Myung <> "" OrElse cc.Myung2 <> "" Then
                    If Not BaseLoad AndAlso BaseListR.병동.간호묶음세트사용 Then
                        IPublicMainBy.Read_Nurse(BaseCheckIndex, cc.Myung, cc.Myung2)
                    Else
                        IPublicMainBy.Read_Nurse(BaseCheckIndex, cc.Myung)
                    End If
                    ' Cancelling the double-click keeps the spread from entering edit mode on the
                    ' unlocked content cell after the entry has been sent.
                    e.Cancel = True
                End If
            End If
        End With
    End Sub
    Private Sub sprCode_Resize(sender As Object, e As EventArgs) Handles sprCode.Resize
    End Sub
    ''' <summary>
    ''' Resets the search boxes of the current layout and returns the combo to name search. Outside
    ''' outpatient mode it also makes process the checked kind.
    ''' </summary>
    Public Sub mCancel()
        Select Case SearchIndex
            Case 1
                txtSearch1.Text = ""
                txtCode1.Text = ""
                cmbSearch1.SelectedIndex = 1
            Case Else
                If Not IsOut Then chk_NuresPro.Checked = True
                txtSearch.Text = ""
                txtCode.Text = ""
                cmbSearch.SelectedIndex = 1
        End Select
    End Sub

    ''' <summary>
    ''' After load, saves the option. Turning it on reloads through a synthetic Enter on txtSearch,
    ''' repeating the current search or, with blank text, a full load. Turning it off applies
    ''' sNode_HideMode to the current sheet.
    ''' </summary>
    Private Sub chkNode_CheckedChanged(sender As Object, e As EventArgs) Handles chkNode.CheckedChanged
        If FormloadChk Then
            mySet.Save_NodeSet(chkNode.Checked)
            With sprCode.Sheets(sprCode.ActiveSheetIndex)
                If chkNode.Checked Then
                    Dim args As New KeyEventArgs(Keys.Enter)
                    txtSearch_KeyDown(Nothing, args)
                Else
                    sNode_HideMode(sprCode.Sheets(sprCode.ActiveSheetIndex), 0, .Columns("S").Index, .Columns("M").Index, .Columns("L").Index)
                End If
            End With
        End If
    End Sub
    ''' <summary>
    ''' In the code or name column, the record's whole multi-line content is sent. In any other
    ''' column, only the clicked row's single line is sent, with CRs removed and trailing spaces
    ''' trimmed. Blank content is ignored.
    ''' </summary>
    Private Sub sprCode1_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprCode1.CellDoubleClick
        If e.ColumnHeader Then Exit Sub
        Dim value As String = ""
        Dim cc As ccRecord = New ccRecord
        With sprCode1.Sheets(0)
            If .RowCount = 0 Then Exit Sub
            Select Case e.Column
                ' The record comes from the active row, while the content branch reads e.Row.
                Case .Columns("코드").Index, .Columns("이름").Index
                    If TypeOf (sprCode1.Sheets(0).Cells(sprCode1.Sheets(0).ActiveRowIndex, sprCode1.Sheets(0).Columns("코드").Index).Tag) Is ccRecord Then
                        cc = CType(sprCode1.Sheets(0).Cells(sprCode1.Sheets(0).ActiveRowIndex, sprCode1.Sheets(0).Columns("코드").Index).Tag, ccRecord)
                        If cc.Myung = "" Then Exit Sub
                        value = cc.Myung
                    Else
                        Exit Sub
                    End If
                Case Else
                    value = RTrim(Replace(.Cells(e.Row, .Columns("내용").Index).Value, Chr(13), ""))
                    If Trim(value) = "" Then Exit Sub
            End Select
            IPublicMainBy.Read_Nurse(BaseCheckIndex, value)
        End With
    End Sub

    Private Sub txtSearch1_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSearch1.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim seekCode = Trim(txtSearch1.Text)
            Dim seekGubun As String = (cmbSearch1.SelectedIndex + 1).ToString
            If IsOut AndAlso chkOutNursing.Checked Then
                LoadOutpatientNurse(True, seekGubun, seekCode)
                Return
            End If
            nurseSoLoad(True, seekGubun, seekCode)
        End If
    End Sub
    Private Sub txtCode1_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCode1.KeyDown
        Dim nrKey As String
        Select Case e.KeyCode
            Case Keys.Enter
                nrKey = nurseSoSeek(NumFormat(txtCode1.Text))
                If Trim(nrKey) = "" Then Exit Sub
                Call IPublicMainBy.Read_Nurse(BaseCheckIndex, nrKey)
                txtCode1.Text = ""
        End Select
    End Sub

    ''' <summary>
    ''' Widens the content column (index 2) to fill the control. For example, width 600, scrollbar
    ''' 17 and columns of 80 and 120 give 600 - 217 - 5 = 378. Results below 210 become 210, and a
    ''' result of zero or less leaves the width unchanged.
    ''' </summary>
    Private Sub sprCode1_Resize(sender As Object, e As EventArgs) Handles sprCode1.Resize
        With sprCode1.Sheets(0)
            '1. CURRENT WIDTH OF SPREAD CONTROL
            Dim spWidth As Integer = sprCode1.Width
            '2. SCROLLBAR WIDTH + SHEET COLUMNS WIDTH
            Dim vScrollBarAndColWidth As Integer = sprCode1.VerticalScrollBar.Size.Width + .Columns(0).Width + .Columns(1).Width
            Dim widthChk As Integer = spWidth - vScrollBarAndColWidth - 5
            If widthChk > 0 Then
                .Columns(2).Width = IIf(widthChk < 210, 210, widthChk)
                Exit Sub
            End If
        End With
    End Sub
    ''' <summary>
    ''' A right-click first makes the clicked cell active, then opens the context menu only when the
    ''' click was in the content column.
    ''' </summary>
    Private Sub sprCode1_CellClick(sender As Object, e As CellClickEventArgs) Handles sprCode1.CellClick
        If e.ColumnHeader Then Exit Sub
        If e.Button = MouseButtons.Right Then
            SetActiveCell_RClick(sprCode1, e)
            With sprCode1.Sheets(0)
                If e.Column <> .Columns("내용").Index Then Exit Sub
                ctms1.Show(System.Windows.Forms.Cursor.Position)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Sends each selected line as its own Read_Nurse call, top to bottom, so several lines can be
    ''' sent at once.
    ''' </summary>
    Private Sub 간호기록전송_Click(sender As Object, e As EventArgs) Handles 간호기록전송.Click
        With sprCode1.Sheets(0)
            For I As Integer = 0 To .RowCount - 1
                ' Selection is tested in the active column only, so rows selected only in another
                ' column are skipped.
                If Not .IsSelected(I, .ActiveColumnIndex) Then Continue For
                Dim Value As String = RTrim(Replace(.Cells(I, .Columns("내용").Index).Value, Chr(13), ""))
                IPublicMainBy.Read_Nurse(BaseCheckIndex, Value)
            Next
        End With
    End Sub

    ''' <summary>
    ''' A right-click on a data cell makes it active, then sends an Enter keystroke through AutoItX
    ''' to the window that has focus.
    ''' </summary>
    Private Sub sprCode_CellClick(sender As Object, e As CellClickEventArgs) Handles sprCode.CellClick
        If e.Button = MouseButtons.Right Then
            With sprCode.Sheets(sprCode.ActiveSheetIndex)
                If e.ColumnHeader Or e.Row < 0 Then Exit Sub
                .SetActiveCell(e.Row, e.Column)
                AutoIt.AutoItX.Send("{enter}", 0)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Both boxes share this handler. The clicked box is stored in the menu item's Tag so the menu
    ''' click knows which one to save as the default.
    ''' </summary>
    Private Sub chk_NuresPro_MouseClick(sender As Object, e As MouseEventArgs) Handles chk_NuresPro.MouseClick, chk_NuresAct.MouseClick
        If e.Button = MouseButtons.Right Then
            기본체크항목설정ToolStripMenuItem.Tag = sender
            ctmsCheck.Show(System.Windows.Forms.Cursor.Position)
        End If
    End Sub

    Private Sub 기본체크항목설정ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 기본체크항목설정ToolStripMenuItem.Click
        ' Saves 1 for the action box and 0 for any other, the same values MySetting.Load maps back
        ' to a checked box.
        mySet.Save_BaseCheckIndex(If(sender.Tag.Name = chk_NuresAct.Name, 1, 0))
    End Sub
    Private mySet As MySetting
    ''' <summary>
    ''' Wraps the application settings for this form: it applies them to the parent's controls on
    ''' Load and writes single values back immediately.
    ''' </summary>
    Private Class MySetting
        Private ReadOnly mySet As New My.MySettings
        Private ReadOnly parent As frmNurseCode
        Sub New(ByVal parent As frmNurseCode)
            Me.parent = parent
        End Sub
        Public Sub Load()
            parent.chkNode.Checked = mySet.NurseCode_NodeSet
            ' 1 checks the action box; any other stored value checks the process box.
            Select Case mySet.NurseCode_BaseCheckIndex
                Case 1
                    parent.chk_NuresAct.Checked = True
                Case Else
                    parent.chk_NuresPro.Checked = True
            End Select
            ' A stored 3 checks the inpatient box and 4 the outpatient box. Other values leave
            ' both as designed; the CheckedChanged handlers below write these numbers.
            Select Case SettingsInt.OutNursingStation
                Case 3
                    parent.chkInNursing.Checked = True
                Case 4
                    parent.chkOutNursing.Checked = True
            End Select

        End Sub
        Public Sub Save_BaseCheckIndex(ByVal index As Integer)
            mySet.NurseCode_BaseCheckIndex = index
            mySet.Save()
        End Sub
        Public Sub Save_NodeSet(ByVal bool As Boolean)
            mySet.NurseCode_NodeSet = bool
            mySet.Save()
        End Sub
    End Class
    ''' <summary>
    ''' Outpatient counterpart of nurseSoLoad for cc_gubun '22'. The query, sheet choice and field
    ''' mapping are delegated to helpers, and the outline is built with the same header and depth
    ''' rules.
    ''' </summary>
    Public Sub LoadOutpatientNurse(Optional ByVal soSeek As Boolean = False,
                          Optional ByVal seekGubun As String = "",
                          Optional ByVal seekCode As String = "")

        Select Case SearchIndex
            Case 1
                If Not soSeek Then OutNodeSet()
                OutNurseList(soSeek, seekGubun, seekCode)
                Exit Sub
        End Select
        ' Unlike nurseSoLoad, the sheet depends only on BaseLoad, not on the set option.
        SetActiveSheet()
        Dim sql As String = BuildSqlQuery(soSeek, seekGubun, seekCode)
        Dim dt As DataTable = My_SELECT(DbConnection, sql, WSREC.DBDir)
        If dt.Rows.Count <= 0 Then Exit Sub
        With sprCode.Sheets(sprCode.ActiveSheetIndex)
            Dim R As Integer = -1
            Dim Lgroup As String = "^"
            Dim Mgroup As String = ""
            Dim Sgroup As String = ""
            Dim NodeCnt As Integer = 0
            Dim G As Integer

            For Each dr As DataRow In dt.Rows
                ' MapDataRowToRecord does not read cc_myung2, unlike the inpatient loader.
                Dim cc As ccRecord = MapDataRowToRecord(dr)

                Dim cols() As String = {"L", "M", "S"}
                Dim addRowcnt = Sub()
                                    R += 1
                                    If .RowCount <= R Then
                                        .RowCount += 100
                                    End If
                                End Sub
                If Lgroup <> cc.Lgroup Then
                    ' Group names are looked up under '22', so outpatient headers use the
                    ' outpatient group names.
                    Dim NodeName As String = groupNameSeek("22", "00", 0, cc.Lgroup, "", "") & IIf(cc.Lgroup = "", "", "[" & cc.Lgroup & "]")
                    addRowcnt()
                    sNode_Create(sprCode.Sheets(sprCode.ActiveSheetIndex), R, sprCode.Sheets(sprCode.ActiveSheetIndex).Columns("L").Index,
                                 cc.Lgroup, NodeName, PlusImage, MinusImage, Nothing)
                    .AddSpanCell(R, sprCode.Sheets(sprCode.ActiveSheetIndex).Columns("L").Index, 1, .ColumnCount - sprCode.Sheets(sprCode.ActiveSheetIndex).Columns("L").Index)
                    Lgroup = cc.Lgroup
                    Mgroup = ""
                    Sgroup = ""
                    G = 0
                    NodeCnt += 1
                End If
                If Mgroup <> cc.Mgroup Then
                    Dim NodeName As String = groupNameSeek("22", "00", 1, cc.Mgroup, cc.Lgroup, "") & "[" & cc.Mgroup & "]"
                    addRowcnt()
                    sNode_SubCreate(sprCode.Sheets(sprCode.ActiveSheetIndex), R, sprCode.Sheets(sprCode.ActiveSheetIndex).Columns("L").Index, Lgroup, "", Nothing)
                    sNode_Create(sprCode.Sheets(sprCode.ActiveSheetIndex), R, sprCode.Sheets(sprCode.ActiveSheetIndex).Columns("M").Index,
                                 cc.Mgroup, NodeName, PlusImage, MinusImage, Nothing)
                    .AddSpanCell(R, sprCode.Sheets(sprCode.ActiveSheetIndex).Columns("M").Index, 1, .ColumnCount - sprCode.Sheets(sprCode.ActiveSheetIndex).Columns("M").Index)
                    Mgroup = cc.Mgroup
                    Sgroup = ""
                    G = 1
                    .Cells(R, sprCode.Sheets(sprCode.ActiveSheetIndex).Columns("L").Index).Locked = True
                End If
                If Sgroup <> cc.Sgroup Then
                    Dim NodeName As String = groupNameSeek("22", "00", 2, cc.Sgroup, cc.Lgroup, cc.Mgroup) & "[" & cc.Sgroup & "]"
                    addRowcnt()
                    sNode_SubCreate(sprCode.Sheets(sprCode.ActiveSheetIndex), R, sprCode.Sheets(sprCode.ActiveSheetIndex).Columns("M").Index, Mgroup, "", Nothing)
                    sNode_Create(sprCode.Sheets(sprCode.ActiveSheetIndex), R, sprCode.Sheets(sprCode.ActiveSheetIndex).Columns("S").Index,
                                 cc.Sgroup, NodeName, PlusImage, MinusImage, Nothing)
                    .AddSpanCell(R, sprCode.Sheets(sprCode.ActiveSheetIndex).Columns("S").Index, 1, .ColumnCount - sprCode.Sheets(sprCode.ActiveSheetIndex).Columns("S").Index)
                    Sgroup = cc.Sgroup
                    G = 2
                    .Cells(R, sprCode.Sheets(sprCode.ActiveSheetIndex).Columns("L").Index, R, sprCode.Sheets(sprCode.ActiveSheetIndex).Columns("M").Index).Locked = True
                End If
                addRowcnt()
                Dim mGr As String = ""
                Select Case G
                    Case 0
                        mGr = Lgroup
                    Case 1
                        mGr = Mgroup
                    Case 2
                        mGr = Sgroup
                End Select
                sNode_SubCreate(sprCode.Sheets(sprCode.ActiveSheetIndex), R, sprCode.Sheets(sprCode.ActiveSheetIndex).Columns(cols(G)).Index, mGr, "", Nothing)
                .Cells(R, sprCode.Sheets(sprCode.ActiveSheetIndex).Columns("코드").Index).Tag = cc
                .Cells(R, sprCode.Sheets(sprCode.ActiveSheetIndex).Columns(cols(G)).Index + 1).Value = cc.Myung
                If G < 2 Then .AddSpanCell(R, sprCode.Sheets(sprCode.ActiveSheetIndex).Columns(cols(G)).Index + 1, 1, 3 - G)
                .Cells(R, sprCode.Sheets(sprCode.ActiveSheetIndex).Columns("이름").Index).Value = cc.Etc1
                .Cells(R, sprCode.Sheets(sprCode.ActiveSheetIndex).Columns("코드").Index).Value = cc.Code
                .Cells(R, 0, R, .ColumnCount - 1).Locked = True
                .Cells(R, sprCode.Sheets(sprCode.ActiveSheetIndex).Columns(cols(G)).Index + 1).Locked = False
                If Not BaseLoad AndAlso BaseListR.병동.간호묶음세트사용 Then
                    CellX(sprCode.Sheets(sprCode.ActiveSheetIndex), R, "내용2").Value = cc.Myung2
                    CellX(sprCode.Sheets(sprCode.ActiveSheetIndex), R, "내용2").Locked = False
                End If
                .Rows(R).Height = .GetPreferredRowHeight(R) * 1.05
            Next
            '2019-01-26 빈줄 삭제
            .RowCount = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
            If Not chkNode.Checked Then
                sNode_HideMode(sprCode.Sheets(sprCode.ActiveSheetIndex), 0, .Columns("S").Index, .Columns("M").Index, .Columns("L").Index)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Outpatient version of NodeSet: it builds the tree from the distinct '22' group combinations
    ''' with the same "L^M^S" ImageKey paths.
    ''' </summary>
    Private Sub OutNodeSet()
        tv.Nodes.Clear()
        tv.Nodes.Add("전체조회", "전체").ImageKey = "^^^"
        Dim sql As String
        sql = " SELECT * FROM cc "
        sql += " WHERE cc_gubun = '22' "
        sql += GetCcStationQuery()
        sql += " GROUP BY cc_bunryu, cc_etc2, cc_etc3 "
        sql += " ORDER BY cc_bunryu, cc_etc2, cc_etc3 "
        Dim dt As DataTable = My_SELECT(DbConnection, sql, WSREC.DBDir)
        If dt.Rows.Count <= 0 Then Exit Sub
        Dim Lgroup As String = "^"
        Dim Mgroup As String = ""
        Dim Sgroup As String = ""
        For Each dr As DataRow In dt.Rows
            Dim CC As ccRecord
            CC = New ccRecord
            CC.Lgroup = Trim(dr("cc_bunryu") & "")
            CC.Mgroup = Trim(dr("cc_etc2") & "")
            CC.Sgroup = Trim(dr("cc_etc3") & "")
            If Lgroup <> CC.Lgroup Then
                Dim NodeName As String = groupNameSeek("22", "00", 0, CC.Lgroup, "", "") & IIf(CC.Lgroup = "", "", "(" & CC.Lgroup & ")")
                tv.Nodes.Add(CC.Lgroup, NodeName).ImageKey = CC.Lgroup & "^^"
                Lgroup = CC.Lgroup
                Mgroup = ""
                Sgroup = ""
            End If
            If Mgroup <> CC.Mgroup Then
                Dim NodeName As String = groupNameSeek("22", "00", 1, CC.Mgroup, CC.Lgroup, "") & IIf(CC.Mgroup = "", "", "(" & CC.Mgroup & ")")
                tv.Nodes(CC.Lgroup).Nodes.Add(CC.Mgroup, NodeName).ImageKey = CC.Lgroup & "^" & CC.Mgroup & "^"
                Mgroup = CC.Mgroup
                Sgroup = ""
            End If
            If Sgroup <> CC.Sgroup Then
                Dim NodeName As String = groupNameSeek("22", "00", 2, CC.Sgroup, CC.Lgroup, CC.Mgroup) & IIf(CC.Sgroup = "", "", "(" & CC.Sgroup & ")")
                tv.Nodes(CC.Lgroup).Nodes(CC.Mgroup).Nodes.Add(CC.Sgroup, NodeName).ImageKey = CC.Lgroup & "^" & CC.Mgroup & "^" & CC.Sgroup
                Sgroup = CC.Sgroup
            End If
        Next
    End Sub

    ''' <summary>
    ''' Acts only when the box becomes checked after load: it loads the outpatient entries and
    ''' records 4 so the choice is restored on the next open. Unchecking does nothing here.
    ''' </summary>
    Private Sub chkOutNursing_CheckedChanged(sender As Object, e As EventArgs) Handles chkOutNursing.CheckedChanged
        If FormloadChk Then
            If chkOutNursing.Checked Then
                LoadOutpatientNurse()
                SettingsInt.OutNursingStation = 4
            End If
        End If
    End Sub
    ''' <summary>
    ''' Inpatient counterpart: on check after load, it reloads the inpatient entries and records 3.
    ''' </summary>
    Private Sub chkInNursing_CheckedChanged(sender As Object, e As EventArgs) Handles chkInNursing.CheckedChanged
        If FormloadChk Then
            If chkInNursing.Checked Then
                nurseSoLoad()
                SettingsInt.OutNursingStation = 3
            End If
        End If
    End Sub

    ''' <summary>
    ''' Outpatient version of nurseList1 for cc_gubun '22', with the same search modes, group
    ''' filters and one-row-per-line layout.
    ''' </summary>
    Private Sub OutNurseList(Optional ByVal soSeek As Boolean = False,
                           Optional ByVal seekGubun As String = "",
                           Optional ByVal seekCode As String = "",
                           Optional ByVal LGroup As String = "",
                           Optional ByVal MGroup As String = "",
                           Optional ByVal SGroup As String = "")
        sprCode1.Sheets(0).RowCount = 0
        Dim sql As String
        sql = " SELECT * FROM cc "
        sql += " WHERE cc_gubun = '22' "
        sql += GetCcStationQuery()
        If soSeek And Trim(seekCode) <> "" Then
            Select Case Trim(seekGubun)
                Case "1"
                    sql += $" AND cc_code >= '{SqlEscape(seekCode)}' "
                    sql += " ORDER BY cc_bunryu ASC, cc_code ASC "
                Case "2"
                    sql += $" AND cc_etc1 LIKE '%{SqlEscape(seekCode)}%' "
                    sql += " ORDER BY cc_bunryu ASC, cc_etc1 ASC "
                Case "3"
                    sql += $" AND cc_myung LIKE '%{SqlEscape(seekCode)}%' "
                    sql += " ORDER BY cc_bunryu ASC, cc_myung ASC "
            End Select
        Else
            If LGroup <> "" Then
                sql += $" AND cc_bunryu = '{SqlEscape(LGroup)}' "
            End If
            If MGroup <> "" Then
                sql += $" AND cc_etc2 = '{SqlEscape(MGroup)}' "
            End If
            If SGroup <> "" Then
                sql += $" AND cc_etc3 = '{SqlEscape(SGroup)}' "
            End If
            sql += "ORDER BY cc_code, cc_bunryu, cc_etc2, cc_etc3 "
        End If

        Dim dt As DataTable = My_SELECT(DbConnection, sql, WSREC.DBDir)
        If dt.Rows.Count <= 0 Then Exit Sub
        With sprCode1.Sheets(0)
            .RowCount = dt.Rows.Count
            Dim R As Integer = -1
            For Each dr As DataRow In dt.Rows
                Dim cc As ccRecord = New ccRecord
                Dim SR As Integer = R + 1
                With cc
                    .Code = Trim(dr("cc_code") & "")
                    .Myung = Trim(dr("cc_myung") & "")
                    .Etc1 = Trim(dr("cc_etc1") & "")
                End With
                Dim myung As String = Replace(cc.Myung, Chr(13), "")
                Dim Keys() As String = Split(myung, vbLf)
                Dim S As Integer
                For S = 0 To UBound(Keys)
                    R = R + 1
                    If R >= .RowCount Then .RowCount += 100
                    .Cells(R, .Columns("코드").Index).Tag = cc
                    .Cells(R, .Columns("코드").Index).Value = cc.Code
                    .Cells(R, .Columns("이름").Index).Value = cc.Etc1
                    .Cells(R, .Columns("내용").Index).Value = Keys(S)
                Next
                Dim spanCnt As Integer = R - SR + 1
                If spanCnt > 1 Then
                    .AddSpanCell(SR, .Columns("코드").Index, spanCnt, 1)
                    .AddSpanCell(SR, .Columns("이름").Index, spanCnt, 1)
                Else
                    .Rows(R).Height = .GetPreferredRowHeight(R)
                End If
                '2019-01-26 줄사이 추가
                BorderSet(sprCode1.Sheets(0), R, 0, R, .ColumnCount - 1, New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle), Color.Gray), False, False, False, True)
            Next
            '2019-01-26 빈줄 삭제
            .RowCount = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
        End With
    End Sub
    ''' <summary>
    ''' Picks the second sheet unless BaseLoad is set, then clears it so the loader can append rows
    ''' starting at row 0.
    ''' </summary>
    Private Sub SetActiveSheet()
        If Not BaseLoad Then
            sprCode.ActiveSheetIndex = 1
        Else
            sprCode.ActiveSheetIndex = 0
        End If
        Sv.RowCount = 0
    End Sub

    ''' <summary>
    ''' Reads cc_gubun '22' rows, the set the outpatient lists use, with the same station condition
    ''' as the other queries.
    ''' </summary>
    Private Function BuildSqlQuery(soSeek As Boolean, seekGubun As String, seekCode As String) As String
        ' Without search text, results are ordered by L, M, S and code, which keeps groups
        ' contiguous for the outline's header detection. The search branches order by cc_bunryu
        ' and the matched column, and an unknown seekGubun adds no ORDER BY.
        Dim sql As String = "SELECT * FROM cc WHERE cc_gubun = '22' " & GetCcStationQuery()

        If soSeek AndAlso Trim(seekCode) <> "" Then
            Select Case Trim(seekGubun)
                Case "1"
                    sql += $" AND cc_code >= '{SqlEscape(seekCode)}' ORDER BY cc_bunryu ASC, cc_code ASC"
                Case "2"
                    sql += $" AND cc_etc1 LIKE '%{SqlEscape(seekCode)}%' ORDER BY cc_bunryu ASC, cc_etc1 ASC"
                Case "3"
                    sql += $" AND cc_myung LIKE '%{SqlEscape(seekCode)}%' ORDER BY cc_bunryu ASC, cc_myung ASC"
            End Select
        Else
            sql += " ORDER BY cc_bunryu, cc_etc2, cc_etc3, cc_code"
        End If

        Return sql
    End Function

    ''' <summary>
    ''' Copies the columns the outpatient outline uses. Concatenating with "" turns DBNull into ""
    ''' before each value is trimmed.
    ''' </summary>
    Private Function MapDataRowToRecord(dR As DataRow) As ccRecord
        Return New ccRecord With {
            .Lgroup = Trim(dR("cc_bunryu") & ""),
            .Mgroup = Trim(dR("cc_etc2") & ""),
            .Sgroup = Trim(dR("cc_etc3") & ""),
            .Myung = Trim(dR("cc_myung") & ""),
            .Code = Trim(dR("cc_code") & ""),
            .Etc1 = Trim(dR("cc_etc1") & "")
        }
    End Function
End Class
