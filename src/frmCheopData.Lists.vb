' Fills and reacts to the side lists of frmCheopData: category combos, the base-prescription tree,
' the user or past-history prescription tree and the plain herb list. Tab changes, combo changes
' and Enter in the search box all go through ListLoad, which picks one loader by the selected
' tab's caption. Each loader builds a SQL string, runs it through My_SELECT and writes rows into
' its FarPoint sheet. Combo text starting with "▒" is the "all" placeholder and means no filter.
' Double-clicking a row of the user list loads either a whole prescription or one herb into the
' editing form.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports System.Data.OleDb
Imports DevComponents.DotNetBar.SuperGrid
Imports DevComponents.DotNetBar.SuperGrid.Style
Imports cspCalculateStructure
Imports cspRefInterface
Imports cspModCommon
Imports cspModComSpread

Partial Public Class frmCheopData
    Inherits DevComponents.DotNetBar.OfficeForm

#Region "멤버변수"
#End Region

#Region "분류/약제리스트 관련"

    ''' <summary>
    ''' Refills a category combo with the distinct values of chb_bunryu1 or chb_bunryu2, selected by
    ''' Index, with the "all" placeholder as item 0. A real Gubun limits the codes to those in
    ''' hcheop with that gubun. For Index 2 a chosen first category also narrows the list. The typed
    ''' text is kept across the refill: "Herbal" stays "Herbal", and an empty box gets the
    ''' placeholder.
    ''' </summary>
    Private Sub BunryuComboSet(cmb As DevComponents.DotNetBar.Controls.ComboBoxEx, Gubun As String, Optional Index As Integer = 1)
        Dim SQL As String
        Dim sBunryu = "chb_bunryu" & Index
        Dim OldItem As String = Trim(cmb.Text)

        With cmb
            .Items.Clear()
            .Items.Add("▒ 전체분류" & Index & " ▒")

            SQL = " SELECT " & sBunryu & " FROM hcheopbunryu A "
            ' A Gubun starting with "▒" is the placeholder, so no join is added and every category
            ' row counts.
            If Microsoft.VisualBasic.Left(Gubun, 1) <> "▒" Then
                SQL = SQL & " INNER JOIN "
                SQL = SQL & " (SELECT ch_code FROM hcheop WHERE ch_gubun = '" & SqlStr(Gubun, 0) & "' GROUP BY ch_code) B "
                SQL = SQL & " ON A.chb_chcode = B.ch_code "
            End If
            If Index = 2 Then
                Dim Bunryu1 As String = Trim(cmbBunryu1.Text)
                If Microsoft.VisualBasic.Left(Bunryu1, 1) = "▒" Then Bunryu1 = ""
                If Bunryu1 <> "" Then
                    SQL = SQL & " WHERE chb_bunryu1 = '" & SqlStr(Bunryu1, 0) & "' "
                End If
            End If
            SQL = SQL & " GROUP BY " & sBunryu
            SQL = SQL & " ORDER BY " & sBunryu

            Dim dt As DataTable = My_SELECT(DbConnection, SQL, WSREC.DBDir)
            If dt.Rows.Count > 0 Then
                For Each dr As DataRow In dt.Rows
                    ' Appending "" turns a DBNull column into an empty string before Trim, and
                    ' blank categories are not offered.
                    Dim Bunryu As String = Trim(dr(sBunryu) & "")
                    If Bunryu <> "" Then
                        cmb.Items.Add(Bunryu)
                    End If
                Next
            End If
            cmb.Text = IIf(OldItem = "", "▒ 전체분류" & Index & " ▒", OldItem)
        End With
    End Sub

    ''' <summary>
    ''' Does nothing until the form has finished loading. A new gubun can make both category choices
    ''' invalid, so both are put back to "all" before the list reloads.
    ''' </summary>
    Private Sub cmbGubun_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbGubun.SelectedIndexChanged
        If FormloadChk = False Then Exit Sub

        cmbBunryu2.Text = "▒ 전체분류2 ▒"
        cmbBunryu1.SelectedIndex = 0
        ListLoad()
    End Sub

    Private Sub cmbBunryu1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBunryu1.SelectedIndexChanged, cmbBunryu2.SelectedIndexChanged

        If FormloadChk = False Then Exit Sub
        ' Second-category items depend on the first category, so a change to category 1 clears
        ' category 2.
        If sender Is cmbBunryu1 Then cmbBunryu2.Text = "▒ 전체분류2 ▒"

        ListLoad()

    End Sub

    ''' <summary>
    ''' Rebuilds a category combo each time it gains focus, so its items match the current gubun and
    ''' first category. The index comes from the last character of the control name: cmbBunryu1
    ''' gives 1 and cmbBunryu2 gives 2.
    ''' </summary>
    Private Sub cmbBunryu1_Enter(sender As Object, e As EventArgs) Handles cmbBunryu1.Enter, cmbBunryu2.Enter
        If FormloadChk = False Then Exit Sub

        Dim Gubun As String = Trim(cmbGubun.Text)
        Dim Index As Integer = Val(Microsoft.VisualBasic.Right(sender.Name, 1))
        BunryuComboSet(sender, Gubun, Index)

    End Sub

#End Region

    ''' <summary>
    ''' The history tab gets the taller Panel4, which has room for the period combo, and it presets
    ''' that combo to item 2 before loading. Other captions not listed here only switch the tab.
    ''' </summary>
    Private Sub tabList_SelectedTabChanged(sender As Object, e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles tabList.SelectedTabChanged
        If FormloadChk = False Then Exit Sub

        Select Case tabList.SelectedTab.Text
            Case "과거력"
                Panel4.Size = New Size(328, 64)
                cmbPeriod.SelectedIndex = 2
                ListLoad()
            Case "사용자처방"
                Panel4.Size = New Size(328, 31)
                ListLoad()
            Case "약제"
                ListLoad()
        End Select
    End Sub

    Private Sub ListLoad(Optional SearchValue As String = "")

        ' Lets pending UI messages, such as the tab repaint, run before the query blocks the
        ' thread.
        Application.DoEvents()

        Select Case tabList.SelectedTab.Text
            Case "과거력"
                ListLoad_User(SearchValue, True)
            Case "사용자처방"
                ListLoad_User(SearchValue)
            Case "기본처방"
                ListLoad_Base(SearchValue)
            Case "약제"
                ListLoad_Yakjae(SearchValue)
        End Select

    End Sub

#Region "사용자처방화면관련"
    ''' <summary>
    ''' Builds the prescription tree shared by the user and history tabs. pnlUser is moved under
    ''' whichever tab panel is active, so both tabs use one sprListUser grid. In user mode it lists
    ''' the current user's saved prescriptions (cd_index 0). In history mode it lists this chart's
    ''' past prescriptions (cd_index 1) found through the monthly visit tables.
    ''' </summary>
    Private Sub ListLoad_User(Optional SearchValue As String = "", Optional History As Boolean = False)

        pnlUser.Parent = IIf(History, spnlHistory, spnlUser)

        Dim SQL As String
        sprListUser.Sheets(0).RowCount = 0

        If History Then
            Dim tn As String = HistoryTableNameSeek(JrData.Chart, True)
            Dim ChkTable As Boolean = cspModCommon.TableManagement.Instance.Exists(WSREC.DBDir, tn)
            ' With no history table for this chart there is nothing to show, and the grid stays
            ' empty.
            If ChkTable = False Then Exit Sub

            ' The period item's digits give the number of years. For an item such as "3년", FromY
            ' is 3 and FromD is 36 months back.
            Dim FromY As Integer = Val(System.Text.RegularExpressions.Regex.Replace(cmbPeriod.SelectedItem, "[^0-9]", ""))
            Dim FromD As Date = Date.Now.AddMonths(FromY * -12)
            Dim ToD As Date = Date.Now

            Dim SubSql As String = ""

            ' Walks month by month from FromD through the current month. Each month whose jyYYYYMM
            ' table exists adds one SELECT, joined by UNION ALL. Three years covers 37 months. The
            ' yyyyMM strings have a fixed width, so comparing them as text keeps month order.
            Do
                Dim DbDir As String = WSREC.MisDir & JrData.Saup
                Dim tn2 As String = "jy" & Format(FromD, "yyyyMM")
                Dim ChkTable2 As Boolean = cspModCommon.TableManagement.Instance.Exists(DbDir, tn2)
                If ChkTable2 Then
                    If SubSql <> "" Then
                        SubSql = SubSql & vbNewLine & " UNION ALL " & vbNewLine
                    End If
                    SubSql = SubSql & " SELECT hcheopdata.* FROM " & DbDir & "." & tn2
                    SubSql = SubSql & " INNER JOIN hcheopdata "
                    SubSql = SubSql & " ON jy_jrauto = cd_jrauto AND jy_auto = cd_jyauto AND jy_ymd = cd_ymd AND jy_yscode = cd_yscode AND cd_index = 1 "
                    SubSql = SubSql & " WHERE jy_chart = '" & SqlStr(JrData.Chart, 0) & "' "
                    SubSql = SubSql & " AND jy_hcode = '03' "
                    SubSql = SubSql & " AND jy_mcode = '40' "
                    SubSql = SubSql & " AND jy_dc <> '1' "
                End If
                FromD = FromD.AddMonths(1)
            Loop While Format(FromD, "yyyyMM") <= Format(ToD, "yyyyMM")

            ' No monthly table in range means no query can be built, so the grid is left empty.
            If SubSql = "" Then Exit Sub
            ' WHERE 1=1 lets the search filter below always start with AND, in both modes.
            SQL = "SELECT * FROM (" & SubSql & ") tbl WHERE 1=1 "

        Else
            SQL = " SELECT * FROM hcheopdata "
            SQL = SQL & " WHERE cd_index = 0 "
            SQL = SQL & " AND cd_user = '" & SqlStr(_currentUser.ID, 0) & "' "
        End If
        If SearchValue <> "" Then
            ' Search item 1 matches the code exactly. Any other item matches part of the
            ' prescription name.
            If cmbSearchUser.SelectedIndex = 1 Then
                SQL = SQL & " AND cd_chcode = '" & SqlStr(SearchValue, 0) & "' "
            Else
                SQL = SQL & " AND cd_myung LIKE '%" & SqlStr(SearchValue, 0) & "%' "
            End If
        End If
        If History Then
            ' History is sorted by date so rows from the same day come together under one date
            ' header.
            SQL = SQL & " ORDER BY cd_ymd DESC "
        Else
            SQL = SQL & " ORDER BY cd_myung "
        End If

        Dim dt As DataTable = My_SELECT(DbConnection, SQL, WSREC.DBDir)
        If dt.Rows.Count > 0 Then
            Dim sView As SheetView = sprListUser.Sheets(0)
            Dim Row As Integer = -1
            Dim CheopYmd As String = ""
            ' The reader is late-bound through reflection. CheopDataReadFromDR turns each data row
            ' into a prescription record along with its herb list.
            Dim oCData As Object = DllReflection("cspEMRJiwon.dll", "clsEMRJiwon")

            For Each dr As DataRow In dt.Rows
                Dim hcdRecord As clsCalculateStructure.hCheopDataRecord = oCData.CheopDataReadFromDR(dr)
                If History Then
                    ' A date header row is added whenever the date changes. It spans all columns,
                    ' and Val plus the "0000-00-00" format turns "20240115" into "2024-01-15".
                    If CheopYmd = "" Or CheopYmd <> hcdRecord.Ymd Then
                        Row += 1
                        ' The sheet grows 100 rows at a time. The surplus is trimmed after the
                        ' loop.
                        If sView.RowCount <= Row Then
                            sView.RowCount += 100
                        End If
                        sView.Cells(Row, 0).Value = Format(Val(hcdRecord.Ymd), "0000-00-00")
                        sView.Cells(Row, 0).Locked = True
                        sView.Cells(Row, 0).Font = New Font("돋움", 10, FontStyle.Bold)
                        sView.Cells(Row, 0).ForeColor = Color.Brown
                        sView.AddSpanCell(Row, 0, 1, sView.ColumnCount)
                    End If
                    CheopYmd = hcdRecord.Ymd
                End If

                Row += 1
                If sView.RowCount <= Row Then
                    sView.RowCount += 100
                End If

                sNode_Create(sprListUser.Sheets(0), Row, 0, hcdRecord.chCode, "", PictureBox1.Image, PictureBox1.BackgroundImage, Nothing)
                ' The double-click handler reads the Tag in column 1. A whole prescription record
                ' here means the row loads that prescription.
                sView.Cells(Row, 1).Tag = hcdRecord
                sView.Cells(Row, sView.Columns("약제").Index).Value = hcdRecord.Myung
                sView.Cells(Row, sView.Columns("코드").Index).Value = hcdRecord.chCode

                For i As Integer = 0 To hcdRecord.cheopList.Count - 1
                    Dim lsRecord As clsCalculateStructure.hCheopDataListRecord = hcdRecord.cheopList.Item(i)
                    Row += 1
                    If sView.RowCount <= Row Then
                        sView.RowCount += 100
                    End If

                    sNode_SubCreate(sprListUser.Sheets(0), Row, 0, hcdRecord.chCode, "└", Color.Gray)
                    sView.Cells(Row, 1, Row, sView.ColumnCount - 1).ForeColor = Color.Blue
                    ' A herb row keeps its list record as the Tag, so a double-click adds only
                    ' this herb.
                    sView.Cells(Row, 1).Tag = lsRecord

                    CellX(sView, Row, "약제").Value = lsRecord.Yakjae
                    CellX(sView, Row, "용량").Value = lsRecord.Volumn & lsRecord.Danwi
                    CellX(sView, Row, "코드").Value = lsRecord.Code
                    CellX(sView, Row, "성분코드").Value = lsRecord.Sungbun
                Next

            Next
            sNode_HideMode(sprListUser, 0, 0, {0})
            ' Cuts the extra rows from the 100-row growth down to the last row that holds data.
            sView.RowCount = sView.GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1

            oCData = Nothing
            sView = Nothing

        End If
        dt = Nothing

    End Sub
#End Region
    ''' <summary>
    ''' Builds the base-prescription tree in sprList with three levels: a category header (Header
    ''' "2"), a prescription row (Header "1") and its herb rows (Header "0"). The gubun and the two
    ''' category combos filter the rows, and their "▒" placeholders mean no filter.
    ''' </summary>
    Private Sub ListLoad_Base(Optional SearchValue As String = "")

        Dim SQL As String
        Dim chGubun As String
        Dim Bunryu1 As String
        Dim Bunryu2 As String

        chGubun = Trim(cmbGubun.Text)
        If Microsoft.VisualBasic.Left(chGubun, 1) = "▒" Then chGubun = ""

        Bunryu1 = Trim(cmbBunryu1.Text)
        If Microsoft.VisualBasic.Left(Bunryu1, 1) = "▒" Then Bunryu1 = ""

        Bunryu2 = Trim(cmbBunryu2.Text)
        If Microsoft.VisualBasic.Left(Bunryu2, 1) = "▒" Then Bunryu2 = ""

        Dim ChCodes As String = ""

        sprList.Sheets(0).RowCount = 0

        If SearchValue <> "" Then
            ' Search item 2 searches by symptom. If no prescription has a matching symptom, the
            ' cleared grid stays empty.
            If cmbSearch.SelectedIndex = 2 Then

                ChCodes = Get_SymptomCodes(SearchValue) '증상으로 검색

                If ChCodes = "" Then Exit Sub
            End If
        End If

        ' The grouped subquery keeps one row per code and first category (and second category when
        ' one is chosen, so the filter below meets every match). Joining hcheoplist then yields one
        ' row per herb line, ordered by gubun, categories and code.
        SQL = " SELECT * FROM hcheop A, ( SELECT * FROM hcheopbunryu GROUP BY chb_chcode, chb_bunryu1" & IIf(Bunryu2 <> "", ", chb_bunryu2", "") & " ) B, hcheoplist C "
        SQL = SQL & " WHERE A.ch_code = B.chb_chcode AND A.ch_code = C.chl_chcode "
        If chGubun <> "" Then
            SQL = SQL & " AND ch_gubun = '" & SqlStr(chGubun, 0) & "' "
        End If
        If Bunryu1 <> "" Then
            SQL = SQL & " AND chb_bunryu1 = '" & SqlStr(Bunryu1, 0) & "' "
        End If

        If Bunryu2 <> "" Then
            SQL = SQL & " AND chb_bunryu2 = '" & SqlStr(Bunryu2, 0) & "' "
        End If

        If SearchValue <> "" Then
            Select Case cmbSearch.SelectedIndex
                ' Item 0, or no selection (-1), searches by part of the prescription name.
                Case Is <= 0  '처방명
                    SQL = SQL & " AND A.ch_myung LIKE '%" & SqlStr(SearchValue, 0) & "%' "
                Case 1  '코드
                    SQL = SQL & " AND A.ch_code = '" & SqlStr(SearchValue, 0) & "' "
            End Select
        End If
        If ChCodes <> "" Then
            ' ChCodes already holds the inner quotes, so wrapping it in (' ') gives a valid list
            ' such as ('A1','B2').
            SQL = SQL & " AND A.ch_code IN ('" & ChCodes & "') "
        End If
        SQL = SQL & " ORDER BY A.ch_gubun, B.chb_bunryu1, B.chb_bunryu2, A.ch_code "

        Dim dt As DataTable = My_SELECT(DbConnection, SQL, WSREC.DBDir)
        Dim sView As SheetView = sprList.Sheets(0)
        Dim I As Integer

        Dim cKey1 As String

        Dim cRows As Integer = dt.Rows.Count
        Dim SN As Integer = -1
        Dim cntCheopBunryu As Integer = 0
        ' "^" is a sentinel that matches no category, so the first row always opens a category
        ' header.
        Dim cY1 As String = "^"
        Dim sBunryu As String = "^"
        Dim cY2 As String = "^"

        For Each dr As DataRow In dt.Rows
            Dim chCode As String = dr("ch_code")
            Dim chHanja As String = Trim(dr("ch_hanja") & "")
            Dim chChamgo As String = Trim(dr("ch_chamgo") & "")
            Dim chMyung As String = Trim(dr("ch_myung") & "")
            Dim chlYakje As String = dr("chl_yakje")
            Dim chlYakjecode As String = Trim(dr("chl_yakjecode") & "")
            Dim chlVolumn As Double = dr("chl_volumn")
            Dim chlDanwi As String = Trim(dr("chl_danwi") & "")

            Bunryu1 = Trim(dr("chb_bunryu1") & "")

            chGubun = dr("ch_gubun")

            ' Rows arrive sorted by category, so a change of category opens a new header. An empty
            ' category is shown as "미등록". Setting cY1 to "" makes sure the next prescription row
            ' is opened under the new header.
            If sBunryu <> Bunryu1 Then
                SN += 1
                If sView.RowCount <= SN Then
                    sView.RowCount += 100
                End If
                sNode_Create(sprList.Sheets(0), SN, 0, Bunryu1, "", PictureBox1.Image, PictureBox1.BackgroundImage, Nothing)

                sView.Cells(SN, 1).Value = IIf(Bunryu1 = "", "미등록", Bunryu1)
                sView.Cells(SN, 0, SN, sView.ColumnCount - 1).BackColor = Color.FromArgb(225, 225, 255)
                sView.Cells(SN, 1).Locked = True
                sView.AddSpanCell(SN, 1, 1, sView.ColumnCount - 1)
                sView.Cells(SN, sView.Columns("Header").Index).Value = "2"
                sBunryu = Bunryu1
                cY1 = ""
                cntCheopBunryu += 1
            End If

            ' The prescription key joins gubun, category, name and code. The same prescription is
            ' split into separate rows when it appears under another gubun or category.
            cKey1 = chGubun & Bunryu1 & chMyung & chCode
            If cY1 <> cKey1 Then
                SN += 1
                If sView.RowCount <= SN Then
                    sView.RowCount += 100
                End If
                sNode_SubCreate(sprList.Sheets(0), SN, 0, Bunryu1, "…", Color.Gray)
                sNode_Create(sprList.Sheets(0), SN, 1, cKey1, "", PictureBox1.Image, PictureBox1.BackgroundImage, Nothing)

                sView.Cells(SN, sView.Columns("약제").Index).Value = chMyung
                sView.Cells(SN, sView.Columns("참고문헌").Index).Value = chGubun
                sView.Cells(SN, sView.Columns("Gubun").Index).Value = chGubun
                sView.Cells(SN, sView.Columns("chCode").Index).Value = chCode
                sView.Cells(SN, sView.Columns("분류1").Index).Value = Bunryu1
                sView.Cells(SN, sView.Columns("Header").Index).Value = "1"
                sView.Cells(SN, sView.Columns("한자").Index).Value = chHanja
                sView.Cells(SN, sView.Columns("참고사항").Index).Value = chChamgo


                cY1 = cKey1
                cY2 = ""
            End If

            ' Clearing cY2 for each new prescription makes its first herb always appear. A herb
            ' that repeats the herb just before it is shown only once.
            If cY2 = "" Or cY2 <> chlYakje Then
                SN += 1
                If sView.RowCount <= SN Then
                    sView.RowCount += 100
                End If
                sNode_SubCreate(sprList.Sheets(0), SN, 1, cKey1, "", Nothing)
                sView.Cells(SN, 2, SN, sView.ColumnCount - 1).ForeColor = Color.Blue
                sView.Cells(SN, sView.Columns("약제").Index).Value = chlYakje
                ' On herb rows the 참고문헌 column shows amount and unit together: 4 and "g" give
                ' "4g". The raw values also go to the hidden Volumn and Danwi columns.
                sView.Cells(SN, sView.Columns("참고문헌").Index).Value = chlVolumn & chlDanwi
                sView.Cells(SN, sView.Columns("약제코드").Index).Value = chlYakjecode

                sView.Cells(SN, sView.Columns("Gubun").Index).Value = chGubun
                sView.Cells(SN, sView.Columns("chCode").Index).Value = chCode
                sView.Cells(SN, sView.Columns("분류1").Index).Value = Bunryu1

                sView.Cells(SN, sView.Columns("Volumn").Index).Value = chlVolumn

                sView.Cells(SN, sView.Columns("Danwi").Index).Value = chlDanwi

                sView.Cells(SN, sView.Columns("Header").Index).Value = "0"
                cY2 = chlYakje
            End If
            I += 1
            ' The progress bar follows rows read: row 5 of 20 shows 25. With no rows the loop
            ' never runs, so there is no division by zero.
            Bar.Value = Int(I / cRows * 100)

        Next
        sView.RowCount = sView.GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1

        ' Different node columns go to sNode_HideMode when the result has more than one category
        ' and no search text.
        If cntCheopBunryu > 1 And SearchValue = "" Then
            sNode_HideMode(sprList, 0, 0, {0, 1})
        Else
            sNode_HideMode(sprList, 0, 0, {1})
        End If

        sView = Nothing
        dt = Nothing
    End Sub

    ''' <summary>
    ''' Returns the codes of prescriptions whose symptom text contains SearchValue, each escaped and
    ''' joined by "','". Codes A1 and B2 give "A1','B2", and no match gives "". The caller adds the
    ''' outer quotes and parentheses.
    ''' </summary>
    Private Function Get_SymptomCodes(SearchValue As String) As String

        If SearchValue = "" Then
            Return ""
        End If

        Dim tmp As New List(Of String)

        Dim sql As String = " SELECT chs_chcode FROM hcheopsymptom WHERE chs_symptom LIKE '%" & SqlStr(SearchValue, 0) & "%' "
        Dim dt As DataTable = My_SELECT(DbConnection, sql, WSREC.DBDir)
        If dt.Rows.Count > 0 Then
            For Each dr As DataRow In dt.Rows
                tmp.Add(SqlStr(dr("chs_chcode"), 0))
            Next
        End If
        dt = Nothing

        Dim rtnV As String = Join(tmp.ToArray, "','")
        Return rtnV

    End Function

    ''' <summary>
    ''' Lists every herb with hyj_gubun '0' by name. The row count is set once from the result, so
    ''' no growth or trimming is needed.
    ''' </summary>
    Private Sub ListLoad_Yakjae(Optional SearchValue As String = "")

        sprYakjae.Sheets(0).RowCount = 0

        Dim sql As String = " SELECT * FROM hyakjae 
      WHERE hyj_gubun = '0'
      ORDER BY hyj_myung ASC "
        Dim dt As DataTable = My_SELECT(DbConnection, sql, WSREC.DBDir)
        If dt.Rows.Count > 0 Then
            Dim sView As SheetView = sprYakjae.Sheets(0)
            sView.RowCount = dt.Rows.Count
            Dim row As Integer
            For Each dr As DataRow In dt.Rows
                CellX(sView, row, "약제").Value = Trim(dr("hyj_myung") & "")
                CellX(sView, row, "코드").Value = Trim(dr("hyj_code") & "")
                CellX(sView, row, "성분코드").Value = Trim(dr("hyj_sungbun") & "")
                row += 1
            Next

            sView = Nothing
        End If
        dt = Nothing

    End Sub

    Private Sub txtSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSearch.KeyDown
        ' Enter reloads the current tab with the trimmed text. An empty box reloads it without a
        ' filter.
        If e.KeyCode = Keys.Enter Then
            Dim TextValue As String = Trim(txtSearch.Text)
            ListLoad(TextValue)
        End If
    End Sub


    Private Sub sprListUser_CellDoubleClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprListUser.CellDoubleClick

        ' Ignores header clicks and the tree column 0, which holds the expand/collapse nodes.
        If e.ColumnHeader = True Or e.Row < 0 Or e.Column = 0 Then Exit Sub

        With sprListUser.Sheets(0)

            If TypeOf .Cells(e.Row, 1).Tag Is clsCalculateStructure.hCheopDataRecord Then
                ' When the first tab is selected, the user must confirm before a past prescription
                ' is repeated.
                If tabList.SelectedTabIndex = 0 Then
                    If MsgBox("과거력을 반복하시겠습니까?", MsgBoxStyle.YesNo, "예 시 회 사 (주)") = MsgBoxResult.No Then Exit Sub
                End If
                Dim hRecord As clsCalculateStructure.hCheopDataRecord = .Cells(e.Row, 1).Tag
                ' Auto and Status are set to 0 and "0" on the record. The form is cleared before
                ' DataSetting fills it with this record.
                hRecord.Auto = 0
                hRecord.Status = "0"
                Clear(True)
                DataSetting(hRecord, False)

            ElseIf TypeOf .Cells(e.Row, 1).Tag Is clsCalculateStructure.hCheopDataListRecord Then
                Dim hRecord As clsCalculateStructure.hCheopDataListRecord = .Cells(e.Row, 1).Tag
                ' Adds this single herb to the current prescription, then GetAmount runs again so
                ' the amounts include it.
                YakjeADD(hRecord.Yakjae, hRecord.Code, hRecord.Volumn, True, hRecord.Sungbun)
                GetAmount()
            End If
        End With
    End Sub

End Class
