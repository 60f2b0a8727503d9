' Runs the code searches for this form and handles its search controls, grid double-clicks and
' row-to-model conversions. Pressing Enter in a search box branches on fGubun: "상병별" searches go
' through codeQuery, which builds one SQL string from the checkboxes, options and typed terms,
' runs it with My_SELECT and writes rows into the "상병별" sheet of sprSeek2. Each of those rows
' keeps a CallVariableModel in its first cell's Tag, and GetCallVariableModel_Seek2 later reads it
' back. fGubun is shared state that picks both the sheet and the column layout used when reading
' rows.
Imports cspModCommon.modCommon
Imports cspModComSpread.modComSpread
Imports FarPoint.Win.Spread

Partial Public Class frmCodeSearch
    Inherits DevComponents.DotNetBar.OfficeForm

    Private Function EscapeSqlLiteral(value As String) As String
        ' Each backslash becomes two and each single quote becomes two, so O'K\1 turns into
        ' O''K\\1 and stays inside one quoted SQL literal.
        Return Replace(Replace(value, "\", "\\"), "'", "''")
    End Function

    ''' <summary>
    ''' Code may hold two terms as "first|second", and the second term is joined with the btnAndOR
    ''' text. PageDown appends to the rows already shown. A start and end code together bound the
    ''' search and remove the row limit.
    ''' </summary>
    Private Sub codeQuery(sGubun As String, Code As String, Optional PageDown As Boolean = False, Optional sskCode As String = "", Optional eSkCode As String = "", Optional inCode As String = "")
        ' Only the "코드" case sets this back to True, so every other search path leaves it False.
        canTopChange = False
        ' A blank search returns before the sheet is cleared, so the rows already shown stay in
        ' place.
        If Trim(Code) = "" Then
            Exit Sub
        End If

        ' When paging, the existing rows are kept and new rows are appended from the current
        ' RowCount onward.
        If PageDown = False Then
            sprSeek2.Sheets("상병별").RowCount = 0
        End If

        ' Ret is True only when both range bounds are given. It controls whether LIMIT 500 is
        ' appended further down.
        Dim Ret As Boolean = IIf(sskCode <> "" AndAlso eSkCode <> "", True, False)

        Dim rsData As DataTable
        Dim sCode As String = ""
        Dim sCode2 As String = ""
        Dim sKwamok As String = ""
        Dim jChk As String = ""

        Dim pr_code As String = ""
        '총계 진찰만------------------------------------
        jChk = Public_Main.com_Jinchal.SelectedValue

        Dim opt_jSang As Boolean = opt_jSang2.Checked

        ' The first "|" segment, trimmed, is the code or subject term; for example "A00.1|cold"
        ' gives "A00.1".
        Dim sTmpSkCode As String = Trim(Split(Code, "|")(0))

        Dim sYmd As String = Public_Main.JR.Ymd
        Dim skYmd As String = If(opt_jSang, "skn_ymd", "sk_ymd")

        ' English columns are searched when the checkbox is ticked or the search type itself is
        ' "영문명칭".
        Dim SEARCH_COLUMN = If(chk_Engmyung.Checked _
                Or sGubun = "영문명칭", "engmyung", "kormyung")

        Dim SrchArr() As String = Split(Code, "|")

        ' The extra condition is built only when there are exactly two segments. For "abc|def"
        ' with the AND/OR button showing AND, it becomes " AND sk_kormyung LIKE '%def%'".
        Dim tmpMyung As String = If(SrchArr.Length() = 2,
            $" {btnAndOR.Text} sk_{SEARCH_COLUMN} LIKE '%{EscapeSqlLiteral(SrchArr(1))}%'", "")

        Dim tmpEngMyung As String = If(SrchArr.Length() = 2,
            $" {btnAndOR.Text} skn_{SEARCH_COLUMN} LIKE '%{EscapeSqlLiteral(SrchArr(1))}%'", "")

        ' The string returned by chekDBEogMedi is appended to the WHERE clause in the name-search
        ' cases.
        Dim listDelegate As New ResultProvider(Of String)(AddressOf chekDBEogMedi)

        ' This mode joins SKQTABLE to sknames and keeps names valid on or before sYmd for the
        ' selected jinchal value.
        If opt_jSang Then
            '병명별 중
            sCode = String.Format(" SELECT sk_code, skn_kormyung AS sk_kormyung, skn_engmyung AS sk_engmyung, sk_kwamok, skn_ilyun  
                              FROM {0}, sknames 
                              WHERE sk_code = skn_code 
                                AND skn_ymd <= '", SKQTABLE) & sYmd & "' 
                                AND sk_jinchal = '" & jChk & "' "


        Else
            ' The two-character suffix matches both "명칭" and "영문명칭".
            If Strings.Right(sGubun, 2) = "명칭" Then

                Dim addCodeArr As New List(Of String)

                ' The first pass collects every code whose name matches in either SKTABLE or
                ' sknames. UNION ALL can repeat a code, and DISTINCT collapses the repeats.
                sCode = String.Format(" 
                SELECT DISTINCT sk_code FROM 
                (
                    SELECT sk_code FROM {0} 
                    WHERE (sk_{1} LIKE '%{2}%' {3}) 
                    UNION ALL
                    SELECT skn_code FROM sknames 
                    WHERE (skn_{4} LIKE '%{5}%' {6})
                ) tbl ", SKTABLE, SEARCH_COLUMN, EscapeSqlLiteral(SrchArr(0)), tmpMyung,
                    SEARCH_COLUMN, EscapeSqlLiteral(SrchArr(0)), tmpEngMyung)

                rsData = My_SELECT(DbConnection, sCode, WSREC.DBDir)
                If rsData.Rows.Count > 0 Then
                    For Each _dr As DataRow In rsData.Rows
                        addCodeArr.Add(Trim(_dr("sk_code") & ""))
                    Next
                End If
                rsData.Dispose()

                ' The second pass takes, for each collected code, only its SKTABLE row with the
                ' latest sk_ymd not after sYmd (subquery c). Codes A00 and B01 produce IN
                ' ('A00','B01').
                sCode = String.Format(" SELECT sk_code, skn_kormyung AS sk_kormyung, skn_engmyung AS sk_engmyung, sk_kwamok, sk_imperfect, skn_ilyun
                        FROM {0} a
                        INNER JOIN sknames b
                          ON a.sk_code = b.skn_code AND b.skn_ymd <= '{1}'
                        INNER JOIN (SELECT sk_code skcode, MAX(sk_ymd) maxymd FROM {2} WHERE sk_code IN ('{3}') AND sk_ymd <= '{4}' GROUP BY sk_code) c 
                          ON a.sk_code = c.skcode AND a.sk_ymd = c.maxymd  
                        WHERE sk_ymd <= '{5}' 
                          AND sk_code IN ('{6}') ", SKTABLE, sYmd, SKTABLE, Join(addCodeArr.ToArray(), "','"), sYmd, sYmd, Join(addCodeArr.ToArray(), "','"))
            Else
                ' Code and subject searches start from every SKTABLE row dated on or before sYmd;
                ' later clauses narrow the result.
                sCode = String.Format(" SELECT sk_code, sk_kormyung, sk_engmyung, sk_kwamok, sk_imperfect FROM {0} a 
                          WHERE sk_ymd <= '{1}' ", SKTABLE, sYmd)
            End If
        End If

        '병명별 마무리 변환코드------------------------------------------------------------------------------------------------------

        If Trim(sskCode) <> "" And Trim(eSkCode) <> "" Then
            ' Dots are stripped and "999" is appended to the end bound, so codes that extend it
            ' still fall inside the range. For example, bounds A00 and A09 give sk_code between
            ' 'A00' and 'A09999', which includes A091.
            sCode = sCode & "  AND sk_code >= '" & Replace(sskCode, ".", "") & "' "
            sCode = sCode & "  AND sk_code <= '" & Replace(eSkCode & "999", ".", "") & "' "
        End If

        '병명별 마무리------------------------------------------------------------------------------------------------------
        If opt_jSang = False Then
            ' Keeps rows whose sk_etc1 is blank or falls after sYmd.
            sCode = sCode & "  AND ( sk_etc1 = '' OR sk_etc1 > '" & sYmd & "' ) "
        End If
        ' The search type picks the extra filter and the ORDER BY clause. Any unlisted type exits
        ' without querying.
        Select Case sGubun
            Case "코드"
                canTopChange = True
                If sTmpSkCode <> "" AndAlso sTmpSkCode <> "00" Then
                    ' Paging uses a strict > so the code already shown is not fetched again.
                    ' "A00.1" is compared as "A001".
                    sCode = sCode & $" AND sk_code {If(PageDown, ">", ">=")} '" & EscapeSqlLiteral(Replace(sTmpSkCode, ".", "")) & "' "
                Else
                    If opt_jSang = False Then
                        ' With an empty or "00" code outside the jSang mode, the search is limited
                        ' to codes starting with 'a'.
                        sCode = sCode & " AND sk_code LIKE 'a%' "
                    End If
                End If

                If chk_Detail.Checked AndAlso opt_jSang Then
                    sCode = sCode & "  ORDER BY sk_code ASC, skn_ilyun ASC, skn_ymd DESC "
                Else
                    sCode = sCode & $" ORDER BY sk_code ASC, {skYmd} DESC "
                End If
            Case "명칭", "영문명칭"
                sCode = sCode & listDelegate.Invoke()
                ' Grouping by code leaves one row per code, even when several name rows matched.
                sCode = sCode & " GROUP BY sk_code "
                If chk_Detail.Checked Then
                    sCode = sCode & $"ORDER BY skn_{SEARCH_COLUMN} ASC, sk_code ASC, skn_ymd DESC "
                Else
                    sCode = sCode & $"ORDER BY sk_{SEARCH_COLUMN}, sk_code ASC "
                End If
            Case "과목"
                If sTmpSkCode <> "" Then
                    sCode = sCode & "  AND sk_kwamok = '" & EscapeSqlLiteral(sTmpSkCode) & "' "
                End If
                sCode = sCode & " GROUP BY sk_code "
                If chk_Detail.Checked AndAlso opt_jSang Then
                    sCode = sCode & "  ORDER BY sk_code ASC, skn_ilyun ASC, skn_ymd DESC "
                Else
                    sCode = sCode & $" ORDER BY sk_code ASC, {skYmd} DESC "
                End If
            Case Else
                Exit Sub
        End Select

        ' ORDER BY is the last clause at this point, so skn_ilyun becomes an extra sort key.
        If opt_jSang Then
            sCode = sCode & ", skn_ilyun "
        End If

        If Ret = False Then
            sCode = sCode & " LIMIT 500 "
        End If

        rsData = My_SELECT(DbConnection, sCode, WSREC.DBDir)

        If rsData.Rows.Count > 0 Then
            With sprSeek2.Sheets("상병별")
                Dim _searchCodes As New List(Of String)
                Dim addRow As Integer = .RowCount
                .RowCount += rsData.Rows.Count
                For Each dr As DataRow In rsData.Rows
                    ' Dots are removed so the same code compares equal whether or not it was
                    ' stored with a dot.
                    sCode = Replace(Trim(dr("sk_code") & ""), ".", "")

                    If sGubun = "코드" Then
                        ' In code searches, only the first row of each code is shown; with sk_ymd
                        ' sorted descending, that is its latest row.
                        If _searchCodes.Contains(sCode) Then Continue For
                        _searchCodes.Add(sCode)
                    End If

                    ' A dot is put back after the third character, so "A001" becomes "A00.1".
                    ' Codes of three characters or fewer are left unchanged.
                    If Len(sCode) > 3 Then sCode = Mid(sCode, 1, 3) & "." & Mid(sCode, 4)
                    Dim _mc As New cspModCommon.CallVariableModel
                    _mc.code = sCode
                    _mc.myung = Trim(dr("sk_kormyung") & "")
                    _mc.engMyung = Trim(dr("sk_engmyung") & "")
                    sKwamok = Trim(dr("sk_kwamok") & "")
                    sCode2 = Trim(sCode)

                    ' In detail mode skn_ilyun is part of the key, so each ilyun entry of one code
                    ' gets its own row.
                    If chk_Detail.Checked AndAlso dr.Table.Columns.Contains("skn_ilyun") Then
                        sCode2 = Trim(sCode) & dr("skn_ilyun")
                    End If

                    ' A row is written only when its key differs from the previous written row.
                    ' Adjacent repeats are skipped, and addRow does not advance for them.
                    If Trim(pr_code) <> Trim(sCode2) Then
                        Dim _imperfect As String = "0"
                        If dr.Table.Columns.Contains("sk_imperfect") _
                            AndAlso Trim(dr("sk_imperfect") & "") = "1" Then
                            _imperfect = "1"
                        End If

                        ' Rows flagged imperfect with "1" are drawn in red across every column.
                        If _imperfect = "1" Then
                            .Cells(addRow, 0, addRow, .ColumnCount - 1).ForeColor = Color.Red
                        End If
                        ' GetCallVariableModel_Seek2 reads this model back for the "상병별" sheet.
                        .Cells(addRow, 0).Tag = _mc

                        .Cells(addRow, .Columns("코드").Index).Value = sCode
                        ' In English mode the "명칭" column shows the English name and is
                        ' relabelled, and "영문명칭" shows the Korean name.
                        If sGubun = "영문명칭" OrElse chk_Engmyung.Checked Then
                            .ColumnHeader.Cells(0, .Columns("명칭").Index).Value = "영문명칭"
                            .Cells(addRow, .Columns("명칭").Index).Value = _mc.engMyung
                            .Cells(addRow, .Columns("영문명칭").Index).Value = _mc.myung
                        Else
                            .ColumnHeader.Cells(0, .Columns("명칭").Index).Value = "명칭"
                            .Cells(addRow, .Columns("명칭").Index).Value = _mc.myung
                            .Cells(addRow, .Columns("영문명칭").Index).Value = _mc.engMyung
                        End If

                        ' The Tag follows only the checkbox, not the search type, when choosing
                        ' which name to keep.
                        .Cells(addRow, .Columns("명칭").Index).Tag = If(chk_Engmyung.Checked, _mc.engMyung, _mc.myung)
                        .Cells(addRow, .Columns("과목").Index).Value = sKwamok

                        addRow += 1
                        pr_code = Trim(sCode2)
                    End If
                Next
                ' Skipped duplicates leave blank rows at the end; this trims the sheet to its last
                ' row holding data.
                .RowCount = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
            End With
        End If
        rsData = Nothing
    End Sub

    ''' <summary>
    ''' Searches rerun only after the form has loaded and while a chart is open in the main form.
    ''' </summary>
    Private Sub opt_jSang1_CheckedChanged(sender As Object, e As EventArgs) Handles opt_jSang1.CheckedChanged
        If FormLoadChk = False Then Exit Sub
        If Public_Main Is Nothing OrElse Public_Main.JR.Chart = "" Then Exit Sub

        CodeSearch()
    End Sub
    Private Sub chk_Engmyung_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chk_Engmyung.CheckedChanged
        If FormLoadChk = False Then Exit Sub
        If Public_Main Is Nothing OrElse Public_Main.JR.Chart = "" Then Exit Sub

        CodeSearch()
    End Sub
    Private Sub txtSeek1_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSeek1.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim sCodeVal As String = Trim(txtSeek1.Text)
            Select Case fGubun
                Case "분류별"
                    Dim sJunCode As String = ""
                    Dim sBunCode As String = ""

                    If tvwCode.SelectedNode Is Nothing Then

                        sJunCode = ""
                        sBunCode = ""

                    Else

                        ' The node Tag is sliced by position: for a Tag of "X0512", sJunCode is
                        ' "05" and sBunCode is "12".
                        sJunCode = Mid(tvwCode.SelectedNode.Tag, 2, 2)
                        sBunCode = Mid(tvwCode.SelectedNode.Tag, 4)

                    End If


                    ' Without a middle-class code, nothing is loaded.
                    If Trim(sJunCode) = "" Then
                        Exit Sub
                    End If

                    NewSugaClassSpreadLoad(sJunCode, sBunCode, 2, sCodeVal)

                Case "묶음별"
                    Dim sDrPart As String = ""
                    If tvwCode.SelectedNode Is Nothing Then

                        ' With no tree node selected, the department code falls back to "00".
                        sDrPart = "00"

                    Else

                        sDrPart = Mid(tvwCode.SelectedNode.Tag, 2, 2)

                    End If
                    ' Any combo text other than the three listed searches by name.
                    Select Case cmbSeek1.Text
                        Case "코드"
                            mcDisplay(Search.코드, sDrPart, sCodeVal, "", "", "", "")
                        Case "약수가코드"
                            mcDisplay(Search.약수가코드, sDrPart, sCodeVal, "", "", "", "")
                        Case "약수가명칭"
                            mcDisplay(Search.약수가명칭, sDrPart, sCodeVal, "", "", "", "")
                        Case Else
                            mcDisplay(Search.명칭, sDrPart, sCodeVal, "", "", "", "")
                    End Select

            End Select
        End If
    End Sub
    Private Sub txtSeek2_Enter(sender As Object, e As EventArgs) Handles txtSeek2.Enter, txtSeek2_2.Enter
        ' The IME of whichever box gained focus is set to Hangul for name searches and Alpha
        ' otherwise.
        DirectCast(sender, DevComponents.DotNetBar.Controls.TextBoxX).ImeMode = IIf(cmbSeek2.Text = "명칭", ImeMode.Hangul, ImeMode.Alpha)
    End Sub
    Private Sub txtSeek2_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtSeek2.KeyDown, txtSeek2_2.KeyDown
        If e.KeyCode <> Keys.Enter Then
            Exit Sub
        End If
        Dim sCodeVal As String = Trim(txtSeek2.Text)
        Dim seek2_2 As String = Trim(txtSeek2_2.Text)

        If seek2_2 <> "" Then
            ' The two boxes are joined with "|", the separator codeQuery splits on; "abc" and
            ' "def" become "abc|def".
            sCodeVal = sCodeVal & "|" & seek2_2
        End If

        Select Case fGubun
            Case "분류별"
                With sprSeek1.Sheets("분류별")
                    ' A classification row must be active, because its 분류, 대분류 and 중분류 cells scope
                    ' the search.
                    If .RowCount = 0 Or .ActiveRowIndex < 0 Then
                        Exit Sub
                    End If
                    Dim sBun As String = Trim(.CellX(.ActiveRowIndex, "분류").Value)
                    Dim sdae As String = Trim(.CellX(.ActiveRowIndex, "대분류").Value)
                    Dim sJun As String = Trim(.CellX(.ActiveRowIndex, "중분류").Value)

                    Select Case cmbSeek2.Text
                        Case "코드"
                            NewBunryuDisPlay("코드", sBun, sdae, sJun, sCodeVal)
                        Case "전산코드"
                            NewBunryuDisPlay("전산코드", sBun, sdae, sJun, sCodeVal)
                        Case "명칭"
                            NewBunryuDisPlay("명칭", sBun, sdae, sJun, sCodeVal)
                    End Select

                End With

            Case "상병별"
                Dim spr_SeqVal As String = ""
                Dim spr_EeqVal As String = ""
                With sprSeek1.Sheets("상병별")
                    ' The active "상병별" row, if any, supplies the 시작 and 종료 range. Without one,
                    ' both stay empty, and codeQuery applies no range and keeps its 500-row limit.
                    If Not (.RowCount = 0 Or .ActiveRowIndex < 0) Then
                        spr_SeqVal = Trim(.Cells(.ActiveRowIndex, .Columns("시작").Index).Value)
                        spr_EeqVal = Trim(.Cells(.ActiveRowIndex, .Columns("종료").Index).Value)
                    End If
                End With

                ' The combo text is passed as the search type, so it must be one of codeQuery's
                ' cases or nothing is queried.
                codeQuery(cmbSeek2.Text, sCodeVal, False, spr_SeqVal, spr_EeqVal, "")

        End Select

    End Sub

    Private Sub sprSeek1_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprSeek1.CellDoubleClick
        ' Rows whose 풀림여부 value is "1" are not passed on to Read_Mc.
        Dim retVM = GetCallVariableModel_Seek1(e.Row)

        If retVM.pulimYn <> "1" Then
            IPublicMain.Read_Mc(retVM)
        End If

        ' Cancelling stops the grid's own double-click action after the row has been handled.
        e.Cancel = True
    End Sub

    Private Sub sprSeek2_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprSeek2.CellDoubleClick
        If e.Button <> MouseButtons.Left Then Exit Sub
        If e.ColumnHeader Then Exit Sub
        ' The active row of the current sheet is used rather than e.Row.
        Dim crow = sprSeek2.Sheets(fGubun).ActiveRowIndex
        If crow < 0 Then Exit Sub
        DataInsert(crow)
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Only the "묶음별" layout is read here; any other fGubun returns an empty model.
    ''' </summary>
    Private Function GetCallVariableModel_Seek1(row As Integer) As cspModCommon.CallVariableModel
        Dim ret As New cspModCommon.CallVariableModel
        With sprSeek1.Sheets(fGubun)
            Select Case fGubun
                Case "묶음별"
                    ret.code = Trim(.Cells(row, .Columns("묶음코드").Index).Value)
                    ret.myung = Trim(.Cells(row, .Columns("명칭").Index).Value)
                    ret.bu = Trim(.Cells(row, .Columns("부서").Index).Value)
                    ret.pulimYn = Trim(.Cells(row, .Columns("풀림여부").Index).Value)
            End Select
        End With
        Return ret
    End Function

    ''' <summary>
    ''' Each fGubun value has its own column layout. "상병별" rows are not read from cells but from the
    ''' model that codeQuery stored in the first cell's Tag.
    ''' </summary>
    Private Function GetCallVariableModel_Seek2(row As Integer) As cspModCommon.CallVariableModel
        Dim ret As New cspModCommon.CallVariableModel
        With sprSeek2.Sheets(fGubun)
            Select Case fGubun
                Case "묶음별"
                    ret.code = Trim(.Cells(row, .Columns("코드").Index).Value)
                    ret.gu = Trim(.Cells(row, .Columns("G").Index).Value)
                    ret.gubun = Trim(.Cells(row, .Columns("구분").Index).Value)
                    ret.myung = Trim(.Cells(row, .Columns("묶음내용").Index).Value)
                    ret.bu = Trim(.Cells(row, .Columns("부서").Index).Value)
                    ret.yewe = Trim(.Cells(row, .Columns("예").Index).Value)
                    ret.ilto = Trim(.Cells(row, .Columns("일투").Index).Value)
                    ret.haesu = Trim(.Cells(row, .Columns("D").Index).Value)
                    ret.chongto = Trim(.Cells(row, .Columns("총").Index).Value)
                    ret.yongbup = Trim(.Cells(row, .Columns("용법").Index).Value)
                    ret.chamgo = Trim(.Cells(row, .Columns("참고사항").Index).Value)
                    ret.basis = Trim(.Cells(row, .Columns("가").Index).Value)
                    ret.seCode = Trim(.Cells(row, .Columns("가감").Index).Value)
                    ret.chim = Trim(.Cells(row, .Columns("침").Index).Value)
                    ' The 혈 cells carry their codes in Tag, not in Value.
                    ret.hyul1 = Trim(.Cells(row, .Columns("혈1").Index).Tag)
                    ret.hyul2 = Trim(.Cells(row, .Columns("혈2").Index).Tag)
                    ret.hyul3 = Trim(.Cells(row, .Columns("혈3").Index).Tag)
                    ret.oneDose = Trim(.Cells(row, .Columns("1회용량").Index).Value)
                    ret.interval = Trim(.Cells(row, .Columns("최소투여간격").Index).Value)
                    ret.maxHaesu = Trim(.Cells(row, .Columns("1일최대사용량").Index).Value)
                    ' The fixed-total flag is True only when the cell text is exactly "1".
                    ret.mcChongtoFix = Trim(.Cells(row, .Columns("총투고정").Index).Value) = "1"
                    ret.jGubun = Trim(.Cells(row, .Columns("jGubun").Index).Value)
                Case "분류별"
                    ret.code = Trim(.Cells(row, .Columns("코드").Index).Value)
                    ret.myung = Trim(.Cells(row, .Columns("명칭").Index).Value)
                    ret.yewe = Trim(.Cells(row, .Columns("예").Index).Value)
                Case "상병별"
                    Dim value = .Cells(row, 0).Tag
                    ' A row without a stored Tag yields a new, empty model instead of Nothing.
                    ret = If(value Is Nothing, New cspModCommon.CallVariableModel, CType(value, cspModCommon.CallVariableModel))
            End Select
        End With
        Return ret
    End Function
End Class
