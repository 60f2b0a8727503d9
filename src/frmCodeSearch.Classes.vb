' Fills the lookup grids of the code search form from the database when a tree node is clicked or
' a search runs. The node click reads the node's tag and the form's mode from fGubun. In 분류별 mode
' it reloads the 분류별 sheet through NewSugaClassSpreadLoad, in 상병별 mode it reloads that sheet
' through skGubunLoad, and in 묶음별 mode it passes the tag's parts to mcDisplay. Each loader clears
' its sheet first, builds one SELECT with search text passed through SqlLiteral, and writes one
' grid row per result row, finding cells by column header name. SungbunDisplay, bunryuGubunLoad,
' NewSugaClassSpreadLoad and sugaClassSpreadLoad all write the 분류별 sheet, so the last one called
' decides what it shows.
Option Strict Off
Option Explicit On
Imports cspModCommon
Imports cspModComSpread

Partial Public Class frmCodeSearch
    Inherits DevComponents.DotNetBar.OfficeForm

#Region "코드 조회"

    ''' <summary>
    ''' Escapes special characters for a MySQL string literal and turns Nothing into an empty
    ''' string. It adds no quotes, so every caller puts the result inside '...' itself.
    ''' </summary>
    Private Shared Function SqlLiteral(ByVal value As String) As String
        Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(value, ""))
    End Function

    Private Sub tvwCode_NodeClick(sender As Object, e As DevComponents.AdvTree.TreeNodeMouseEventArgs) Handles tvwCode.NodeClick
        Dim sKey As String
        Dim svwCode() As String
        Dim sTok As String
        Dim sCode As String
        Dim sName As String
        Dim sClass, mClass As String

        '선택 코드
        sKey = CStr(e.Node.Tag)
        '구분자를 없애고 토큰 분리
        svwCode = Split(Mid(sKey, 2), "^")
        ' The first character of the tag is the kind token and the rest is split on "^". For
        ' example, the tag "2AB^CD" gives sTok "2" and the parts "AB" and "CD".
        sTok = Strings.Left(sKey, 1)

        '코드와 명칭이 있으면 추가
        If svwCode.Count > 0 Then
            sCode = svwCode(0)
        Else
            sCode = ""
        End If

        If svwCode.Count > 1 Then
            sName = svwCode(1)
        Else
            sName = ""
        End If

        ' The form's mode decides the branch. The 분류별 and 상병별 modes reload a grid from the node's
        ' code and return, 묶음별 falls through to the search below, and any other mode does nothing.
        sClass = fGubun

        Select Case sClass
            ' The node's code and name become the large-class and middle-class filters of
            ' NewSugaClassSpreadLoad.
            Case "분류별"
                '신규 작업시는 수가 분류 테이블보고 찾는다.
                Call NewSugaClassSpreadLoad(sCode, sName)
                Return
            Case "상병별" '상병코드 찾으면 이동 시킴.
                Call skGubunLoad(sCode)
                Return
            Case "묶음별"
            Case Else
                Return
        End Select

        '묶음별은 묶음별로 찾는다.

        sCode = ""
        sClass = "" '상병
        mClass = "" '수가 분류
        Dim sSName As String = "" '상병명칭
        Dim bun202 As String = "" '묶음

        '검색값 설정
        Dim wCode() As String
        wCode = Split(Mid(sKey, 2), "^")

        ' The parts are read by position. Token "2" needs at least two parts, "3" at least three
        ' and "4" at least four, or the indexing raises IndexOutOfRangeException. An unknown token
        ' leaves every search value empty.
        Select Case Trim(sTok)
            Case "1" '상병
                sCode = wCode(0)
            Case "2" '수가 분류
                sCode = wCode(0)
                sClass = wCode(1)
            Case "3" '검사목록
                sCode = wCode(0)
                sClass = wCode(1)
                sSName = wCode(2)
            Case "4" '색인 or 약품
                sCode = wCode(0)
                sClass = wCode(1)
                sSName = wCode(2)
                mClass = wCode(3)
        End Select

        ' The bundle value comes from Public_Main.com_Jinchal only when opt_jSang2 is checked;
        ' otherwise mcDisplay gets an empty string.
        If opt_jSang2.Checked Then
            bun202 = Public_Main.com_Jinchal.SelectedValue
        End If

        ' The first non-blank character of Setup41, in either case, picks the search kind. "Y" or
        ' "y" uses Search.명칭, and anything else, including an empty setting, uses Search.코드.
        If UCase(Strings.Left(Trim(WSREC.Setup41), 1)) = "Y" Then
            mcDisplay(Search.명칭, sCode, "", bun202, sClass, sSName, mClass)
        Else
            mcDisplay(Search.코드, sCode, "", bun202, sClass, sSName, mClass)
        End If

    End Sub

    ''' <summary>
    ''' Lists sung rows in the 분류별 sheet, keeping only codes joined to a YsTable row whose ys_jungji
    ''' is empty or later than the current record's Ymd and whose ys_jinchal is empty or equal to
    ''' its Jinchal. With no SearchValue every joined code is listed. Otherwise the text is matched
    ''' as a name substring when cmbSeek1 shows "명칭", or as an exact code.
    ''' </summary>
    Private Sub SungbunDisplay(Optional ByVal SearchValue As String = "")
        '성분별
        Dim RS As DataTable = Nothing
        Dim SQL As String = ""
        Dim RowIdx As Integer
        Dim jRec As cspCalculateStructure.clsCalculateStructure.jrRecord = Public_Main.JR

        sprSeek1.Sheets("분류별").RowCount = 0

        SQL = " SELECT sung_code, sung_myung, sung_dup FROM sung "
        SQL = SQL & " INNER JOIN " & YsTable
        SQL = SQL & " ON sung_code = ys_sungbun "
        SQL = SQL & " AND (ys_jungji > '" & jRec.Ymd & "' OR ys_jungji = '') "
        SQL = SQL & " AND (ys_jinchal = '" & jRec.Jinchal & "' OR ys_jinchal = '') "

        If SearchValue <> "" Then
            If cmbSeek1.Text = "명칭" Then
                SQL = SQL & " WHERE sung_myung LIKE '%" & SqlLiteral(SearchValue) & "%'"
            Else
                SQL = SQL & " WHERE sung_code = '" & SqlLiteral(SearchValue) & "'"
            End If
        End If

        ' Grouping by sung_code leaves one row per code even when several YsTable rows join to it.
        SQL = SQL & " GROUP BY sung_code "
        SQL = SQL & " ORDER BY sung_code, sung_dup "
        RS = My_SELECT(DbConnection, SQL, WSREC.DBDir)

        ' RowIdx starts at zero by default and advances once per result, so grid rows follow the
        ' query order.
        If RS.Rows.Count > 0 Then
            With sprSeek1.Sheets("분류별")
                .RowCount = RS.Rows.Count
                For Each row As DataRow In RS.Rows

                    .Cells(RowIdx, .Columns("분류").Index).Value = Trim(row("sung_code") & "")
                    .Cells(RowIdx, .Columns("명칭").Index).Value = Trim(row("sung_myung") & "")
                    .Cells(RowIdx, .Columns("etc").Index).Value = row("sung_dup")
                    RowIdx = RowIdx + 1
                Next
            End With
        End If
        RS = Nothing
    End Sub

    ''' <summary>
    ''' Loads MIDTABLE rows with mid_ilyun '00000' into the 분류별 sheet. When hCode is "00" the sheet
    ''' is only cleared. A non-empty sebuCode replaces the hCode and search filters with a
    ''' code-prefix match.
    ''' </summary>
    Private Sub bunryuGubunLoad(hCode As String, Optional SearchIdx As Integer = -1, Optional SearchValue As String = "", Optional sebuCode As String = "")
        Dim RS As DataTable = Nothing
        Dim SQL As String = ""
        Dim RowIdx As Integer

        sprSeek1.Sheets("분류별").RowCount = 0

        If Trim(hCode) <> "00" Then
            'bunryu gubun mid
            SQL = "SELECT DISTINCT mid_code, mid_myung, mid_hcode FROM " & MIDTABLE
            SQL = SQL & " WHERE mid_ilyun = '00000'"


            ' For example, "0000" trims to an empty string, so the pattern becomes '%' and every
            ' row with mid_ilyun '00000' is listed.
            If sebuCode <> "" Then
                ' Only trailing zeros are removed: "1200" becomes "12" and "0102" stays
                ' "0102". The result is then used as a LIKE prefix.
                sebuCode = sebuCode.TrimEnd("0"c)
                SQL &= String.Format(" AND mid_code LIKE '{0}%' ORDER BY mid_code ASC", SqlLiteral(sebuCode))
            Else
                SQL = SQL & " AND mid_hcode = '" & SqlLiteral(hCode) & "'"

                ' SearchIdx 0 lists codes from the search value onward, and 1 matches a name
                ' substring. Any other value, including the default -1, adds no filter and no
                ' ORDER BY.
                Select Case SearchIdx
                    Case 0 '코드로 찾기
                        If SearchValue <> "" Then
                            SQL = SQL & "AND mid_code >= '" & SqlLiteral(Trim(SearchValue)) & "' "
                        End If
                        SQL = SQL & " ORDER BY mid_code ASC "

                    Case 1 '명칭으로 찾기
                        If SearchValue <> "" Then
                            SQL = SQL & "AND mid_myung LIKE '%" & SqlLiteral(Trim(SearchValue)) & "%' "
                        End If
                        SQL = SQL & " ORDER BY mid_myung ASC "

                End Select
            End If
            RS = My_SELECT(DbConnection, SQL, WSREC.DBDir)
            If RS.Rows.Count > 0 Then
                With sprSeek1.Sheets("분류별")
                    .RowCount = RS.Rows.Count
                    For Each row As DataRow In RS.Rows
                        .Cells(RowIdx, .Columns("분류").Index).Value = Trim(row("mid_code") & "")
                        .Cells(RowIdx, .Columns("명칭").Index).Value = Trim(row("mid_myung") & "")
                        .Cells(RowIdx, .Columns("etc").Index).Value = Trim(row("mid_hcode") & "")
                        RowIdx = RowIdx + 1
                    Next
                End With
            End If
            RS = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Loads small classes from sugaclassbases with scb_gubun '2' for the given large class, and
    ''' also for the middle class when it is not blank. Gubun 1 lists classes after ssClass, 2
    ''' searches by ssClass text, and anything else lists all of them by code.
    ''' </summary>
    Private Sub NewSugaClassSpreadLoad(lClass As String, mClass As String, Optional Gubun As Integer = 0, Optional ssClass As String = "")
        Dim RS As DataTable = Nothing
        Dim SQL As String = ""
        Dim RowIdx As Integer
        Dim sheet As FarPoint.Win.Spread.SheetView = sprSeek1.Sheets("분류별")

        With sheet

            '분류 세부

            If .RowCount > 0 Then
                .RemoveRows(0, .RowCount)
            End If
            .RowCount = 0

            SQL = $" SELECT * FROM sugaclassbases 
               WHERE scb_gubun = '2' 
               AND scb_lclass = '{SqlLiteral(lClass)}' "

            If Trim(mClass) <> "" Then
                SQL &= $" AND scb_mclass = '{SqlLiteral(mClass)}' "
            End If

            ' Trim turns the integer Gubun into text, which Option Strict Off lets match the
            ' integer cases. Case 1 uses a strict greater-than, so ssClass itself is not listed.
            Select Case Trim(Gubun)
                Case 1
                    SQL &= $" AND scb_sclass > '{SqlLiteral(ssClass)}' 
                    ORDER BY scb_sclass ASC "

                Case 2 '명칭찾기
                    ' Under large class "00" the text is matched against the small-class name.
                    ' Under any other large class it is matched against the small-class code,
                    ' while the order still follows the name.
                    Select Case Trim(lClass)
                        Case "00"
                            SQL &= $" AND scb_sclassname LIKE '%{SqlLiteral(ssClass)}%' "
                        Case Else
                            SQL &= $" AND scb_sclass LIKE '%{SqlLiteral(ssClass)}%' "
                    End Select
                    SQL &= " ORDER BY scb_sclassname ASC "
                Case Else
                    SQL &= " ORDER BY scb_sclass ASC "
            End Select
            RS = My_SELECT(DbConnection, SQL, WSREC.DBDir)

            ' With no result, a single placeholder row "00"/"전체" is written that still carries
            ' both class filters, so the sheet is never left empty by this call.
            If RS.Rows.Count < 1 Then
                .RowCount = 1
                CellX(sheet, 0, "분류").Value = "00"
                CellX(sheet, 0, "명칭").Value = "전체"
                CellX(sheet, 0, "대분류").Value = lClass
                CellX(sheet, 0, "중분류").Value = mClass
            Else
                .RowCount = RS.Rows.Count
                For Each row As DataRow In RS.Rows
                    Dim scb_sclass As String = Trim(row("scb_sclass") & "")
                    Dim scb_sclassname As String = Trim(row("scb_sclassname") & "")
                    ' The name is written only under large class "00". Otherwise the name cell
                    ' stays empty, and the row's first two columns are merged so the code shows
                    ' across both.
                    Select Case Trim(lClass)
                        Case "00"
                            CellX(sheet, RowIdx, "분류").Value = scb_sclass
                            CellX(sheet, RowIdx, "명칭").Value = scb_sclassname
                        Case Else
                            CellX(sheet, RowIdx, "분류").Value = scb_sclass
                            .AddSpanCell(RowIdx, 0, 1, 2)
                    End Select
                    CellX(sheet, RowIdx, "대분류").Value = lClass
                    CellX(sheet, RowIdx, "중분류").Value = mClass
                    RowIdx = RowIdx + 1
                Next
            End If
            RS.Dispose()
            RS = Nothing
        End With

    End Sub

    ''' <summary>
    ''' Lists the middle classes of sugaclassbase for one large class into the 분류별 sheet, skipping
    ''' rows whose scb_mclass is empty. The large class goes in the etc column.
    ''' </summary>
    Private Sub sugaClassSpreadLoad(lClass As String, Optional SearchIdx As Integer = -1, Optional SearchValue As String = "", Optional sebuCode As String = "")
        Dim RS As DataTable = Nothing
        Dim SQL As String = ""
        Dim RowIdx As Integer

        With sprSeek1.Sheets("분류별")
            If .RowCount > 0 Then .RemoveRows(0, .RowCount)
            .RowCount = 0
        End With

        SQL = " SELECT * FROM sugaclassbase "
        SQL = SQL & " WHERE scb_lclass = '" & SqlLiteral(lClass) & "' "
        SQL = SQL & " AND scb_mclass <> '' "
        ' SearchIdx 0 lists codes strictly after SearchValue, so an empty value lists every
        ' non-empty code. SearchIdx 1 matches a name substring, and anything else lists all rows
        ' by code. With no result, one "00"/"전체" row is written.
        Select Case SearchIdx
            Case 0 '코드찾기
                SQL = SQL & " AND scb_mclass > '" & SqlLiteral(SearchValue) & "' "
                SQL = SQL & " ORDER BY scb_mclass ASC "

            Case 1 '명칭으로 찾기
                SQL = SQL & " AND scb_mclassname LIKE '%" & SqlLiteral(SearchValue) & "%'  "
                SQL = SQL & " ORDER BY scb_mclassname ASC "
            Case Else
                SQL = SQL & " ORDER BY scb_mclass ASC "
        End Select


        RS = My_SELECT(DbConnection, SQL, WSREC.DBDir)
        If RS.Rows.Count < 1 Then
            With sprSeek1.Sheets("분류별")
                .RowCount = 1
                .Cells(0, .Columns("분류").Index).Value = "00"
                .Cells(0, .Columns("명칭").Index).Value = "전체"
                .Cells(0, .Columns("etc").Index).Value = lClass
            End With
        Else
            With sprSeek1.Sheets("분류별")
                .RowCount = RS.Rows.Count
                For Each row As DataRow In RS.Rows
                    .Cells(RowIdx, .Columns("분류").Index).Value = Trim(row("scb_mclass") & "")
                    .Cells(RowIdx, .Columns("명칭").Index).Value = Trim(row("scb_mclassname") & "")
                    .Cells(RowIdx, .Columns("etc").Index).Value = Trim(row("scb_lclass") & "")
                    RowIdx = RowIdx + 1
                Next
            End With
        End If
        RS.Dispose()
        RS = Nothing
    End Sub

    ''' <summary>
    ''' Fills the 상병별 sheet with skmid rows under one hCode, leaving out rows whose smd_mcode is
    ''' '000'. For hCode "00" it calls codeQuery with "코드" and "00" instead and writes no rows
    ''' itself.
    ''' </summary>
    Private Sub skGubunLoad(hCode As String)
        Dim RS As DataTable = Nothing
        Dim SQL As String = ""
        Dim RowIdx As Integer

        With sprSeek1.Sheets("상병별")
            .RowCount = 0

            If Trim(hCode) = "00" Then
                codeQuery("코드", "00", False, "", "", "")
            Else
                SQL = "SELECT smd_hcode, smd_mcode, smd_kormyung, smd_engmyung, smd_sskcode, smd_eskcode FROM skmid"
                SQL = SQL & " WHERE smd_mcode <> '000'"
                SQL = SQL & " AND smd_hcode = '" & SqlLiteral(hCode) & "'"
                RS = My_SELECT(DbConnection, SQL, WSREC.DBDir)
                If RS.Rows.Count > 0 Then
                    .RowCount = RS.Rows.Count
                    For Each row As DataRow In RS.Rows
                        Dim smd_kormyung As String = Trim(row("smd_kormyung") & "")
                        Dim smd_engmyung As String = Trim(row("smd_engmyung") & "")
                        ' The name column gets the English name when chk_Engmyung is checked at
                        ' load time, and the Korean name otherwise.
                        .Cells(RowIdx, .Columns("분류명칭").Index).Value = IIf(chk_Engmyung.Checked, smd_engmyung, smd_kormyung)
                        .Cells(RowIdx, .Columns("항").Index).Value = Trim(row("smd_hcode") & "")
                        .Cells(RowIdx, .Columns("목").Index).Value = Trim(row("smd_mcode") & "")
                        .Cells(RowIdx, .Columns("시작").Index).Value = Trim(row("smd_sskcode") & "")
                        .Cells(RowIdx, .Columns("종료").Index).Value = Trim(row("smd_eskcode") & "")
                        RowIdx = RowIdx + 1
                    Next
                End If
                RS = Nothing
            End If
        End With
    End Sub

#End Region
End Class
