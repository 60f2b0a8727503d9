' Fills the form's two lookup grids from database queries: bundle codes go into sprSeek1's 묶음별
' sheet, and drug codes go into sprSeek2's 분류별 sheet. Each display routine builds a SQL string
' from the current screen state and shared settings such as Public_Main, WSREC and _drugTable,
' runs it through My_SELECT, and writes one grid row per result row. sprSeek1_CellClick is the
' entry point that turns a click on a category, diagnosis or bundle row into one of these
' refreshes. BtnAndOrQuery supplies the name filter used by both drug searches.
Imports cspModCommon
Imports cspModComSpread

Partial Public Class frmCodeSearch
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Lists bundle codes for the 묶음별 sheet. The Hanbang flag chooses between the h-prefixed and
    ''' plain table sets. VB names are case-insensitive, so MCTABLE and KTTABLE below refer to
    ''' McTableName and KtTableName.
    ''' </summary>
    Private Sub mcDisplay(ByVal mGubun As Search, ByVal jCode As String, ByVal Code As String, Optional ByVal Jinchal As String = "", Optional ByVal lGroup As String = "", Optional ByVal mGroup As String = "", Optional ByVal sGroup As String = "")
        Dim i As Integer
        Dim SQL As String = ""
        Dim DtTempX As DataTable
        Dim IsHanbang As Boolean = Public_Main.Hanbang
        Dim YjTableName As String = If(IsHanbang, "hyj", "yj")
        Dim KtTableName As String = If(IsHanbang, "hkt", "kt")
        Dim McTableName As String = If(IsHanbang, "hmc", "mc")

        Dim MCETABLE As String = If(IsHanbang, "hmce", "mce")
        ' The sheet is emptied before the query runs, so a query that returns no rows leaves the
        ' grid blank without needing an Else branch.
        sprSeek1.Sheets("묶음별").RowCount = 0
        jCode = SqlText(jCode)
        Jinchal = SqlText(Jinchal)
        lGroup = SqlText(lGroup)
        mGroup = SqlText(mGroup)
        sGroup = SqlText(sGroup)

        SQL = " SELECT DISTINCT mc_code, mc_myung, mc_hmcode, mc_bu, LEFT(kt_kita,2) AS bcode, mc_chk"
        SQL = SQL & " FROM " & MCTABLE & ", " & KTTABLE
        SQL = SQL & " WHERE kt_code LIKE '19%' "
        ' Joins each bundle to kt rows whose code starts with 19, matching mc_hmcode to the 3rd
        ' and 4th characters. For example, kt_code '1903' pairs with mc_hmcode '03'.
        SQL = SQL & " AND mc_hmcode = MID(kt_code,3,2) "
        ' A jCode of "00" or blank means all departments; any other value must equal the first two
        ' characters of mc_hmcode.
        If Trim(jCode) <> "" And Trim(jCode) <> "00" Then
            SQL = SQL & " AND left(mc_hmcode,2) = '" & jCode & "' "
        End If


        If Trim(Jinchal) <> "" Then
            SQL = SQL & "  AND mc_jinchal = '" & Jinchal & "' "
        Else
            '/// 외과 및 정형외과의원 경우 진료실 필터 안거는게아니라 안보이는거임
            If UCase(PatientSetupRecords(CInt(Public_Main.JR.Saup)).kSetup10) = "M" And UCase(WSREC.Setup94) = "Y" Or UCase(Mid(WSREC.Setup41, 5, 1)) = "Y" Then
                ' VB evaluates And before Or here, so this filter applies when kSetup10 is M and
                ' Setup94 is Y, or whenever the 5th character of Setup41 is Y. In either case only
                ' bundles with no room, 00 or 99 are kept.
                SQL = SQL & "  AND ( mc_jinchal = '' OR mc_jinchal = '00' OR mc_jinchal = '99' )  "
            End If
        End If
        ' Keeps bundles with no mc_jungji, or with a mc_jungji string that sorts after JR.Ymd.
        SQL = SQL & "  AND ( mc_jungji = '' OR mc_jungji > '" & Public_Main.JR.Ymd & "' ) "

        ''---> 2017.11.24 : 타부서도 추가사용가능
        If Trim(Public_Main.JR.Weibgu) = "2" Then
            SQL = SQL & "  AND mc_hmcode <> '97' "
        End If
        ''<---

        If Trim(lGroup) <> "" Then
            SQL = SQL & "  AND mc_lgroup = '" & lGroup & "' "
        End If
        If Trim(mGroup) <> "" Then
            SQL = SQL & "  AND mc_mgroup = '" & mGroup & "' "
        End If
        If Trim(sGroup) <> "" Then
            SQL = SQL & "  AND mc_sgroup = '" & sGroup & "' "
        End If
        Select Case mGubun
            Case Search.코드
                If Trim(Code) <> "" Then
                    ' Code search is a "start from" search: typing A10 lists A10 and every later
                    ' code in ascending order, not only exact matches.
                    SQL = SQL & " AND mc_code >= '" & SqlText(Code) & "' "
                End If
                SQL = SQL & "ORDER BY mc_code ASC "

            Case Search.명칭
                If Trim(Code) <> "" Then
                    SQL = SQL & "  AND mc_myung like '%" & SqlText(Code) & "%' "
                End If
                ' Rows whose name begins with the search text sort first (rank 0), then the rows
                ' that only contain it (rank 1), each group by name. For example, 감기약 comes before
                ' 종합감기. With blank text every name matches the prefix, so the list is simply
                ' ordered by name.
                SQL = SQL & String.Format("ORDER BY CASE WHEN mc_myung LIKE '{0}%' THEN 0 ELSE 1 END, mc_myung ", SqlText(Code))
            Case Search.약수가코드, Search.약수가명칭

                ' Both 약수가 modes rebuild the SQL from scratch, adding joins through mce to the
                ' drug table. Only the department and mc_jungji filters are re-added; the room and
                ' group filters set above do not apply in these modes.
                SQL = " SELECT DISTINCT mc_code, mc_myung, mc_hmcode, mc_bu, LEFT(kt_kita,2) AS bcode, mc_chk"
                SQL = SQL & " FROM " & McTableName & ", " & KtTableName & ", " & MCETABLE & ", " & YjTableName
                SQL = SQL & " WHERE LEFT(kt_code,2) = '19' "
                SQL = SQL & " AND mc_hmcode = MID(kt_code, 3, 2) "
                SQL = SQL & " AND mc_code = mce_code "
                SQL = SQL & " AND mce_yscode = ys_code "
                If Trim(jCode) <> "" And Trim(jCode) <> "00" Then
                    SQL = SQL & "  AND left(mc_hmcode,2) = '" & jCode & "' "
                End If
                SQL = SQL & " AND ( mc_jungji = '' OR mc_jungji > '" & Public_Main.JR.Ymd & "' ) "
                ' If Code is blank in these modes, no extra filter and no ORDER BY are added.
                If Trim(Code) <> "" Then
                    Select Case mGubun
                        Case Search.약수가코드
                            ' The code is passed through NumFormat before the exact comparison
                            ' with mce_yscode.
                            Code = NumFormat(Code)
                            SQL = SQL & " AND mce_yscode = '" & SqlText(Code) & "' "
                            SQL = SQL & " ORDER BY mce_yscode "
                        Case Search.약수가명칭
                            SQL = SQL & " AND jk_kormyung LIKE '%" & SqlText(Code) & "%' "
                            SQL = SQL & " ORDER BY jk_kormyung "
                    End Select
                End If
        End Select

        DtTempX = My_SELECT(DbConnection, SQL, WSREC.DBDir)

        If DtTempX.Rows.Count > 0 Then
            With sprSeek1.Sheets("묶음별")
                .RowCount = DtTempX.Rows.Count

                ' The colour selector is looked up by table name, then called per row with the
                ' bundle code and UserId to set that row's back colour.
                Dim colorSelector As cspModCommon.IColorSelector = cspModCommon.CodeColorRepository.GetColorSelector(MCTABLE)

                For Each row As DataRow In DtTempX.Rows
                    ' Appending "" turns a DBNull column into an empty string before Trim. i
                    ' starts at 0 and follows the DataTable row order.
                    Dim mcCode As String = Trim(row("mc_code") & "")
                    .Cells(i, .Columns("묶음코드").Index).Value = mcCode
                    .Cells(i, .Columns("명칭").Index).Value = Trim(row("mc_myung") & "")
                    .Cells(i, .Columns("부서").Index).Value = Trim(row("mc_hmcode") & "")
                    .Cells(i, .Columns("풀림여부").Index).Value = Trim(row("mc_chk") & "")
                    .Rows(i).BackColor = colorSelector(mcCode, UserId)
                    i += 1
                Next

            End With
        End If

        DtTempX = Nothing


    End Sub

    ''' <summary>
    ''' Lists drugs from _drugTable into sprSeek2's 분류별 sheet. sGubun selects the search column and
    ''' ordering. Code, lClass and mClass narrow by classification only when both Code and lClass
    ''' are non-blank.
    ''' </summary>
    Private Sub NewBunryuDisPlay(ByVal sGubun As String, _
                            ByVal Code As String, _
                            Optional ByVal lClass As String = "", _
                            Optional ByVal mClass As String = "", _
                            Optional ByVal SearchStr As String = "")
        Dim Sql As String
        Dim DtTempX As DataTable
        Dim i As Integer
        Dim sNow As String = Format(Public_Main.Schedule, "yyyyMMdd")
        Dim Jinchal As String = Public_Main.com_Jinchal.SelectedValue

        ' The base query keeps drugs that are not stopped as of the Schedule date, that belong to
        ' the currently selected room or to no room, and whose code does not start with ZZZ.
        Sql = String.Format(" SELECT * FROM {0}  
               WHERE  ( ys_jungji > '{1}' OR ys_jungji = '' ) 
               AND ( ys_jinchal = '{2}' OR ys_jinchal = '' ) 
               AND LEFT(ys_code, 3) <> 'ZZZ' ", _drugTable, sNow, SqlText(Jinchal))
        Code = SqlText(Code)
        lClass = SqlText(lClass)
        mClass = SqlText(mClass)


        If sGubun = "분류" Then
            If Trim(Code) <> "" And Trim(lClass) <> "" Then
                ' An lClass of "00" switches to a different scheme: ys_hcode 03 or 04 with
                ' ys_bunryu equal to Code. Otherwise the large and medium classes are used, and
                ' Code becomes the small class only for the yj table and only when it is not "00".
                If Trim(lClass) = "00" Then
                    Sql = Sql & String.Format(" AND ys_hcode IN ( '03', '04' ) AND ys_bunryu = '{0}' ", Code)
                Else
                    Sql = Sql & String.Format(" AND ys_lclass = '{0}' ", lClass)
                    If Trim(mClass) <> "" Then
                        Sql = Sql & String.Format(" AND ys_mclass = '{0}' ", mClass)
                    End If
                    If _drugTable = "yj" Then
                        If Trim(Code) <> "00" Then
                            Sql = Sql & String.Format(" AND ys_sclass = '{0}' ", Code)
                        End If
                    End If
                End If
            End If
            Sql = Sql & " ORDER BY ys_code ASC "
        ElseIf sGubun = "명칭" Then
            If Trim(SearchStr) <> "" Then
                ' The name search uses the English name column when chk_Engmyung is checked, but
                ' the results are still ordered by the Korean name.
                Sql = Sql & BtnAndOrQuery(IIf(chk_Engmyung.Checked, "jk_engmyung", "jk_kormyung"), SearchStr)
            End If
            If Trim(Code) <> "" And Trim(lClass) <> "" Then
                If Trim(lClass) = "00" Then
                    Sql = Sql & String.Format(" AND ys_hcode IN ( '03', '04' ) AND ys_bunryu = '{0}' ", Code)
                Else
                    Sql = Sql & String.Format(" AND ys_lclass = '{0}' ", lClass)
                    If Trim(mClass) <> "" Then
                        Sql = Sql & String.Format(" AND ys_mclass = '{0}' ", mClass)
                    End If
                    If _drugTable = "yj" Then
                        If Trim(Code) <> "00" Then
                            Sql = Sql & String.Format(" AND ys_sclass = '{0}' ", Code)
                        End If
                    End If
                End If
            End If
            Sql = Sql & " ORDER BY jk_kormyung ASC "
        ElseIf sGubun = "코드" Then
            If Trim(SearchStr) <> "" Then
                Sql = Sql & String.Format(" AND ys_code like '%{0}%' ", SqlText(SearchStr))
            End If
            If Trim(Code) <> "" And Trim(lClass) <> "" Then
                If Trim(lClass) = "00" Then
                    Sql = Sql & String.Format(" AND ys_hcode IN ( '03', '04' ) AND ys_bunryu = '{0}' ", Code)
                Else
                    Sql = Sql & String.Format(" AND ys_lclass = '{0}' ", lClass)
                    If Trim(mClass) <> "" Then
                        Sql = Sql & String.Format(" AND ys_mclass = '{0}' ", mClass)
                    End If
                    If _drugTable = "yj" Then
                        If Trim(Code) <> "00" Then
                            Sql = Sql & String.Format(" AND ys_sclass = '{0}' ", Code)
                        End If
                    End If
                End If
            End If
            Sql = Sql & " ORDER BY ys_code ASC "
        ElseIf sGubun = "전산코드" Then
            If Trim(SearchStr) <> "" Then
                ' 전산코드 matches jk_ycode by substring. An sGubun outside the four handled values
                ' runs the base query with no ORDER BY.
                Sql = Sql & String.Format(" AND jk_ycode like '%{0}%' ", SqlText(SearchStr))
            End If
            If Trim(Code) <> "" And Trim(lClass) <> "" Then
                If Trim(lClass) = "00" Then
                    Sql = Sql & String.Format(" AND ys_hcode IN ( '03', '04' ) AND ys_bunryu = '{0}' ", Code)
                Else
                    Sql = Sql & String.Format(" AND ys_lclass = '{0}' ", lClass)
                    If Trim(mClass) <> "" Then
                        Sql = Sql & String.Format(" AND ys_mclass = '{0}' ", mClass)
                    End If
                    If _drugTable = "yj" Then
                        If Trim(Code) <> "00" Then
                            Sql = Sql & String.Format(" AND ys_sclass = '{0}' ", Code)
                        End If
                    End If
                End If
            End If
            Sql = Sql & " ORDER BY jk_ycode ASC "
        End If
        DtTempX = My_SELECT(DbConnection, Sql, WSREC.DBDir)

        If DtTempX.Rows.Count > 0 Then
            With sprSeek2.Sheets("분류별")
                .RowCount = DtTempX.Rows.Count

                For Each row As DataRow In DtTempX.Rows
                    BunryuSpreadDisp(i, row)
                    ' Every listed row gets the tag "3/ED" on its first cell. YsColorSet runs
                    ' after the grid is filled, including when it is empty.
                    .Cells(i, 0).Tag = CStr(3) & "/ED"
                    i += 1
                Next

            End With
        Else
            sprSeek2.Sheets("분류별").RowCount = 0
        End If
        DtTempX = Nothing
        YsColorSet()
    End Sub

    Private Sub sprSeek1_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprSeek1.CellClick
        ' Clicks with a negative row are ignored before any header or button handling. A left
        ' click on a column header sorts the grid instead of loading data.
        If e.Row < 0 Then Exit Sub
        If (e.ColumnHeader) And e.Button = System.Windows.Forms.MouseButtons.Left Then
            modComSpread.SpreadSort(sprSeek1, e)
            Exit Sub
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' The right-click popup opens only in programs whose name ends in 진료실 and only on the
            ' 묶음별 list. The clicked cell is made active first, so the popup commands act on that
            ' row. Save and delete are enabled exclusively, depending on opt_jSang1.
            If Strings.Right(Public_Main.PGNAME, 3) = "진료실" Then
                If fGubun = "묶음별" Then
                    ''/// 의사 진료실 묶음 조정시 우측마우스클릭
                    sprSeek1.Sheets("묶음별").SetActiveCell(e.Row, e.Column)
                    bBtn진료실묶음저장.Enabled = opt_jSang1.Checked
                    bBtn진료실묶음삭제.Enabled = Not opt_jSang1.Checked
                    SetEditMcCodeColor()
                    popMc.ShowPopup(Cursor.Position)
                    Exit Sub
                End If
            End If
        Else
            ' Any non-right click loads data for the clicked row according to the current list
            ' kind in fGubun.
            Select Case fGubun
                Case "분류별"

                    Dim Sheet As FarPoint.Win.Spread.SheetView = sprSeek1.Sheets("분류별")
                    Dim Gubun As String = CStr(CellX(Sheet, e.Row, "분류").Value)
                    Dim F_Str As String = Trim(CellX(Sheet, e.Row, "대분류").Value)
                    Dim L_Str As String = Trim(CellX(Sheet, e.Row, "중분류").Value)
                    ' The row's 분류 value is passed as Code and 대분류 as lClass. A 대분류 of "00"
                    ' therefore selects the ys_hcode/ys_bunryu filter in NewBunryuDisPlay.
                    NewBunryuDisPlay("분류", Gubun, F_Str, L_Str, "")
                Case "상병별"
                    With sprSeek1.Sheets("상병별")
                        Dim PClass As String = Trim(.Cells(e.Row, .Columns("항").Index).Value)
                        Dim FromStr As String = Trim(.Cells(e.Row, .Columns("시작").Index).Value)
                        Dim Tostr As String = Trim(.Cells(e.Row, .Columns("종료").Index).Value)
                        ' A 항 value of "00" skips the code range query, but the search boxes are
                        ' still cleared and SetCmbSeek still runs.
                        If PClass <> "00" Then codeQuery("코드", FromStr, False, FromStr, Tostr, "")

                        txtSeek2.Text = ""
                        txtSeek2_2.Text = ""
                        SetCmbSeek()
                    End With
                Case "묶음별"
                    Dim Code As String
                    Dim Dept As String
                    With sprSeek1.Sheets("묶음별")
                        Code = Trim(.Cells(e.Row, .Columns("묶음코드").Index).Value)
                        Dept = Trim(.Cells(e.Row, .Columns("부서").Index).Value)
                    End With
                    ' Rows with a blank bundle code are ignored.
                    If Code <> "" Then
                        mcClick(Code, Dept)
                    End If
            End Select
        End If

    End Sub
    ''' <summary>
    ''' Builds a parenthesised LIKE clause that starts with AND, from search text split on "|". The
    ''' first term is always used. A second term is joined with btnAndOR's caption only when the
    ''' AND/OR panel is visible and there are exactly two parts. For example, with OR shown,
    ''' "asp|tab" becomes " AND (f LIKE '%asp%' OR f LIKE '%tab%' )"; with three parts only the
    ''' first is used.
    ''' </summary>
    Private Function BtnAndOrQuery(ByVal Field As String, ByVal Value As String) As String

        Dim DtSplit As String() = Split(Value, "|")
        Dim Str As String
        Str = " AND (" & Field & " LIKE '%" & SqlText(Trim(DtSplit(0))) & "%' "
        If pnlSeek2AndOr.Visible Then
            If DtSplit.Length = 2 Then
                Str = Str & btnAndOR.Text & " " & Field & " LIKE '%" & SqlText(Trim(DtSplit(1))) & "%' "
            End If
        End If

        BtnAndOrQuery = Str & " ) "
    End Function

    ''' <summary>
    ''' Lists drugs in _drugTable that have a matching YsTable row with the given ys_sungbun, using
    ''' the same stop-date, room and ZZZ filters as NewBunryuDisPlay. No ORDER BY is added, so row
    ''' order is whatever the database returns.
    ''' </summary>
    Private Sub SungBun_YsDisplay(ByVal SungCode As String, Optional ByVal SearchStr As String = "")
        Dim Sql As String
        Dim DtTempX As DataTable
        Dim i As Integer

        Dim sNow As String = Format(Public_Main.Schedule, "yyyyMMdd")
        Dim Jinchal As String = Public_Main.com_Jinchal.SelectedValue
        ' Only the text before the first "|" is used for the exact code and 전산코드 matches. The name
        ' search receives the full string so BtnAndOrQuery can apply both terms.
        Dim ForSearchStr As String = SqlText(Trim(Split(SearchStr, "|")(0)))

        sprSeek2.Sheets("분류별").RowCount = 0

        Sql = " SELECT * FROM " & _drugTable & " a "
        Sql = Sql & " INNER JOIN " & YsTable & " b "
        Sql = Sql & " ON a.ys_code = b.ys_code AND b.ys_sungbun = '" & SqlText(SungCode) & "' "
        Sql = Sql & " WHERE (a.ys_jungji > '" & sNow & "' OR a.ys_jungji = '') "
        Sql = Sql & " AND (a.ys_jinchal = '" & SqlText(Jinchal) & "' OR a.ys_jinchal = '') "
        Sql = Sql & " AND LEFT(a.ys_code, 3) <> 'ZZZ' "
        If SearchStr <> "" Then
            ' A cmbSeek2 index outside 0 to 2 adds no search filter, even when SearchStr is set.
            Select Case cmbSeek2.SelectedIndex
                Case 0
                    Sql = Sql & " AND a.ys_code = '" & ForSearchStr & "' "
                Case 1
                    Sql = Sql & " AND a.jk_ycode = '" & ForSearchStr & "' "
                Case 2
                    Sql = Sql & BtnAndOrQuery("a.jk_kormyung", SearchStr)
            End Select
        End If
        DtTempX = My_SELECT(DbConnection, Sql, WSREC.DBDir)
        If DtTempX.Rows.Count > 0 Then
            With sprSeek2.Sheets("분류별")
                .RowCount = DtTempX.Rows.Count
                For Each row As DataRow In DtTempX.Rows
                    BunryuSpreadDisp(i, row)
                    .Cells(i, 0).Tag = CStr(3) & "/ED"
                    i += 1
                Next
            End With
        End If
        DtTempX = Nothing
        YsColorSet()

    End Sub

End Class
