' Lists the cc rows whose cc_gubun is '01' as a group tree and as a grouped spread list, and lets
' the user copy a row into the room chosen on the host form or delete it from there. CreateNodes
' builds the tree from the classification paths. CreateBodyNodes queries cc using the search box,
' the focused tree group and the room mode, then draws the rows as nested node rows. ccLoad runs
' these two in that order. FormLoadChk stays false until Load ends and is cleared while the tree
' is rebound, so the tree's focus event cannot start a second query. Leaf rows keep their ccRecord
' in the 코드 cell's Tag, which the click, double-click and menu handlers read.
Imports cspModCommon
Imports cspModComRecord
Imports cspModComSpread

Public Class frmSymptom
    ''' <summary>
    ''' Host form, used late-bound for com_Jinchal, PGNAME, txt_Jungsang and mUsrR; the room-mode
    ''' property and every handler below depend on these members being present on it.
    ''' </summary>
    Public Public_Main As Object

    ''' <summary>
    ''' Guards the optAll and tree focus handlers. It is false during construction and Load, and
    ''' CreateNodes also clears it briefly while it rebinds the tree.
    ''' </summary>
    Private FormLoadChk As Boolean = False
    Private Minus As Image
    Private Plus As Image

    ''' <summary>
    ''' The room code that filters queries. It is the host combo's SelectedValue only in optJinchal
    ''' mode and "" otherwise, so optAll mode never filters by room.
    ''' </summary>
    Private ReadOnly Property Jinchal As String
        Get
            Return If(optJinchal.Checked, Public_Main.com_Jinchal.SelectedValue, "")
        End Get
    End Property

    ''' <summary>
    ''' Starts the spread at zero rows so the first CreateBodyNodes grows it from empty. It also
    ''' routes the spread's ButtonClicked event to the shared modComSpread handler.
    ''' </summary>
    Public Sub New()
        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()
        Minus = modPublic.MakeImage(0)
        Plus = modPublic.MakeImage(1)
        sprList.Sheets(0).RowCount = 0
        '7,8월 디자인 수정-------------------------------
        modComSpread.SpreadSetCursor(Me)

        InitTreeList()

        modCommon.TxtSelectALL(txtSeek)
        AddHandler sprList.ButtonClicked, AddressOf modComSpread.sNode_ButtonClickedEvent
    End Sub

    Private Sub InitTreeList()
        ' The tree builds its hierarchy by matching each NodeData's ParentKey to another node's
        ' Key, so the keys built in CreateNodes must line up with these two fields.
        tree.KeyFieldName = "Key"
        tree.ParentFieldName = "ParentKey"
        tree.OptionsView.ShowIndicator = False
        tree.OptionsView.ShowColumns = False
        tree.OptionsBehavior.Editable = False
        tree.Appearance.FocusedCell.BackColor = Color.SkyBlue
    End Sub

    Private Sub frmSymptom_Load(sender As Object, e As EventArgs) Handles Me.Load
        '7,8월 디자인 수정-------------------------------
        Environment_Setting()
        FormLoadChk = True
    End Sub

    Private Sub optAll_CheckedChanged(sender As Object, e As EventArgs) Handles optAll.CheckedChanged
        ' Within this class, ccLoad runs only from here and from Enter in txtSeek, and here only
        ' after Load has finished.
        If FormLoadChk Then
            ccLoad()
        End If
    End Sub

    Public Sub Environment_Setting()
        ' The starting room mode comes from the shared setup record WSREC.Jinmc.
        optJinchal.Checked = modCommon.WSREC.Jinmc
        With Me.cmbSeek
            ' Clearing the items first lets this public method be called again without adding the
            ' three choices twice.
            .Items.Clear()
            .Items.Add("코드")
            .Items.Add("명칭")
            .Items.Add("이름")
            ' Index 1 selects 명칭, so the default text search is a LIKE match on cc_myung.
            .SelectedIndex = 1
        End With
    End Sub

#Region "cc"

    Private Function GetKey(ParamArray keys As String()) As String
        ' Joins the parts with a pipe, so GetKey("A","B") gives "A|B" and a single argument comes
        ' back unchanged. The level-0 tree keys are therefore just the bare Bunryu.
        Return String.Join("|", keys)
    End Function

    Private Function SqlEsc(value As String) As String
        ' Nothing becomes "" before MySqlHelper escapes it. Every value placed inside a quoted SQL
        ' literal in this form goes through here.
        Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(value, ""))
    End Function

    ''' <summary>
    ''' The tree's groups: each classification path of the cc rows once (분류, then 분류|etc2, then
    ''' 분류|etc2|etc3), parents first, each holding only the levels up to its own.
    ''' </summary>
    Private Function CcGroups(rows As List(Of CcNode)) As List(Of CcModel)
        Dim groups As New List(Of CcModel)
        Dim seen As New HashSet(Of String)
        ' For example, rows (A,B,C), (A,B,D) and (A,"","") give the keys A, A|B, A|B|C and A|B|D,
        ' which makes four groups. The third row adds nothing because A was already seen.
        For Each n In rows
            If n.LBunryu <> "" AndAlso seen.Add(GetKey(n.LBunryu)) Then groups.Add(New CcModel With {.Bunryu = n.LBunryu})
            If n.MBunryu <> "" AndAlso seen.Add(GetKey(n.LBunryu, n.MBunryu)) Then groups.Add(New CcModel With {.Bunryu = n.LBunryu, .Etc2 = n.MBunryu})
            ' A third level needs both MBunryu and SBunryu, so a row with SBunryu but no MBunryu
            ' yields only its first-level group.
            If n.MBunryu <> "" AndAlso n.SBunryu <> "" AndAlso seen.Add(GetKey(n.LBunryu, n.MBunryu, n.SBunryu)) Then
                groups.Add(New CcModel With {.Bunryu = n.LBunryu, .Etc2 = n.MBunryu, .Etc3 = n.SBunryu})
            End If
        Next
        Return groups
    End Function

    Private Function GetGroupName(cc As CcModel, index As Integer) As String
        Dim returnValue As String = ""

        ' The code and parent codes passed here match those CreateBodyNodes uses for the same
        ' level, so tree and spread show the same names.
        Select Case index
            Case 0
                returnValue = groupNameSeek("01", "00", index, cc.Bunryu, "", "")
            Case 1
                returnValue = groupNameSeek("01", "00", index, cc.Etc2, cc.Bunryu, "")
            Case Else
                returnValue = groupNameSeek("01", "00", index, cc.Etc3, cc.Bunryu, cc.Etc2)
        End Select

        Return returnValue
    End Function

    Public Sub CreateNodes()
        Dim ccList As List(Of CcModel) = CcGroups(CcRepository.GetCCNodes("01", Jinchal))
        ' The fixed 전체 root carries no Value. Focusing it leaves cc as Nothing in CreateBodyNodes,
        ' which then adds no group filter.
        Dim nodes As New List(Of NodeData) From {New NodeData() With {.Key = "전체", .Text = "전체"}}

        For Each cc As CcModel In ccList
            Dim groupName = GetGroupName(cc, cc.GroupIndex)
            ' The node's shape depends on GroupIndex. Level 1 hangs under the bare Bunryu key, and
            ' level 2 hangs under Bunryu|Etc2; a group whose parent key is absent from the list
            ' has no parent node to attach to.
            Select Case cc.GroupIndex
                Case 0
                    nodes.Add(New NodeData() With {.Value = cc, .Key = cc.Bunryu, .Text = $"{groupName}[{cc.Bunryu}]"})
                Case 1
                    nodes.Add(New NodeData() With {
                        .Value = cc,
                        .Key = GetKey(cc.Bunryu, cc.Etc2),
                        .ParentKey = cc.Bunryu,
                        .Text = $"{groupName}[{cc.Etc2}]"
                    })
                Case 2
                    nodes.Add(New NodeData() With {
                        .Value = cc,
                        .Key = GetKey(cc.Bunryu, cc.Etc2, cc.Etc3),
                        .ParentKey = GetKey(cc.Bunryu, cc.Etc2),
                        .Text = $"{groupName}[{cc.Etc3}]"
                    })
            End Select
        Next

        ' Rebinding can move the focused node. With the flag off, tree_FocusedNodeChanged skips
        ' its query, and ccLoad runs CreateBodyNodes itself right after.
        FormLoadChk = False

        tree.DataSource = nodes

        FormLoadChk = True
        ' The bound NodeData exposes Value, which holds the CcModel, as a column. It is hidden
        ' after binding because the column exists only once DataSource is set.
        tree.Columns("Value").Visible = False
    End Sub

    Public Sub CreateBodyNodes()

        Dim rsCc_Table As New DataTable
        Dim sqlB As String
        Dim txt As String = Trim(txtSeek.Text)
        ' The focused node's CcModel supplies the group filter. The 전체 root has none, so its cc is
        ' Nothing.
        Dim cc As CcModel = TryCast(TryCast(tree.GetFocusedRow, NodeData).Value, CcModel)

        sprList.Sheets(0).RowCount = 0


        sqlB = " SELECT * FROM cc "
        sqlB = sqlB & "WHERE cc_gubun = '01' "
        ' Val turns a code such as "03" into 3 and "" into 0. A positive code filters by that
        ' room; otherwise, when the 전체증상제외 setting is on, only rows whose room is '00' are kept.
        If Val(Jinchal) > 0 Then
            sqlB = sqlB & " AND cc_jinchal = '" & SqlEsc(Jinchal) & "' "
        Else
            If BaseListR.진료실.전체증상제외 Then
                sqlB = sqlB & " AND cc_jinchal = '00' "
            End If
        End If

        If txt <> "" Then
            ' 코드 needs an exact match on cc_code, while 명칭 and 이름 take substring matches on
            ' cc_myung and cc_etc1.
            Select Case cmbSeek.Text
                Case "코드" : sqlB = sqlB & " AND cc_code = '" & SqlEsc(txt) & "' "
                Case "명칭" : sqlB = sqlB & " AND cc_myung LIKE '%" & SqlEsc(txt) & "%' "
                Case "이름" : sqlB = sqlB & " AND cc_etc1 LIKE '%" & SqlEsc(txt) & "%' "
            End Select
        End If

        ' The filter narrows only as deep as the focused group goes: Bunryu, then Etc2, then Etc3.
        ' Each level is added only when the level before it is present.
        If Not cc Is Nothing AndAlso Not String.IsNullOrWhiteSpace(cc.Bunryu) Then
            sqlB &= $"{vbCrLf}AND cc_bunryu = '{SqlEsc(cc.Bunryu)}'"
            If Not String.IsNullOrWhiteSpace(cc.Etc2) Then
                sqlB &= $"{vbCrLf}AND cc_etc2 = '{SqlEsc(cc.Etc2)}'"
                If Not String.IsNullOrWhiteSpace(cc.Etc3) Then
                    sqlB &= $"{vbCrLf}AND cc_etc3 = '{SqlEsc(cc.Etc3)}'"
                End If
            End If
        End If


        ' The ORDER BY keeps each group's rows contiguous. The change detection below relies on
        ' that, because a group seen twice apart would be drawn twice.
        sqlB = sqlB & "ORDER BY cc_bunryu, cc_etc2, cc_etc3, cc_code "

        rsCc_Table = My_SELECT(DbConnection, sqlB, WSREC.DBDir)


        If rsCc_Table.Rows.Count > 0 Then
            ' class_cnt is the last spread row written, so it starts at -1. Starting before_bunryu
            ' at "^" makes the first row always open a first-level node, even when its group is
            ' empty.
            Dim class_cnt As Integer = -1
            Dim before_bunryu As String = "^"
            Dim before_bunryu2 As String = ""
            Dim before_bunryu3 As String = ""
            Dim gubun_num As Integer = 0

            With sprList.Sheets(0)
                For Each rsCc_Table_Row As DataRow In rsCc_Table.Rows
                    Dim cctagr As New modComRecord.ccRecord
                    cctagr.Lgroup = Trim(rsCc_Table_Row("cc_bunryu") & "")
                    cctagr.Mgroup = Trim(rsCc_Table_Row("cc_etc2") & "")
                    cctagr.Sgroup = Trim(rsCc_Table_Row("cc_etc3") & "")
                    cctagr.Myung = Trim(rsCc_Table_Row("cc_myung") & "")
                    cctagr.Code = Trim(rsCc_Table_Row("cc_code") & "")
                    cctagr.Etc1 = Trim(rsCc_Table_Row("cc_etc1") & "")
                    'rsCc_Table 변수에 따라 그룹 필터별로 class_cnt를 증가시킴.
                    '이거 위치 바뀌면 노드생성 순서가 달라짐. 방지 -> 순서바뀌면 노드클릭되어있어도 내부 스프레드 글자 숨김?
                    Dim column() As String = {"L", "M", "S"}

                    ' The first call makes class_cnt 0 while RowCount is 0, so RowCount becomes
                    ' 100. The sheet then grows by 100 each time the writes reach its end.
                    Dim AddClass_CntAfter = Sub()
                                                ' Increase class_cnt by 1
                                                class_cnt += 1
                                                If .RowCount <= class_cnt Then
                                                    .RowCount += 100
                                                End If

                                            End Sub
                    ' A new first-level group resets the lower trackers to "" and gubun_num to 0.
                    ' If the next row has an empty Mgroup, no second-level node is made and the
                    ' row hangs directly under the first level.
                    If before_bunryu <> cctagr.Lgroup Then
                        Dim txt11 As String = groupNameSeek("01", "00", 0, cctagr.Lgroup, "", "") & IIf(cctagr.Lgroup = "", "", "[" & cctagr.Lgroup & "]")

                        AddClass_CntAfter()
                        modComSpread.sNode_Create(sprList.Sheets(0), class_cnt, .Columns("L").Index, cctagr.Lgroup, txt11,
                                                      Plus, Minus)
                        .AddSpanCell(class_cnt, .Columns("L").Index, 1, .ColumnCount - .Columns("L").Index)

                        before_bunryu = cctagr.Lgroup
                        before_bunryu2 = ""
                        before_bunryu3 = ""
                        gubun_num = 0
                    End If



                    If before_bunryu2 <> cctagr.Mgroup Then
                        Dim txt12 As String = groupNameSeek("01", "00", 1, cctagr.Mgroup, cctagr.Lgroup, "") & "[" & cctagr.Mgroup & "]"

                        AddClass_CntAfter()
                        ' The node row itself is attached under the previous level through
                        ' sNode_SubCreate before its own node cell is created one column further
                        ' in.
                        modComSpread.sNode_SubCreate(sprList.Sheets(0), class_cnt, .Columns("L").Index, before_bunryu)

                        modComSpread.sNode_Create(sprList.Sheets(0), class_cnt, .Columns("M").Index, cctagr.Mgroup, txt12,
                                                      Plus, Minus)
                        .AddSpanCell(class_cnt, .Columns("M").Index, 1, .ColumnCount - .Columns("M").Index)

                        before_bunryu2 = cctagr.Mgroup
                        ' Clearing before_bunryu3 makes a third-level node reappear under the new
                        ' second-level group, even when its code matches the one under the
                        ' previous group.
                        before_bunryu3 = ""
                        gubun_num = 1
                        .Cells(class_cnt, .Columns("L").Index).Locked = True
                    End If

                    If before_bunryu3 <> cctagr.Sgroup Then
                        Dim txt13 As String = groupNameSeek("01", "00", 2, cctagr.Sgroup, cctagr.Lgroup, cctagr.Mgroup) & "[" & cctagr.Sgroup & "]"

                        AddClass_CntAfter()
                        modComSpread.sNode_SubCreate(sprList.Sheets(0), class_cnt, .Columns("M").Index, before_bunryu2)

                        modComSpread.sNode_Create(sprList.Sheets(0), class_cnt, .Columns("S").Index, cctagr.Sgroup, txt13,
                                                      Plus, Minus)
                        .AddSpanCell(class_cnt, .Columns("S").Index, 1, .ColumnCount - .Columns("S").Index)

                        before_bunryu3 = cctagr.Sgroup
                        gubun_num = 2
                        .Cells(class_cnt, .Columns("L").Index, class_cnt, .Columns("M").Index).Locked = True
                    End If
                    ' Each cc row then takes its own line below the deepest open group. gubun_num
                    ' decides which column and parent it is attached under.
                    AddClass_CntAfter()
                    Dim parentText As String = ""
                    Select Case gubun_num
                        Case 0
                            parentText = before_bunryu
                        Case 1
                            parentText = before_bunryu2
                        Case 2
                            parentText = before_bunryu3
                    End Select
                    modComSpread.sNode_SubCreate(sprList.Sheets(0), class_cnt, .Columns(column(gubun_num)).Index, parentText)

                    ' The ccRecord in the 코드 cell's Tag is what marks a row as a leaf for the
                    ' click handlers; group rows have no such Tag.
                    .Cells(class_cnt, .Columns("코드").Index).Tag = cctagr
                    .Cells(class_cnt, .Columns(column(gubun_num)).Index + 1).Value = cctagr.Myung
                    If gubun_num < 2 Then
                        ' The name goes in the cell right after the level's column. It spans 3
                        ' cells at level 0 and 2 at level 1; at level 2 it is not spanned.
                        .AddSpanCell(class_cnt, .Columns(column(gubun_num)).Index + 1, 1, 3 - gubun_num)
                    End If

                    .Cells(class_cnt, .Columns("증상이름").Index).Value = cctagr.Etc1

                    .Cells(class_cnt, .Columns("코드").Index).Value = cctagr.Code
                    .Cells(class_cnt, 0, class_cnt, .ColumnCount - 1).Locked = True
                Next
                ' This trims the 100-row growth back to the last row holding data.
                .RowCount = .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data) + 1

            End With

        End If


    End Sub

    Public Sub ccLoad()
        CreateNodes()
        CreateBodyNodes()
    End Sub

    Private Sub sprList_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprList.CellClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim sPGName As String = Public_Main.PGNAME
            ' The menu is offered only when the host's PGNAME is one of these four.
            If sPGName = "진료실" OrElse sPGName = "한방진료실" OrElse sPGName = "수납등록" OrElse sPGName = "한방수납등록" Then
                With sprList.Sheets(0)
                    If .RowCount = 0 Then Exit Sub

                    ' Making the clicked cell active is what lets 진료실증상취소 later remove the right
                    ' row through ActiveRowIndex.
                    .SetActiveCell(e.Row, e.Column)
                    If TypeOf .Cells(e.Row, .Columns("코드").Index).Tag Is modComRecord.ccRecord Then

                        ' In optAll mode only 진료실증상등록 is enabled, and in the other mode only
                        ' 진료실증상취소 is.
                        If optAll.Checked Then
                            진료실증상등록.Enabled = True
                            진료실증상취소.Enabled = False
                        Else
                            진료실증상등록.Enabled = False
                            진료실증상취소.Enabled = True
                        End If
                        ' The record is stored on the menu so the two menu handlers work on the
                        ' right-clicked row.
                        ctms.Tag = CType(.Cells(e.Row, .Columns("코드").Index).Tag, modComRecord.ccRecord)
                        ctms.Show(System.Windows.Forms.Cursor.Position)
                    End If
                End With
            End If
        End If
    End Sub

    Private Sub sprList_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprList.CellDoubleClick
        With sprList.Sheets(0)
            If .RowCount = 0 Then Exit Sub

            If TypeOf .Cells(e.Row, .Columns("코드").Index).Tag Is modComRecord.ccRecord Then
                Dim cctag As modComRecord.ccRecord = CType(.Cells(e.Row, .Columns("코드").Index).Tag, modComRecord.ccRecord)


                ' When Setup60 is "Y" (trimmed, any case), the name is appended to the host's
                ' txt_Jungsang on a new line. Otherwise the host's Read_Symptom receives it.
                If UCase(Trim(WSREC.Setup60)) = "Y" Then
                    If Trim(Public_Main.txt_Jungsang.Text) = "" Then
                        Public_Main.txt_Jungsang.Text = cctag.Myung
                    Else
                        Public_Main.txt_Jungsang.Text = Public_Main.txt_Jungsang.Text & vbCrLf & cctag.Myung
                    End If
                Else
                    DirectCast(Public_Main, IPublicMainJin).Read_Symptom(cctag.Myung)
                End If
            End If
        End With

    End Sub


    Private Sub 진료실증상등록_Click(sender As Object, e As EventArgs) Handles 진료실증상등록.Click
        Dim rsCc_Table As New DataTable
        Dim query As String
        Dim cctag As modComRecord.ccRecord = CType(ctms.Tag, modComRecord.ccRecord)

        ' Copying is done only in optAll mode, and only when the host combo has a room selected.
        If optAll.Checked Then
            Dim jinchalCode As String = Public_Main.com_Jinchal.SelectedValue
            If Trim(jinchalCode) = "" Then Exit Sub

            If Msg("증상코드:" & cctag.Code & "(" & cctag.Myung & ") 을 진료실 증상으로 등록하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.No Then Exit Sub


            ' The existence check matches on code and room only. A duplicate is reported and
            ' nothing is written.
            query = "SELECT 1 FROM cc "
            query = query & " WHERE cc_gubun = '01' "
            query = query & " AND cc_code = '" & SqlEsc(cctag.Code) & "' "
            query = query & " AND cc_jinchal = '" & SqlEsc(jinchalCode) & "' "
            rsCc_Table = My_SELECT(DbConnection, query, WSREC.DBDir)
            If rsCc_Table.Rows.Count > 0 Then
                Msg("이미 진료실 증상으로 등록된 자료입니다.!!", MessageBoxButtons.OK, 1, "")
                Exit Sub
            End If
            ' The copy keeps only Lgroup as cc_bunryu and blanks cc_etc2 and cc_etc3, so in the
            ' room list it shows directly under its first-level group.
            query = "REPLACE INTO cc "
            query = query & " ( cc_gubun, cc_code, cc_bunryu, cc_myung, cc_jinchal, cc_username, cc_etc1, cc_etc2, cc_etc3, cc_etc4, cc_etc5 ) "
            query = query & " VALUES ( "
            query = query & " '01', '" & SqlEsc(cctag.Code) & "', '" & SqlEsc(cctag.Lgroup) & "', '" & GetStr(cctag.Myung, 0) & "', '" & SqlEsc(jinchalCode) & "', '" & SqlEsc(Public_Main.mUsrR.ID) & "', "
            query = query & " '" & SqlEsc(cctag.Etc1) & "', '', '', '', '' ) "
            My_EXECUTE(DbConnection, query, WSREC.DBDir)
        End If

    End Sub

    Private Sub 진료실증상취소_Click(sender As Object, e As EventArgs) Handles 진료실증상취소.Click
        Dim query As String
        Dim cctag As modComRecord.ccRecord = CType(ctms.Tag, modComRecord.ccRecord)

        ' Deletion removes only the rows for this code in the selected room. Rows with other room
        ' codes, including the shared '00' ones, stay.
        If optJinchal.Checked Then
            Dim jinchalCode As String = Public_Main.com_Jinchal.SelectedValue
            If Trim(jinchalCode) = "" Then Exit Sub

            If Msg("진료실로 등록된 증상코드:" & cctag.Code & "(" & cctag.Myung & ") 을 삭제하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.No Then Exit Sub

            query = " DELETE FROM cc "
            query = query & " WHERE cc_gubun = '01' "
            query = query & " AND cc_code = '" & SqlEsc(cctag.Code) & "' "
            query = query & " AND cc_jinchal = '" & SqlEsc(jinchalCode) & "' "
            My_EXECUTE(DbConnection, query, WSREC.DBDir)

            With sprList.Sheets(0)
                ' Removing the active spread row updates the list without requerying. The row is
                ' the one made active by the right-click.
                .RemoveRows(.ActiveRowIndex, 1)
            End With
        End If

    End Sub

    Private Sub txtSeek_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSeek.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                ' In 코드 mode the text is passed through modCommon.NumFormat before searching,
                ' because the code filter is an exact match.
                If cmbSeek.Text = "코드" Then
                    Dim numtxt As String = modCommon.NumFormat(txtSeek.Text)
                    txtSeek.Text = numtxt
                End If
                ' Enter rebuilds both the tree and the list, so a new search also refreshes the
                ' group tree.
                ccLoad()
        End Select
    End Sub

    Private Sub tree_FocusedNodeChanged(sender As Object, e As DevExpress.XtraTreeList.FocusedNodeChangedEventArgs) Handles tree.FocusedNodeChanged
        ' The list is requeried only for focus changes made by the user after Load, not for those
        ' caused by CreateNodes rebinding the tree.
        If FormLoadChk Then
            CreateBodyNodes()
        End If

    End Sub

#End Region


End Class
