' Sets up the code search form for one of three modes (classification, disease, bundle) and fills
' the tvwCode tree with that mode's categories from the database. Environment_Setting has to run
' before CodeSearch and ControlDisplay, because it sets fGubun and the table-name fields they
' read, and it picks Hanbang or regular tables. mCancle returns the inputs and grids to the
' defaults for a mode. CodeSearch builds the tree by walking rows sorted by their grouping columns
' and opening a new node whenever a grouping value changes; groupNameSeek supplies the captions
' for bundle groups. FormLoadChk is set False before controls are changed from code and True again
' afterwards.
Imports cspModCommon
Imports cspModCommon.modCommon
Imports cspModComSpread

Partial Public Class frmCodeSearch
    Inherits DevComponents.DotNetBar.OfficeForm

    ReadOnly Property IPublicMain As IPublicMain
        Get
            Return Public_Main
        End Get
    End Property
    ''' <summary>
    ''' Reads the Hanbang flag from the main form on every access. It decides which table names are
    ''' used and whether the bundle-only columns are shown.
    ''' </summary>
    Private ReadOnly Property Hanbang As Boolean
        Get
            Return Public_Main.Hanbang
        End Get
    End Property

    Private ReadOnly Property UserId As String
        Get
            Return Public_Main.mUsrR.ID
        End Get
    End Property

    'mid
    'mc
    'yj
    'yak
    'ys

    Private Shared Function SqlText(value As String) As String
        ' Escapes a value for use inside a single-quoted MySQL literal. Nothing becomes an empty
        ' string, so callers can pass combo values directly.
        Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(value, ""))
    End Function

    '보험관련(심평코드, 가산코드( 한방 사용 코드) )
    Private Sub frmCodeSearch_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TxtSelectALL(txtSeek1, txtSeek2, txtSeek2_2)

        SpreadSetCursor(Me)

        ' Set only after the load work is done, so FormLoadChk is True once the form is ready.
        FormLoadChk = True
    End Sub

    Public Sub Environment_Setting(Gubun As String)
        ' Cleared here and set again at the end, so the whole reconfiguration happens while
        ' FormLoadChk is False.
        FormLoadChk = False

        '묶음별은 한방이면 표시 할것...
        With sprSeek2.Sheets("묶음별")
            ' These bundle-grid columns are visible only in Hanbang mode; they are switched on
            ' every call, so changing the mode later updates them.
            Dim astr As String() = {"가", "가감", "침", "혈1", "혈2", "혈3"}
            For Each colName As String In astr
                .Columns(colName).Visible = Hanbang
            Next
        End With

        ' The regular branch also assigns YsTable and the Hanbang branch does not, so in Hanbang
        ' mode YsTable keeps whatever value it already had.
        If Hanbang = False Then
            MIDTABLE = "midcode"
            SKTABLE = "sk"
            SKQTABLE = "skquery"
            MCTABLE = "mc"
            _drugTable = "yj"
            YsTable = "ys"
            KTTABLE = "kt"
            MCETABLE = "mce"
            MCCTABLE = "mcc"
        Else
            MIDTABLE = "hmidcode" '51,96,97,98,99
            MCTABLE = "hmc"
            SKTABLE = "hsk" '증상
            SKQTABLE = "hskquery" '삭제증상
            _drugTable = "hyj" '약제(약종,개량명칭) '89 한약재
            KTTABLE = "hkt" '질병분류
            MCETABLE = "hmce" '질병분류 영문
            MCCTABLE = "hmcc"
        End If

        ' "1", "2" and "3" select the classification, disease and bundle modes. Any other value
        ' leaves fGubun and the controls as they were.
        Select Case Trim(Gubun)
            '분류별
            Case "1"
                fGubun = "분류별"
                cmbSeek1.Items.Clear()
                cmbSeek1.Items.Add("명칭")
                cmbSeek1.SelectedIndex = 0

                cmbSeek2.Items.Clear()
                cmbSeek2.Items.Add("코드")
                cmbSeek2.Items.Add("전산코드")
                cmbSeek2.Items.Add("명칭")
                ' Index 2 is "명칭", so name search is the default here.
                cmbSeek2.SelectedIndex = 2

                pnlTop.Visible = False
                pnlSeek1.Visible = True
                pnlSeek2.Visible = True

                chk_Engmyung.Visible = False
                chk_Detail.Visible = False

                sprSeek1.ActiveSheetIndex = 0
                sprSeek2.ActiveSheetIndex = 0

                '상병별
            Case "2"
                fGubun = "상병별"
                ' No SelectedIndex is set in this mode; mCancle later picks the item through
                ' SetCmbSeek, based on the English-name checkbox.
                cmbSeek2.Items.Clear()
                cmbSeek2.Items.Add("코드")
                cmbSeek2.Items.Add("명칭")
                cmbSeek2.Items.Add("영문명칭")
                cmbSeek2.Items.Add("과목")

                opt_jSang1.Text = "전체상병"
                opt_jSang2.Text = "진료실상병"

                pnlTop.Visible = True
                pnlSeek1.Visible = False
                pnlSeek2.Visible = True
                chk_Engmyung.Visible = True

                sprSeek1.ActiveSheetIndex = 1
                sprSeek2.ActiveSheetIndex = 1

                ' The workstation setting Jinsk preselects the exam-room disease list.
                If WSREC.Jinsk = True Then opt_jSang2.Checked = True

                '묶음별
            Case "3"
                fGubun = "묶음별"
                cmbSeek1.Items.Clear()
                cmbSeek1.Items.Add("코드")
                cmbSeek1.Items.Add("명칭")
                cmbSeek1.Items.Add("약수가코드")
                cmbSeek1.Items.Add("약수가명칭")

                ' Index 1 is "명칭", the default search field for bundles.
                cmbSeek1.SelectedIndex = 1
                opt_jSang1.Text = "전체묶음"
                opt_jSang2.Text = "진료실묶음"

                pnlTop.Visible = True
                pnlSeek1.Visible = True
                pnlSeek2.Visible = False
                chk_Engmyung.Visible = False
                chk_Detail.Visible = False

                sprSeek1.ActiveSheetIndex = 2
                sprSeek2.ActiveSheetIndex = 2

                If WSREC.Jinmc = True Then opt_jSang2.Checked = True

        End Select

        FormLoadChk = True

    End Sub

    ''' <summary>
    ''' Makes every control visible first, then hides controls per mode. Only the disease mode falls
    ''' through to the final line and hides pnlSeek1; an unknown mode returns with everything
    ''' visible.
    ''' </summary>
    Private Sub ControlDisplay()
        pnlSeek1.Visible = True
        pnlSeek2.Visible = True
        chk_Engmyung.Visible = True
        chk_Detail.Visible = True

        Select Case fGubun
            Case "분류별"
                chk_Engmyung.Visible = False
                chk_Detail.Visible = False
                Return
            Case "상병별"
            Case "묶음별"
                pnlSeek2.Visible = False
                chk_Engmyung.Visible = False
                chk_Detail.Visible = False
                Return
            Case Else
                Return
        End Select

        pnlSeek1.Visible = False

    End Sub
    Private Sub SetCmbSeek()
        ' Setting Text picks the combo item with the same caption, so the disease search field
        ' follows the English-name checkbox.
        cmbSeek2.Text = If(chk_Engmyung.Checked, "영문명칭", "명칭")
    End Sub
    '[Ctrl+E]
    Public Sub mCancle(Gubun As String)
        FormLoadChk = False

        opt_jSang1.Checked = True
        opt_jSang2.Checked = False

        chk_Detail.Checked = False
        ' English names are checked by default when the first character of Setup84 is "Y".
        chk_Engmyung.Checked = If(Microsoft.VisualBasic.Left(WSREC.Setup84, 1) = "Y", True, False)

        ' The grids are emptied before the mode-specific defaults are applied, so no stale results
        ' remain.
        sprSeek1.ActiveSheet.RowCount = 0
        sprSeek2.ActiveSheet.RowCount = 0
        Select Case Trim(Gubun)
            Case "1"
                cmbSeek1.SelectedIndex = 0
                cmbSeek2.SelectedIndex = 2
                txtSeek1.Focus()
            Case "2"
                Call SetCmbSeek()
                If WSREC.Jinsk = True Then opt_jSang2.Checked = True
                txtSeek2.Focus()
            Case "3"
                cmbSeek1.SelectedIndex = 1
                If WSREC.Jinmc = True Then opt_jSang2.Checked = True
                txtSeek1.Focus()
        End Select
        ' The search boxes are cleared after focus moves, so the focused box starts out empty.
        txtSeek1.Text = ""
        txtSeek2.Text = ""
        txtSeek2_2.Text = ""

        FormLoadChk = True
    End Sub

    '코드검색
    Public Sub CodeSearch()
        Dim mRd As DataTable
        Dim SQL As String
        Dim n01 As DevComponents.AdvTree.Node

        ' Without the main form there is no exam room, schedule or mode to search with.
        If Public_Main Is Nothing Then Exit Sub

        Dim strJinchal As String = SqlText(Public_Main.com_Jinchal.SelectedValue)
        ' The schedule is formatted as yyyyMMdd, so string comparison with mc_jungji below orders
        ' dates correctly.
        Dim strSchedule As String = SqlText(Format(Public_Main.Schedule, "yyyyMMdd"))
        Dim blnHanbang As Boolean = Public_Main.HANBANG

        n01 = Nothing
        tvwCode.Nodes.Clear()

        ' The lambda stores the new node in the captured n01 instead of returning it, so each call
        ' must be followed right away by the Add that uses n01.
        Dim createNode = Sub(Key As String, Text As String, expand As Boolean)
                             n01 = New DevComponents.AdvTree.Node(Text)
                             n01.Tag = Key
                             n01.Expanded = expand
                         End Sub

        sprSeek1.ActiveSheet.RowCount = 0
        sprSeek2.ActiveSheet.RowCount = 0

        Select Case fGubun
            Case "분류별"
                SQL = " SELECT * FROM sugaclassbases "
                SQL &= vbLf & " WHERE scb_gubun IN ( '0', '1' ) "
                If blnHanbang Then
                    SQL &= vbLf & " AND scb_lclass IN ( '01', '04',  '12', '13', '14', '17', '시범사업', '요양병원', '의료급여', '호스피스' ) "
                Else
                    SQL &= vbLf & " AND scb_lclass NOT IN ( '10', '11', '12', '13', '14', '15', '18', '20' ) "
                End If
                SQL &= vbLf & " ORDER BY scb_lclass ASC, scb_mclass ASC "

                mRd = My_SELECT(DbConnection, SQL, WSREC.DBDir)
                tvwCode.BeginUpdate()
                If mRd.Rows.Count > 0 Then
                    Dim prevLGroup As String = ""
                    Dim prevMGroup As String = ""
                    ' iCnt holds the index of the most recently added top-level node; the first
                    ' new lclass moves it from -1 to 0.
                    Dim iCnt As Integer = -1
                    For Each dr As DataRow In mRd.Rows
                        Dim gubun As String = Trim(dr.Item("scb_gubun") & "")
                        Dim lgroup As String = Trim(dr.Item("scb_lclass") & "")
                        Dim lgroupname As String = Trim(dr.Item("scb_lclassname"))
                        Dim mgroup As String = Trim(dr.Item("scb_mclass") & "")
                        Dim mgroupname As String = Trim(dr("scb_mclassname") & "")
                        ' Worked out before prevLGroup is updated, so the EMR block below can tell
                        ' that this row opened a new lclass.
                        Dim isNewLGroup As Boolean = Trim(prevLGroup) <> Trim(lgroup)

                        ' A row that starts a new lclass adds only the top node, and because of
                        ' the ElseIf its mclass is not added as a child. For example, rows
                        ' (01,A),(01,B) give node 01 with only child B. prevMGroup is not reset
                        ' when the lclass changes.
                        If Trim(prevLGroup) <> Trim(lgroup) Then
                            iCnt = iCnt + 1
                            createNode("1" & lgroup, lgroupname, False)
                            tvwCode.Nodes.Add(n01)
                            prevLGroup = lgroup
                        ElseIf Trim(prevMGroup) <> Trim(mgroup) Then
                            createNode("2" & lgroup & "^" & mgroup, mgroupname, False)
                            tvwCode.Nodes(iCnt).Nodes.Add(n01)
                            prevMGroup = mgroup
                        End If

                        ' When EMR certification is in use, the first row of lclass "03" also gets
                        ' nodes built from BrData codes that start with "01".
                        If BaseListR.EMR인증.사용 Then
                            If lgroup = "03" AndAlso isNewLGroup Then
                                Dim ltemp As List(Of BrModel) = BrData.GetList("*", "AND br_code LIKE '01%' ", blnHanbang)

                                Dim ltemp2 As List(Of BrModel) = ltemp.Where(
                                    Function(s)
                                        ' Codes whose 4th and 5th characters are "00" become the
                                        ' direct children of the "03" node.
                                        Return Mid(s.code, 4, 2) = "00"
                                    End Function).ToList

                                Dim ltemp3 As List(Of BrModel) = ltemp.Where(
                                    Function(s)
                                        Return Not Mid(s.code, 4, 2) = "00" AndAlso Mid(s.code, 5, 1) = "0"
                                    End Function).ToList

                                If ltemp2.Count > 0 Then
                                    Dim ic As Integer = -1
                                    For Each r As BrModel In ltemp2
                                        ic = ic + 1
                                        ' The key is "1" plus the lgroup plus the code from its
                                        ' 3rd character; ic follows each new node's index so that
                                        ' deeper nodes can be attached under it.
                                        createNode("1" + lgroup & Mid(r.code, 3), r.myung, False)
                                        tvwCode.Nodes(iCnt).Nodes.Add(n01)
                                        If ltemp3.Count > 0 Then
                                            For Each j As BrModel In ltemp3.Where(
                                                Function(s)
                                                    Return Mid(s.code, 1, 2) = Mid(r.code, 1, 2) AndAlso Mid(s.code, 4, 2) = Mid(r.code, 4, 2) AndAlso Not Mid(s.code, 6) = "00" AndAlso Mid(s.code, 8) = "00"
                                                End Function).OrderBy(
                                                Function(s)
                                                    Return s.code
                                                End Function)
                                                createNode("1" + lgroup & Mid(j.code, 3), j.myung, False)
                                                tvwCode.Nodes(iCnt).Nodes(ic).Nodes.Add(n01)
                                            Next
                                        End If
                                    Next
                                End If
                            End If
                        End If
                    Next
                    n01 = Nothing
                End If
                tvwCode.EndUpdate()
                mRd = Nothing
            Case "상병별"
                ' Only top-level disease categories, those with smd_mcode '000', are loaded.
                SQL = "SELECT smd_hcode, smd_kormyung, smd_engmyung FROM skmid "
                SQL = SQL & " WHERE smd_mcode = '000'"
                mRd = My_SELECT(DbConnection, SQL, WSREC.DBDir)
                If mRd.Rows.Count > 0 Then
                    With tvwCode
                        .BeginUpdate()
                        ' The "전체" node with key "100" is added first and clicked, so whatever its
                        ' click handler does runs before the categories are listed.
                        createNode("100", "전체", False)
                        tvwCode.Nodes.Add(n01)
                        n01.RaiseClick()
                        For Each dr As DataRow In mRd.Rows
                            Dim smd_hcode As String = Trim(dr("smd_hcode") & "")
                            ' The caption is the English name when the English checkbox is
                            ' checked, otherwise the Korean name.
                            Dim smd_kormyung As String = IIf(chk_Engmyung.Checked = True, Trim(dr("smd_engmyung") & ""), Trim(dr("smd_kormyung") & ""))
                            createNode("1" + smd_hcode, smd_kormyung, False)
                            tvwCode.Nodes.Add(n01)
                        Next
                        n01 = Nothing
                        .EndUpdate()
                    End With
                End If
                mRd = Nothing

                ' Keeps the search field in step with the checkbox after the tree is rebuilt.
                Call SetCmbSeek()
            Case "묶음별"

                Dim lGroup As String = ""
                Dim mGroup As String = ""
                Dim sGroup As String = ""
                Dim lIndex As Integer = 0
                Dim mIndex As Integer = 0
                ' The groupbase section is "80" for Hanbang and "00" otherwise; groupNameSeek uses
                ' it for all caption lookups.
                Dim strSE As String = IIf(blnHanbang, "80", "00")

                SQL = " SELECT DISTINCT mc_hmcode, mc_lgroup, mc_mgroup, mc_sgroup FROM " & MCTABLE
                '전체
                SQL = SQL & " WHERE ( mc_jungji = '' OR mc_jungji > '" & strSchedule & "' ) "
                ' The exam-room option limits bundles to the current exam room. The all-bundles
                ' option adds an exam-room filter only under the setup condition below.
                If opt_jSang2.Checked = True Then
                    SQL = SQL & "  AND mc_jinchal = '" & strJinchal & "'"
                ElseIf opt_jSang1.Checked = True Then
                    ' And binds tighter than Or, so this reads as (kSetup10 is "M" and Setup94 is
                    ' "Y") or the 5th character of Setup41 is "Y".
                    If Microsoft.VisualBasic.UCase(PatientSetupRecords(Public_Main.JR.Saup).kSetup10) = "M" And UCase(WSREC.Setup94) = "Y" Or Microsoft.VisualBasic.UCase(Mid(WSREC.Setup41, 5, 1)) = "Y" Then
                        SQL &= " AND ( mc_jinchal = '' OR mc_jinchal = '00' OR mc_jinchal = '99' OR mc_jinchal = '" & strJinchal & "' ) "
                    End If
                End If

                ' When SearchText is "2", bundles under management code 97 are left out.
                If Microsoft.VisualBasic.Trim(SearchText) = "2" Then
                    SQL &= "  AND mc_hmcode <> '97' "
                End If

                ' The tree builder depends on this ordering, since it opens a node only when a
                ' grouping value differs from the previous row.
                SQL &= "ORDER BY mc_hmcode ASC, mc_lgroup ASC, mc_mgroup ASC, mc_sgroup ASC "
                mRd = My_SELECT(DbConnection, SQL, WSREC.DBDir)

                If mRd.Rows.Count > 0 Then
                    With tvwCode
                        .BeginUpdate()
                        createNode("100", "전체", True)
                        tvwCode.Nodes.Add(n01)
                        n01.RaiseClick()
                        ' mc0 starts at 0 because index 0 is the "전체" node; the first management
                        ' code therefore sits at index 1.
                        Dim mc0 As Integer = 0
                        For Each dr As DataRow In mRd.Rows
                            '심평관리코드 
                            Dim mc_hmcode As String = Trim(dr("mc_hmcode") & "")
                            Dim mc_lgroup As String = Trim(dr("mc_lgroup") & "")
                            Dim mc_mgroup As String = Trim(dr("mc_mgroup") & "")
                            Dim mc_sgroup As String = Trim(dr("mc_sgroup") & "")
                            ' A new management code resets the lower group trackers and the
                            ' indexes to -1, so its first lgroup and mgroup always open new nodes.
                            If Trim(lGroup) <> Trim(mc_hmcode) Then
                                mc0 = mc0 + 1
                                createNode("1" & mc_hmcode, ktNameSeek("19", mc_hmcode, blnHanbang), False)
                                tvwCode.Nodes.Add(n01)
                                n01 = Nothing
                                lGroup = mc_hmcode
                                mGroup = ""
                                sGroup = ""
                                lIndex = -1
                                mIndex = -1
                            End If

                            ' lIndex counts the lgroup nodes under the current management code;
                            ' mIndex restarts for each new lgroup.
                            If Trim(mGroup) <> Trim(mc_lgroup) Then
                                lIndex = lIndex + 1
                                createNode("2" & mc_hmcode & "^" & mc_lgroup, groupNameSeek(strSE, mc_hmcode, 0, mc_lgroup), False)
                                .Nodes(mc0).Nodes.Add(n01)
                                mGroup = mc_lgroup
                                sGroup = ""
                                mIndex = -1
                            End If

                            If Trim(sGroup) <> Trim(mc_mgroup) Then
                                mIndex = mIndex + 1
                                ' Keys encode the path with ^ separators; for example, hmcode 10,
                                ' lgroup 01, mgroup 02 gives "310^01^02".
                                createNode("3" & mc_hmcode & "^" & mc_lgroup & "^" & mc_mgroup, groupNameSeek(strSE, mc_hmcode, 1, mc_mgroup, mc_lgroup), False)
                                .Nodes(mc0).Nodes(lIndex).Nodes.Add(n01)
                                sGroup = mc_mgroup
                            End If

                            ' The fourth level appears only when mc_sgroup is not blank; DISTINCT
                            ' keeps repeated sgroup rows from adding duplicate leaves.
                            If Trim(mc_sgroup) <> "" Then
                                createNode("4" & mc_hmcode & "^" & mc_lgroup & "^" & mc_mgroup & "^" & mc_sgroup, groupNameSeek(strSE, mc_hmcode, 2, mc_sgroup, mc_lgroup, mc_mgroup), False)
                                .Nodes(mc0).Nodes(lIndex).Nodes(mIndex).Nodes.Add(n01)
                            End If

                        Next
                        .EndUpdate()
                    End With
                End If
                mRd = Nothing
            Case Else
        End Select
    End Sub
    ''' <summary>
    ''' gIndex 0, 1 or 2 selects how many parent groups must also match: none, the lgroup, or the
    ''' lgroup and mgroup. Other values match no parent groups. It returns the first matching
    ''' gb_groupname, or an empty string when nothing matches.
    ''' </summary>
    Public Function groupNameSeek(ByVal gbSection As String, ByVal gbGubun As String, ByVal gIndex As Integer, ByVal nGroup As String, Optional lGroup As String = "", Optional mGroup As String = "") As String
        Dim mRd As DataTable
        Dim strGroupName As String
        Dim SQL As String = " SELECT * FROM groupbase "
        SQL = SQL & " WHERE gb_section = '" & SqlText(gbSection) & "' "
        SQL = SQL & " AND gb_gubun = '" & SqlText(gbGubun) & "' "
        ' gIndex is an Integer, so it is concatenated without escaping.
        SQL = SQL & " AND gb_index = '" & gIndex & "' "
        SQL = SQL & " AND gb_group = '" & SqlText(nGroup) & "' "
        Select Case gIndex
            Case 1
                SQL = SQL & " AND gb_lgroup = '" & SqlText(lGroup) & "' "
            Case 2
                SQL = SQL & " AND gb_lgroup = '" & SqlText(lGroup) & "' "
                SQL = SQL & " AND gb_mgroup = '" & SqlText(mGroup) & "' "
        End Select
        SQL = SQL & " ORDER BY gb_group ASC "
        mRd = My_SELECT(DbConnection, SQL, WSREC.DBDir)
        ' An empty result gives a blank caption rather than an error, so tree nodes can end up
        ' with no text.
        If mRd.Rows.Count = 0 Then
            strGroupName = ""
        Else
            strGroupName = Trim(mRd.Rows(0).Item("gb_groupname") & "")
        End If
        mRd = Nothing
        Return strGroupName
    End Function

End Class
