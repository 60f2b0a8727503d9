Imports FarPoint.Win.Spread
Imports DevComponents.DotNetBar
Imports cspModCommon
Imports cspModComSpread

Public Class frmYscodes

    ''' <summary>
    ''' Late-bound owner object. YsSeek reads JR.Jinchal from it through GetJinchal, MediInfoShow
    ''' reads SETUP111 and durClient, and the double-click handler hands it the chosen code.
    ''' </summary>
    Public Public_Main As Object
    Public mUsrR As cspVarSetup.clsVarSetup.userRecord = New cspVarSetup.clsVarSetup.userRecord()

    ''' <summary>
    ''' Prefers Public_Main.JR.Jinchal, resolved late-bound at run time. Any exception, such as a
    ''' missing member, is swallowed, and the Jinchal field is used instead, so a search can still
    ''' run when the owner lacks that member.
    ''' </summary>
    Private ReadOnly Property GetJinchal As String
        Get
            Try
                If Not Public_Main Is Nothing Then
                    Return Public_Main.JR.Jinchal
                End If
            Catch
            End Try
            Return Jinchal
        End Get
    End Property

    ''' <summary>
    ''' Chooses the table set in TABLE_NAME (h-prefixed tables when True). It also turns off the
    ''' in-house, bcGubun, ys_etc4 and ys_sutakgu parts of the search and grid.
    ''' </summary>
    Public Hanbang As Boolean
    Public Weibgu As String
    Public Jinchal As String
    Public Ymd As String
    Public PGName As String
    Public Saup As String
    Public bcGubun As String
    ''' <summary>
    ''' Recomputed on every YsSeek from Weibgu = "2". When True, the search hides ys_mcode 90 and 91
    ''' unless they are selected explicitly.
    ''' </summary>
    Public NotSelf As Boolean = False
    Private PageN As Integer = 0
    ''' <summary>
    ''' Filled by TABLE_NAME. YsSeek and the combo loaders put these names straight into SQL, so
    ''' TABLE_NAME must run before any query.
    ''' </summary>
    Private YSTABLE As String = ""
    Private YJTABLE As String = ""
    Private KTTABLE As String = ""
    Private BRTABLE As String = ""
    Private YSQTABLE As String = ""
    ''' <summary>
    ''' Current Hangul range from the tab strip: sChar is the inclusive lower bound and eChar the
    ''' exclusive upper bound. Every re-search passes both back into YsSeek, so the range persists
    ''' across filter changes.
    ''' </summary>
    Private sChar As String = ""
    Private eChar As String = ""
    ''' <summary>
    ''' Guard flag: while False, the change handlers neither search nor write colors. Code that
    ''' changes controls programmatically clears it and then sets it again.
    ''' </summary>
    Private FormLoad As Boolean = False
    ''' <summary>
    ''' Set only when the user opens the com_Hcode dropdown. It lets com_Hcode_SelectedValueChanged
    ''' tell a user pick from a programmatic rebind.
    ''' </summary>
    Private ComDropCh As Boolean = False

    ''' <summary>
    ''' Escapes a value for use inside a single-quoted MySQL literal; Nothing is treated as an empty
    ''' string.
    ''' </summary>
    Private Function SqlEscape(ByVal value As String) As String
        Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(value, ""))
    End Function

    Sub Tab_Click()
        ' 진료실에서는 지정된 진료실의 색깔 지정을 할수있게 추가
        cp진료실색지정.Visible = BaseListR.진료실색지정

        Select Case Weibgu
            Case "1"
                ' For Weibgu "1", FormLoad is dropped around the checkbox change, so
                ' chk_wechk_CheckValueChanged does not start a search ahead of the explicit one
                ' below. Afterwards FormLoad is left True even if it was False before.
                Me.FormLoad = False
                Me.chk_wechk.Checked = Not BaseListR.진료실.약수가조회_원내체크해제
                Me.FormLoad = True
            Case Else
                Me.chk_wechk.Checked = BaseListR.진료실.약수가조회_외래원내체크
        End Select

        ' Hanbang may have changed since load, so the table names are rebuilt before searching
        ' again from the first page.
        TABLE_NAME()
        YsSeek(, sChar, eChar)
    End Sub

    ''' <summary>
    ''' Builds one SELECT from every filter control and runs it. PageNum is a row offset, not a page
    ''' number: 0 clears the grid and starts over, and a positive value appends rows after the
    ''' existing ones. sChar and eChar shadow the fields and carry the Hangul name range.
    ''' </summary>
    Sub YsSeek(Optional PageNum As Integer = 0, Optional sChar As String = "", Optional eChar As String = "")
        Dim fDt As New DataTable()

        Dim strSQL As String
        Dim dataExistGubun As Boolean

        Dim Jinchal As String
        Dim i As Integer = 0

        Dim sHang As String
        Dim sMok As String

        Dim sText As String

        sHang = CStr(Me.com_Hcode.SelectedValue)
        sMok = CStr(Me.com_Mcode.SelectedValue)
        sText = Trim(Me.txt_SearchCode.Text)
        ' Local Jinchal shadows the field. It takes the owner's value when one is available, and
        ' all filters and the color lookup below use it.
        Jinchal = Me.GetJinchal

        If Me.com_SearchGubun.SelectedIndex = 0 Then
            ' In code-search mode, numeric text is passed through NumFormat before it is matched
            ' against ys_code.
            If IsNumeric(sText) = True Then
                sText = NumFormat(sText)
            End If
        End If

        ' Index 0 of com_gubun lists all codes for this room or for no room. Any other index lists
        ' only codes registered for this room in the query table.
        dataExistGubun = If(Me.com_gubun.SelectedIndex <> 0, True, False)
        If PageNum = 0 Then
            sprCode.ActiveSheet.RowCount = 0
        End If
' Retry point. When the registered-only search finds nothing on the first page, execution jumps
' back here with dataExistGubun False and rebuilds the whole query without the EXISTS filter.
' Because the flag is cleared before the jump, this happens at most once.
GOTO_ReplaceYs:
        strSQL = "
            SELECT ys_code, jk_ycode, jk_kormyung, jk_engname, ys_hcode, 
                    ys_mcode, jk_bodanga, jk_tejang, ys_yewe, jk_bogu, 
                    jk_bogasan, jk_ymd, ys_jungji, ys_bunryu, ys_yakgu, 
                    ys_wechk, ys_etc1, ys_etc2, ys_jinchal, ys_etc3 "
        If Hanbang = False Then
            ' ys_sutakgu comes from the ys table by correlated subquery; it feeds the light-green
            ' row coloring below.
            strSQL &= $", ys_etc4
                     , (SELECT ys_sutakgu FROM ys WHERE ys_code = {YJTABLE}.ys_code) ys_sutakgu "
        End If
        strSQL &= $"
            FROM {YJTABLE}
            WHERE (
                    ys_jungji > '{SqlEscape(Ymd)}' OR ys_jungji = ''
            ) 
            AND LEFT(ys_code, 3) <> 'ZZZ' "
        If dataExistGubun Then
            strSQL &= $" AND EXISTS(SELECT 1 FROM {YSQTABLE} WHERE ys_code = {YJTABLE}.ys_code AND ys_jinchal = '{SqlEscape(Jinchal)}') "
        Else
            strSQL &= $" AND (ys_jinchal = '{SqlEscape(Jinchal)}' OR ys_jinchal = '') "
        End If

        '---------------------------------------------------------------------------
        ' 원내 체크 했을때
        '---------------------------------------------------------------------------
        If Not Me.Hanbang Then
            If Me.chk_wechk.Checked Then
                ' With the in-house box checked, rows of hcode 03 must have ys_wechk '1'; rows of
                ' any other hcode pass unchanged.
                strSQL &= " AND (( ys_hcode = '03' AND ys_wechk = '1' ) OR ys_hcode <> '03' ) "
            End If

            Select Case (Me.bcGubun)
                ' bcGubun B, C or D restricts the list to hcode 07.
                Case "B", "C", "D"
                    strSQL &= " AND ys_hcode = '07' "
            End Select
        End If

        Select Case sText
            Case ""
            Case Else
                Select Case Me.com_SearchGubun.SelectedIndex
                    Case 0
                        strSQL &= $" AND ys_code LIKE '%{SqlEscape(sText)}%'"
                    Case 1
                        strSQL &= $" AND jk_ycode LIKE '%{SqlEscape(sText)}%'"
                    Case 2, 3
                        ' Index 2 matches the Korean name and index 3 the English name, both as
                        ' substring LIKE matches.
                        strSQL &= $" AND {If(Me.com_SearchGubun.SelectedIndex = 2, "jk_kormyung", "jk_engname")} LIKE '%{SqlEscape(sText)}%'"
                End Select
        End Select

        Select Case sChar
            Case ""
            Case Else
                Select Case sChar
                    ' The last tab has no upper bound, because its eChar is empty. Any other tab
                    ' gives a half-open range: for example, 가 gives jk_kormyung >= '가' AND < '나'.
                    Case "하"
                        strSQL &= $" AND jk_kormyung >= '{sChar}'"
                    Case Else
                        strSQL &= $" AND jk_kormyung >= '{sChar}' AND jk_kormyung < '{eChar}' "
                End Select
        End Select

        ' The 전체 entries have key "00", and Val("00") is 0, so selecting them adds no hcode or
        ' mcode filter.
        If Val(sHang) > 0 Then
            strSQL &= $" AND ys_hcode = '{SqlEscape(sHang)}' "
        End If

        If Val(sMok) > 0 Then
            strSQL &= $" AND ys_mcode = '{SqlEscape(sMok)}' "
        End If

        Me.NotSelf = If(Me.Weibgu = "2", True, False)

        If Me.NotSelf Then
            ' Hidden mcodes 90 and 91 reappear only when hcode 03 or 04 is combined with mcode 90
            ' or 91. For example, hcode 03 with mcode 00 still excludes them.
            If (sHang = "03" Or sHang = "04") And (sMok = "90" Or sMok = "91") Then
            Else
                strSQL &= " AND ys_mcode NOT IN ('90', '91') "
            End If
        End If

        Select Case Me.chk_Bigup.CheckState
            ' The checked box forces jk_bogu '3' and overrides com_Gasan. Otherwise, any com_Gasan
            ' entry except 전체 filters by its dictionary key.
            Case CheckState.Checked
                strSQL &= " AND jk_bogu= '3'"
            Case Else
                Select Case Trim(Me.com_Gasan.Text)
                    Case "전체"
                    Case Else
                        strSQL &= " AND jk_bogu= '" & Me.com_Gasan.SelectedValue & "'"
                End Select
        End Select

        ' Both orders sort by jk_bogasan first. A Hangul-range search then orders by name, which
        ' keeps the range sequential; otherwise it orders by code.
        Select Case sChar
            Case ""
                strSQL &= "ORDER BY jk_bogasan ASC, ys_code ASC "
            Case Else
                strSQL &= "ORDER BY jk_bogasan ASC, jk_kormyung ASC "
        End Select

        ' A text search on the first call has no LIMIT and returns every match. Browsing, or any
        ' later call, fetches 100 rows from offset PageNum. For example, with 100 rows shown, the
        ' next call uses LIMIT 100,100.
        If sText = "" OrElse PageNum > 0 Then
            strSQL &= $" LIMIT {PageNum},100"
        End If

        fDt = My_SELECT(DbConnection, strSQL, WSREC.DBDir)

        If fDt.Rows.Count = 0 Then
            fDt.Dispose()
            ' The notice appears only for the registered-only view on the first page. An empty
            ' appended page just ends the method and leaves the grid as it is.
            If dataExistGubun AndAlso PageNum = 0 Then
                Msg("진료실에 등록된 약수가코드가 존재하지 않습니다.", MessageBoxButtons.OK, 1, "")
                dataExistGubun = False
                GoTo GOTO_ReplaceYs
            Else
                GoTo LabelExit
            End If
        End If

        If fDt.Rows.Count < 1 Then
            fDt.Dispose()
            Exit Sub
        End If

        ' Per-room colors are looked up by this room only when the feature is on and PGName ends
        ' with 진료실. Otherwise an empty room key is passed.
        Dim colorDict = YsColorRepository.GetDictOfColor(If(BaseListR.진료실색지정 AndAlso Strings.Right(Me.PGName, 3) = "진료실", Jinchal, ""), Hanbang)

        Dim sheet = sprCode.ActiveSheet
        ' New rows are written after the existing ones. For example, with 100 rows already shown
        ' and 100 fetched, i starts at 99, the sheet grows to 200, and rows 100 to 199 are filled.
        i = If(PageNum = 0, -1, sheet.RowCount - 1)
        sheet.RowCount += fDt.Rows.Count

        For Each dr As DataRow In fDt.Rows
            i += 1

            Dim eyaksu = Trim(dr("ys_code") & "")
            Dim yhang = Trim(dr("ys_hcode") & "")

            sheet.Cells(i, sheet.Columns("코드").Index).Value = eyaksu
            sheet.Cells(i, sheet.Columns("전산코드").Index).Value = Trim(dr("jk_ycode") & "")

            ' In English-name mode the two name columns swap their headers and contents. The 명칭
            ' column then holds the English name, and that column is what double-click and the
            ' query-table button read.
            If Me.com_SearchGubun.SelectedIndex = 3 Then   '영문명칭으로 검색일때
                sheet.ColumnHeader.Cells(0, sheet.Columns("명칭").Index).Value = "영문명칭"
                sheet.ColumnHeader.Cells(0, sheet.Columns("영문명칭").Index).Value = "명칭"
                sheet.Cells(i, sheet.Columns("명칭").Index).Value = Trim(dr("jk_engname") & "")
                sheet.Cells(i, sheet.Columns("영문명칭").Index).Value = Trim(dr("jk_kormyung") & "")
            Else
                sheet.ColumnHeader.Cells(0, sheet.Columns("명칭").Index).Value = "명칭"
                sheet.ColumnHeader.Cells(0, sheet.Columns("영문명칭").Index).Value = "영문명칭"
                sheet.Cells(i, sheet.Columns("명칭").Index).Value = Trim(dr("jk_kormyung") & "")
                sheet.Cells(i, sheet.Columns("영문명칭").Index).Value = Trim(dr("jk_engname") & "")
            End If

            sheet.Cells(i, sheet.Columns("항").Index).Value = yhang
            sheet.Cells(i, sheet.Columns("목").Index).Value = Trim(dr("ys_mcode") & "")
            sheet.Cells(i, sheet.Columns("단가").Index).Value = Trim(dr("jk_bodanga") & "")
            sheet.Cells(i, sheet.Columns("퇴장").Index).Value = Trim(dr("jk_tejang") & "")
            sheet.Cells(i, sheet.Columns("예외").Index).Value = Trim(dr("ys_yewe") & "")
            sheet.Cells(i, sheet.Columns("급여").Index).Value = Trim(dr("jk_bogu") & "")
            sheet.Cells(i, sheet.Columns("가산").Index).Value = Trim(dr("jk_bogasan") & "")
            sheet.Cells(i, sheet.Columns("적용일자").Index).Value = Trim(dr("jk_ymd") & "")
            sheet.Cells(i, sheet.Columns("중지일자").Index).Value = Trim(dr("ys_jungji") & "")
            sheet.Cells(i, sheet.Columns("분류").Index).Value = Trim(dr("ys_bunryu") & "")
            sheet.Cells(i, sheet.Columns("코드구분").Index).Value = Trim(dr("ys_yakgu") & "")
            sheet.Cells(i, sheet.Columns("원내").Index).Value = Trim(dr("ys_wechk") & "")
            sheet.Cells(i, sheet.Columns("약품구분").Index).Value = Trim(dr("ys_etc1") & "")
            sheet.Cells(i, sheet.Columns("Etc2").Index).Value = Trim(dr("ys_etc2") & "")
            sheet.Cells(i, sheet.Columns("진료실").Index).Value = Trim(dr("ys_jinchal") & "")
            sheet.Cells(i, sheet.Columns("Etc3").Index).Value = Trim(dr("ys_etc3") & "")
            If Hanbang = False Then
                sheet.Cells(i, sheet.Columns("Etc4").Index).Value = Trim(dr("ys_etc4") & "")
                Dim strSutakgu = Trim(dr("ys_sutakgu") & "")
                ' Non-Hanbang rows of hcode 09 with a ys_sutakgu other than "00" or empty are
                ' tinted light green. A stored color or the gray rule below can still override it.
                If yhang = "09" AndAlso strSutakgu <> "00" And strSutakgu <> "" Then
                    sheet.Cells(i, 0, i, sheet.ColumnCount - 1).BackColor = Color.FromArgb(227, 254, 201)
                End If
            End If

            Dim tmpColor As Color
            If colorDict.TryGetValue(eyaksu, tmpColor) Then
                ' A stored black color is skipped, so black never paints a row. The color pickers
                ' delete black instead of storing it.
                If tmpColor <> Color.Black Then
                    sheet.Cells(i, 0, i, sheet.ColumnCount - 1).BackColor = tmpColor
                End If
            End If

            ' For hcode 03 or 04, in-house rows get blue text. Rows with a positive jk_tejang and
            ' ys_yakgu "3" get a gray background, applied last, so it wins over the green tint and
            ' stored colors.
            If (yhang = "03" Or yhang = "04") And Trim(dr("ys_wechk") & "") = "1" Then
                sheet.Cells(i, 0, i, sheet.ColumnCount - 1).ForeColor = Color.Blue
            End If
            If (yhang = "03" Or yhang = "04") And myVal(Trim(dr("jk_tejang") & "")) > 0 And Trim(dr("ys_yakgu") & "") = "3" Then
                sheet.Cells(i, 0, i, sheet.ColumnCount - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&HC0C0C0)
            End If

        Next
        sheet = Nothing
        fDt = Nothing
LabelExit:

    End Sub

    ''' <summary>
    ''' Binds each filter combo to a key/value dictionary, so that SelectedValue is the key and the
    ''' text is the label. com_Hcode starts with only 전체; its real list is loaded in
    ''' com_Hcode_Enter.
    ''' </summary>
    Sub Environment_Setting()
        Dim dicGubun As New Dictionary(Of String, String)
        With dicGubun
            .Add("0", "전체")
            .Add("1", "진료")
        End With
        Me.com_gubun.DataSource = New BindingSource(dicGubun, Nothing)
        Me.com_gubun.DisplayMember = "Value"
        Me.com_gubun.ValueMember = "Key"

        '------------------------------------------------------------------------------------------------
        ' 서식분류(대)
        '------------------------------------------------------------------------------------------------
        Dim dicHang As New Dictionary(Of String, String)
        With dicHang
            .Add("00", "전체")
        End With
        Me.com_Hcode.DataSource = New BindingSource(dicHang, Nothing)
        Me.com_Hcode.DisplayMember = "Value"
        Me.com_Hcode.ValueMember = "Key"

        '------------------------------------------------------------------------------------------------
        ' 서식분류(중)
        '------------------------------------------------------------------------------------------------
        Me.com_Mcode.Items.Clear()
        Dim dicMok As New Dictionary(Of String, String)
        With dicMok
            .Add("00", "전체")
        End With
        Me.com_Mcode.DataSource = New BindingSource(dicMok, Nothing)
        Me.com_Mcode.DisplayMember = "Value"
        Me.com_Mcode.ValueMember = "Key"

        '------------------------------------------------------------------------------------------------
        ' 급여구분
        '------------------------------------------------------------------------------------------------
        Me.com_Gasan.Items.Clear()
        ' Each key is the jk_bogu value that YsSeek filters by. Key "3" matches the value that
        ' chk_Bigup forces.
        Dim dicGasan As New Dictionary(Of String, String)
        With Me.com_Gasan
            dicGasan.Add("0", "전체")
            dicGasan.Add("1", "보험100%")
            dicGasan.Add("3", "비급여")
            dicGasan.Add("4", "100/100")
            dicGasan.Add("5", "삭제")
            dicGasan.Add("6", "공상제외")
            .DataSource = New BindingSource(dicGasan, Nothing)
            .DisplayMember = "Value"
            .ValueMember = "Key"
        End With
    End Sub
    ''' <summary>
    ''' Picks the table set: base names for standard codes and h-prefixed names when Hanbang is
    ''' True. YsSeek, the combo loaders and the query-table check read the chosen names.
    ''' </summary>
    Private Sub TABLE_NAME()
        If Me.Hanbang = False Then
            YSTABLE = "ys"
            YJTABLE = "yj"
            KTTABLE = "kt"
            BRTABLE = "br"
            YSQTABLE = "ysquery"
        Else
            YSTABLE = "hys"
            YJTABLE = "hyj"
            KTTABLE = "hkt"
            BRTABLE = "hbr"
            YSQTABLE = "hysquery"
        End If
    End Sub
    ''' <summary>
    ''' Setup runs in a fixed order: table names, then combo bindings, then default control values,
    ''' and FormLoad goes True last. The checkbox and combo changes made here therefore do not start
    ''' searches.
    ''' </summary>
    Private Sub frmYscode_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TABLE_NAME()
        Environment_Setting()

        ' 기본으로 외래원내 체크되게 세팅
        If UCase(Trim(WSREC.Setup94)) = "Y" And Trim(Weibgu) = "1" Then
            chk_wechk.Checked = True
        Else
            chk_wechk.Checked = False
        End If

        ' Index 2 is the Korean-name search mode.
        Me.com_SearchGubun.SelectedIndex = 2

        TxtSelectALL(txt_SearchCode)

        SpreadSetCursor(Me)
        Me.FormLoad = True
    End Sub

    ''' <summary>
    ''' Turns the chosen tab's syllable into a search range whose upper bound is the next tab's
    ''' syllable. 전 clears the range, and 하 has no upper bound.
    ''' </summary>
    Private Sub SuperTabStrip1_ItemClick(sender As Object, e As EventArgs) Handles Tab_Schar.ItemClick
        sChar = Trim(Me.Tab_Schar.SelectedTab.Text)
        Select Case Trim(sChar)
            Case "전"
                sChar = ""
                eChar = ""
            Case "가"
                sChar = "가"
                eChar = "나"
            Case "나"
                sChar = "나"
                eChar = "다"
            Case "다"
                sChar = "다"
                eChar = "라"
            Case "라"
                sChar = "라"
                eChar = "마"
            Case "마"
                sChar = "마"
                eChar = "바"
            Case "바"
                sChar = "바"
                eChar = "사"
            Case "사"
                sChar = "사"
                eChar = "아"
            Case "아"
                sChar = "아"
                eChar = "자"
            Case "자"
                sChar = "자"
                eChar = "차"
            Case "차"
                sChar = "차"
                eChar = "카"
            Case "카"
                sChar = "카"
                eChar = "타"
            Case "타"
                sChar = "타"
                eChar = "파"
            Case "파"
                sChar = "파"
                eChar = "하"
            Case "하"
                sChar = "하"
                eChar = ""
        End Select

        YsSeek(, sChar, eChar)
    End Sub

    ''' <summary>
    ''' Shared by both checkboxes: any change re-runs the search from the first page with the
    ''' current Hangul range.
    ''' </summary>
    Private Sub chk_wechk_CheckValueChanged(sender As Object, e As EventArgs) Handles chk_wechk.CheckValueChanged, chk_Bigup.CheckValueChanged
        If Me.FormLoad Then
            YsSeek(, sChar, eChar)
        End If
    End Sub
    Private Sub com_Hcode_DropDown(sender As Object, e As EventArgs) Handles com_Hcode.DropDown
        Me.ComDropCh = True
    End Sub
    ''' <summary>
    ''' Rebuilds the mcode list only for a user pick made after opening the dropdown. The flag is
    ''' cleared before querying, so a later programmatic change is ignored.
    ''' </summary>
    Private Sub com_Hcode_SelectedValueChanged(sender As Object, e As EventArgs) Handles com_Hcode.SelectedValueChanged
        If Me.FormLoad = False Then Exit Sub
        If Me.ComDropCh = False Then Exit Sub

        Dim dicMok As New Dictionary(Of String, String)
        With dicMok
            .Add("00", "전체")
        End With
        Me.ComDropCh = False

        ' Loads the sub-items of the chosen hcode: kt codes that start with it and whose
        ' characters 3-4 are not "00". For example, kt_code "0301" becomes key "01", shown as "01
        ' " plus its name. Because the SQL excludes "00", the 전체 key never collides; a repeated
        ' key would make Dictionary.Add throw.
        If Me.com_Hcode.SelectedValue <> "00" Then
            Dim ktSql = $"
SELECT kt_code, kt_myung FROM {KTTABLE} 
WHERE kt_code LIKE '{SqlEscape(CStr(Me.com_Hcode.SelectedValue))}%'
AND MID(kt_code, 3, 2) <> '00' 
ORDER BY MID(kt_code, 3, 2) ASC "

            Dim dt = My_SELECT(DbConnection, ktSql, WSREC.DBDir)

            If dt.Rows.Count > 0 Then
                For Each dr As DataRow In dt.Rows
                    Dim kt As KtModel = New KtModel(dr)
                    Dim code As String = Mid(kt.Code, 3, 2)

                    dicMok.Add(code, $"{code} {kt.Myung}")
                Next
            End If
            dt.Dispose()
        End If

        Me.com_Mcode.DataSource = New BindingSource(dicMok, Nothing)
        Me.com_Mcode.DisplayMember = "Value"
        Me.com_Mcode.ValueMember = "Key"
        YsSeek(, sChar, eChar)
    End Sub

    ''' <summary>
    ''' Switches between all codes and the codes registered for this room.
    ''' </summary>
    Private Sub com_gubun_SelectedValueChanged(sender As Object, e As EventArgs) Handles com_gubun.SelectedValueChanged
        '---------------------------------------------------------------------------
        ' 쿼리에 기록된 코드
        '---------------------------------------------------------------------------
        If Me.FormLoad Then
            YsSeek(, sChar, eChar)
        End If
    End Sub
    Private Sub com_Mcode_SelectedValueChanged(sender As Object, e As EventArgs) Handles com_Mcode.SelectedValueChanged
        If Me.FormLoad Then
            YsSeek(, sChar, eChar)
        End If
    End Sub
    Private Sub com_Gasan_SelectedValueChanged(sender As Object, e As EventArgs) Handles com_Gasan.SelectedValueChanged
        If Me.FormLoad Then
            YsSeek(, sChar, eChar)
        End If
    End Sub

    ''' <summary>
    ''' Sets the IME to Latin input for code and English-name searches and to Hangul input
    ''' otherwise, judged by the combo's visible text.
    ''' </summary>
    Private Sub txt_SearchCode_GotFocus(sender As Object, e As EventArgs) Handles txt_SearchCode.GotFocus
        Dim gubun As String = com_SearchGubun.Text
        Select Case gubun
            Case "코드", "영문명칭"
                Me.txt_SearchCode.ImeMode = ImeMode.Alpha
            Case Else
                Me.txt_SearchCode.ImeMode = ImeMode.Hangul
        End Select
    End Sub

    Private Sub txt_searchcode_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_SearchCode.KeyDown
        Dim serGubun As String = CStr(Me.com_SearchGubun.SelectedValue)
        Dim searchCode As String = Me.txt_SearchCode.Text

        ' Enter searches from the first page. If rows came back, focus moves to the grid and the
        ' whole first row is selected, ready for Enter to pick it.
        If e.KeyCode = Keys.Enter Then
            YsSeek(, sChar, eChar)
            Dim sheet = sprCode.ActiveSheet
            If sheet.RowCount > 0 Then
                sprCode.Focus()
                sheet.SetActiveCell(0, 0)
                sheet.AddSelection(0, 0, 1, sheet.ColumnCount)
            End If
            sheet = Nothing
        End If
    End Sub

    Private Sub com_searchgubun_SelectedValueChanged(sender As Object, e As System.EventArgs) Handles com_SearchGubun.SelectedValueChanged
    End Sub

    ''' <summary>
    ''' Stores the active row's color for this room. Requires insert permission and a non-empty code
    ''' in the active row.
    ''' </summary>
    Private Sub ColorPickerDropDown1_SelectedColorChanged(sender As Object, e As EventArgs) Handles ColorPickerDropDown1.SelectedColorChanged
        If FormLoad = False Then Exit Sub

        ' ColorTranslator.ToOle gives a BGR integer, and Hex pads it to six digits. For example,
        ' Color.Red becomes FF and then "0000FF", and black becomes "000000", which removes the
        ' stored color.
        Dim newColor As String = Hex(ColorTranslator.ToOle(ColorPickerDropDown1.SelectedColor)).PadLeft(6, "0"c)
        Dim SqlSt As String
        Dim tbName As String
        Dim eyaksu As String = ""
        Dim i As Integer = 0

        If Trim(mUsrR.aInsert) <> "1" Then
            Msg(mUsrR.Name & "님은 `입력`권한이 없습니다.!!" & vbCrLf & vbCrLf & "권한관리자에게 문의하세요.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        With sprCode.ActiveSheet
            i = .ActiveRowIndex

            eyaksu = Trim(.Cells(i, .Columns("코드").Index).Text)
            If Trim(eyaksu) = "" Then
                Exit Sub
            End If
        End With


        If Me.Hanbang = False Then
            tbName = "yscolor"
        Else
            tbName = "hyscolor"
        End If


        If Trim(eyaksu) <> "" Then
            If newColor = "000000" Then
                SqlSt = ""
                SqlSt = SqlSt & vbCrLf & "DELETE FROM  " & tbName
                SqlSt = SqlSt & vbCrLf & "WHERE yc_jinchal = '" & SqlEscape(Jinchal) & "'"
                SqlSt = SqlSt & vbCrLf & "  AND yc_code = '" & SqlEscape(eyaksu) & "'"
                My_EXECUTE(DbConnection, SqlSt, WSREC.DBDir)
            Else
                SqlSt = ""
                ' REPLACE INTO inserts a new row or overwrites an existing one with the same key,
                ' so repeated picks keep one color per room and code.
                SqlSt = SqlSt & vbCrLf & "REPLACE INTO   " & tbName
                SqlSt = SqlSt & vbCrLf & "( yc_jinchal, yc_code, yc_color ) "
                SqlSt = SqlSt & vbCrLf & " VALUES ( "
                SqlSt = SqlSt & vbCrLf & "'" & SqlEscape(Jinchal) & "', '" & SqlEscape(eyaksu) & "',  '" & newColor & "' ) "
                My_EXECUTE(DbConnection, SqlSt, WSREC.DBDir)
            End If
        End If

        ' The grid is rebuilt from the first page so the stored color shows. This also drops any
        ' rows appended by scrolling.
        YsSeek(, sChar, eChar)

    End Sub

    ''' <summary>
    ''' Same permission and row checks as above, but the color is stored under yc_jinchal '00'
    ''' instead of a room.
    ''' </summary>
    Private Sub ColorPickerDropDown2_SelectedColorChanged(sender As Object, e As EventArgs) Handles ColorPickerDropDown2.SelectedColorChanged
        If FormLoad = False Then Exit Sub

        Dim eyaksu As String = ""
        Dim SqlSt As String
        Dim newColor As String = Hex(ColorTranslator.ToOle(ColorPickerDropDown2.SelectedColor)).PadLeft(6, "0"c)
        Dim irow As Integer = 0
        Dim tbName As String

        If Trim(mUsrR.aInsert) <> "1" Then
            Msg(mUsrR.Name & "님은 `입력`권한이 없습니다.!!" & vbCrLf & vbCrLf & "권한관리자에게 문의하세요.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        With sprCode.ActiveSheet
            irow = .ActiveRowIndex

            eyaksu = Trim(.Cells(irow, .Columns("코드").Index).Text)

            If Trim(eyaksu) = "" Then
                Exit Sub
            End If

        End With


        If Me.Hanbang = False Then
            tbName = "yscolor"
        Else
            tbName = "hyscolor"
        End If

        If Trim(eyaksu) <> "" Then


            If newColor = "000000" Then
                SqlSt = ""
                SqlSt = SqlSt & vbCrLf & "DELETE FROM  " & tbName
                SqlSt = SqlSt & vbCrLf & "WHERE yc_jinchal = '00'"
                SqlSt = SqlSt & vbCrLf & "  AND yc_code = '" & SqlEscape(eyaksu) & "'"
                My_EXECUTE(DbConnection, SqlSt, WSREC.DBDir)
                ' After a delete the method returns without repainting, so the row keeps its
                ' current color until the next search.
                Exit Sub
            Else
                SqlSt = ""
                SqlSt = SqlSt & vbCrLf & "REPLACE INTO   " & tbName
                SqlSt = SqlSt & vbCrLf & "( yc_jinchal, yc_code, yc_color ) "
                SqlSt = SqlSt & vbCrLf & " VALUES ( "
                SqlSt = SqlSt & vbCrLf & "'00', '" & SqlEscape(eyaksu) & "',  '" & newColor & "' ) "
                My_EXECUTE(DbConnection, SqlSt, WSREC.DBDir)
            End If
        End If

        With sprCode.ActiveSheet
            ' A stored color is painted straight onto the row, without a re-search, which keeps
            ' the scroll position.
            .Cells(irow, 0, irow, .ColumnCount - 1).BackColor = ColorPickerDropDown2.SelectedColor
        End With

    End Sub

    ''' <summary>
    ''' Color for the current room, from the room picker. A delete returns without repainting, while
    ''' a stored color is painted in place.
    ''' </summary>
    Private Sub ColorPickerDropDown3_SelectedColorChanged(sender As Object, e As EventArgs) Handles cp진료실색지정.SelectedColorChanged
        If FormLoad = False Then Exit Sub

        Dim eyaksu As String = ""
        Dim SqlSt As String
        Dim newColor As String = Hex(ColorTranslator.ToOle(cp진료실색지정.SelectedColor)).PadLeft(6, "0"c)
        Dim irow As Integer = 0
        Dim tbName As String

        If Trim(mUsrR.aInsert) <> "1" Then
            Msg(mUsrR.Name & "님은 `입력`권한이 없습니다.!!" & vbCrLf & vbCrLf & "권한관리자에게 문의하세요.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        With sprCode.ActiveSheet
            irow = .ActiveRowIndex

            eyaksu = Trim(.Cells(irow, .Columns("코드").Index).Text)
            If Trim(eyaksu) = "" Then
                Exit Sub
            End If

        End With

        If Me.Hanbang = False Then
            tbName = "yscolor"
        Else
            tbName = "hyscolor"
        End If
        If Trim(eyaksu) <> "" Then

            If newColor = "000000" Then
                SqlSt = ""
                SqlSt = SqlSt & vbCrLf & "DELETE FROM  " & tbName
                SqlSt = SqlSt & vbCrLf & "WHERE yc_jinchal = '" & SqlEscape(Jinchal) & "'"
                SqlSt = SqlSt & vbCrLf & "  AND yc_code = '" & SqlEscape(eyaksu) & "'"
                My_EXECUTE(DbConnection, SqlSt, WSREC.DBDir)
                Exit Sub
            Else
                SqlSt = ""
                SqlSt = SqlSt & vbCrLf & "REPLACE INTO  " & tbName
                SqlSt = SqlSt & vbCrLf & "( yc_jinchal, yc_code, yc_color ) "
                SqlSt = SqlSt & vbCrLf & " VALUES ( "
                SqlSt = SqlSt & vbCrLf & "'" & SqlEscape(Jinchal) & "', '" & SqlEscape(eyaksu) & "',  '" & newColor & "' ) "
                My_EXECUTE(DbConnection, SqlSt, WSREC.DBDir)
            End If
        End If

        With sprCode.ActiveSheet
            .Cells(irow, 0, irow, .ColumnCount - 1).BackColor = cp진료실색지정.SelectedColor
        End With

    End Sub

    ''' <summary>
    ''' Registers the active row's code in the room's query table. This works only in the 전체 view,
    ''' and only when both the room and the code are non-empty.
    ''' </summary>
    Private Sub btn_jJinchal_ys_Click(sender As Object, e As EventArgs) Handles btn_jJinchal_ys.Click
        Dim i As Integer = 0
        Dim fDt As New DataTable()
        Dim SqlSt As String

        Dim eyaksu As String = ""
        Dim yaksuname As String = ""
        Dim hangmok As String = ""
        Dim ysqueryTable As String = IIf(Hanbang, "hysquery", "ysquery")

        If Me.com_gubun.SelectedIndex <> 0 Then Exit Sub

        With sprCode.ActiveSheet
            i = .ActiveRowIndex

            eyaksu = Trim(.Cells(i, .Columns("코드").Index).Text)
            If Trim(eyaksu) = "" Then
            Else
                yaksuname = Trim(.Cells(i, .Columns("명칭").Index).Text)
                ' hangmok joins hcode and mcode. For example, "03" and "01" become "0301".
                hangmok = Trim(.Cells(i, .Columns("항").Index).Text) & Trim(.Cells(i, .Columns("목").Index).Text)
            End If
        End With

        If Trim(Jinchal) = "" Or Trim(eyaksu) = "" Then Exit Sub

        Dim sqlquery As String = " SELECT * FROM " & ysqueryTable
        sqlquery = sqlquery & " WHERE ys_code = '" & SqlEscape(eyaksu) & "' "
        sqlquery = sqlquery & "  AND ys_jinchal = '" & SqlEscape(Jinchal) & "' "

        fDt = My_SELECT(DbConnection, sqlquery, WSREC.DBDir)

        ' An existing registration is reported and not written again, so each room keeps at most
        ' one entry per code.
        If fDt.Rows.Count = 0 Then
            SqlSt = " REPLACE INTO " & ysqueryTable
            SqlSt = SqlSt & " ( ys_jinchal, ys_code, ys_myung, ys_hmcode ) "
            SqlSt = SqlSt & " VALUES ( "
            SqlSt = SqlSt & "  '" & SqlEscape(Jinchal) & "', '" & SqlEscape(eyaksu) & "', '" & SqlEscape(yaksuname) & "','" & SqlEscape(hangmok) & "' ) "
            My_EXECUTE(DbConnection, SqlSt, WSREC.DBDir)
        Else
            Msg("이미 등록된 코드입니다.!!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

    End Sub

    Sub textFocus()
        Me.txt_SearchCode.Focus()
        Me.txt_SearchCode.SelectAll()
    End Sub


    ''' <summary>
    ''' Reloads the hcode list each time the combo gains focus. FormLoad is cleared meanwhile, so
    ''' the rebind cannot start a search, and the earlier selection is restored by its key.
    ''' </summary>
    Private Sub com_Hcode_Enter(sender As Object, e As EventArgs) Handles com_Hcode.Enter
        FormLoad = False
        Dim strHcodeVal As String = Me.com_Hcode.SelectedValue
        Me.com_Hcode.DataSource = Nothing
        Dim dicMok As New Dictionary(Of String, String)
        With dicMok
            .Add("00", "전체")
        End With

        ' Top-level kt rows: the first two characters between 01 and 15, and characters 3-4 equal
        ' to "00". The first two characters become the key.
        Dim ktSql = $"
 
SELECT kt_code, kt_myung
FROM {KTTABLE}
WHERE LEFT(kt_code, 2) >= '01'
AND LEFT(kt_code, 2) <= '15'
AND MID(kt_code, 3, 2) = '00'
ORDER BY kt_code ASC "

        Dim dt = My_SELECT(DbConnection, ktSql, WSREC.DBDir)

        If dt.Rows.Count > 0 Then
            For Each dr As DataRow In dt.Rows
                Dim kt As KtModel = New KtModel(dr)
                Dim code As String = Mid(kt.Code, 1, 2)

                dicMok.Add(code, $"{code} {kt.Myung}")
            Next
        End If

        Me.com_Hcode.DataSource = New BindingSource(dicMok, Nothing)
        Me.com_Hcode.DisplayMember = "Value"
        Me.com_Hcode.ValueMember = "Key"

        If strHcodeVal <> "" Then
            Me.com_Hcode.SelectedValue = strHcodeVal
        End If
        FormLoad = True
    End Sub

    ''' <summary>
    ''' A right click first clears the grid's context menu. Only the listed PGName contexts get a
    ''' color menu back: pop_bColor for 병동등록 and pop_jColor otherwise.
    ''' </summary>
    Private Sub sprCode_CellClick(sender As Object, e As CellClickEventArgs) Handles sprCode.CellClick
        If e.Button = MouseButtons.Right Then
            pop_menu.SetContextMenuEx(sprCode, Nothing)

            If PGName = "병동등록" Or Strings.Right(PGName, 3) = "진료실" Or Strings.Right(PGName, 4) = "수납등록" Then
                If Hanbang Then
                    btn_bPInformation.Visible = False
                    btn_jPInformation.Visible = False
                Else
                    ' The three pickers are set to the clicked row's color with FormLoad off, so
                    ' their change handlers neither write the database nor repaint.
                    Me.FormLoad = False
                    Dim tmpColor = sprCode.ActiveSheet.Cells(e.Row, 0).BackColor
                    cp진료실색지정.SelectedColor = tmpColor
                    ColorPickerDropDown1.SelectedColor = tmpColor
                    ColorPickerDropDown2.SelectedColor = tmpColor
                    Me.FormLoad = True
                End If
                pop_menu.SetContextMenuEx(sprCode, IIf(PGName = "병동등록", pop_bColor, pop_jColor))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Hands the row's code, system code, name and exception flag to the owner. An owner that
    ''' implements IPublicMain gets a typed call; any other owner gets a late-bound tab-separated
    ''' string followed by a parameterless call.
    ''' </summary>
    Private Sub sprCode_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprCode.CellDoubleClick
        Dim sheet = sprCode.ActiveSheet

        Dim Vot As New CallVariableModel

        Vot.code = Trim(sheet.Cells(e.Row, sheet.Columns("코드").Index).Text)
        If Vot.code = "" Then
            Exit Sub
        End If
        Vot.yCode = Trim(sheet.Cells(e.Row, sheet.Columns("전산코드").Index).Text)
        Vot.myung = Trim(sheet.Cells(e.Row, sheet.Columns("명칭").Index).Text)
        Vot.yewe = Trim(sheet.Cells(e.Row, sheet.Columns("예외").Index).Text)

        If TypeOf (Public_Main) Is IPublicMain Then
            Dim publicMain = CType(Public_Main, IPublicMain)
            publicMain.Read_YakCode(Vot)
        Else
            Public_Main.YakCodeString = $"{Vot.code}{vbTab}{Vot.yCode}{vbTab}{Vot.myung}{vbTab}{Vot.yewe}"
            Public_Main.Read_YakCode()
        End If

    End Sub

    Private Sub sprCode_KeyDown(sender As Object, e As KeyEventArgs) Handles sprCode.KeyDown
        With sprCode.ActiveSheet
            If .RowCount = 0 Then
                Exit Sub
            End If
            If e.KeyCode = Keys.Enter Then
                ' Enter on the grid behaves like a double-click on the active row.
                Call sprCode_CellDoubleClick(sender, New CellClickEventArgs(sprCode.GetRootWorkbook(), .ActiveRowIndex, 0, 0, 0, MouseButtons.Left, False, False))
            End If
        End With

    End Sub

    ''' <summary>
    ''' Loads more rows as the grid scrolls. Once the bottom visible row is the last loaded row, the
    ''' next batch is fetched from offset RowCount. For example, showing row 99 of 100 requests rows
    ''' 100 onward.
    ''' </summary>
    Private Sub sprCode_TopChange(sender As Object, e As TopChangeEventArgs) Handles sprCode.TopChange
        Dim lCount As Integer
        Dim sheet As SheetView
        lCount = CType(Me.sprCode, FpSpread).GetViewportBottomRow(0)
        sheet = Me.sprCode.ActiveSheet
        If sheet.RowCount < 1 Then
            Exit Sub
        ElseIf lCount <> sheet.RowCount - 1 Then
            Exit Sub
        Else
            YsSeek(sheet.RowCount, sChar, eChar)
        End If
        sheet = Nothing
    End Sub

    ''' <summary>
    ''' Tooltip for the two name columns only. When both names are equal, or both are judged Korean,
    ''' it shows just the hovered cell. Otherwise it shows both names, each under a label chosen by
    ''' isKorean. The leading empty entry starts the tip with a blank line.
    ''' </summary>
    Private Sub sprCode_TextTipFetch(sender As Object, e As TextTipFetchEventArgs) Handles sprCode.TextTipFetch
        Dim sheet = sprCode.Sheets(0)

        If sheet.RowCount = 0 Then
            Exit Sub
        End If

        Dim 명칭Col = sheet.Columns("명칭").Index
        Dim 영문명칭Col = sheet.Columns("영문명칭").Index

        If Not (e.Column = 명칭Col OrElse e.Column = 영문명칭Col) Then
            Exit Sub
        End If

        Dim krName = Trim(sheet.Cells(e.Row, 명칭Col).Value)
        Dim enName = Trim(sheet.Cells(e.Row, 영문명칭Col).Value)

        Dim tipText As New List(Of String)
        Dim krKorean = isKorean(krName)
        Dim enKorean = isKorean(enName)

        tipText.Add("")
        If krName = enName OrElse (krKorean AndAlso enKorean) Then

            tipText.Add($"{sheet.Cells(e.Row, e.Column).Value}{vbCrLf} ")
        Else
            tipText.Add($" ━━ {If(krKorean, "한글명칭", "영문명칭")} ━━")
            tipText.Add($"{krName}{vbCrLf}")
            tipText.Add($" ━━ {If(enKorean, "한글명칭", "영문명칭")} ━━")
            tipText.Add($"{enName}{vbCrLf} ")
        End If

        e.ShowTip = True
        e.TipText = Join(tipText.ToArray(), vbCrLf)
        sheet = Nothing

    End Sub


    ''' <summary>
    ''' Outside Hanbang, while a name mode is active and the setting allows it, typing switches
    ''' between English-name mode (text judged English) and Korean-name mode. Changing the mode does
    ''' not start a search.
    ''' </summary>
    Private Sub txt_SearchCode_TextChanged(sender As Object, e As EventArgs) Handles txt_SearchCode.TextChanged
        If Me.Hanbang = True Then
        Else
            If Me.com_SearchGubun.SelectedIndex < 2 Then Exit Sub
            Dim sText As String = Trim(Me.txt_SearchCode.Text)
            If SettingsBool.진료실_약수가영문명칭자동변경해제 = True Then Exit Sub
            If sText <> "" AndAlso isEnglish(sText) Then
                Me.com_SearchGubun.SelectedIndex = 3
            Else
                Me.com_SearchGubun.SelectedIndex = 2
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets every filter to its default and searches from the first page. sChar and eChar are not
    ''' reset, so the Hangul tab range stays. While FormLoad is True, several of these assignments
    ''' can also fire the change handlers, which search on their own.
    ''' </summary>
    Public Sub YsInit()
        Me.com_gubun.SelectedIndex = 0
        Me.com_Hcode.SelectedIndex = 0
        Me.com_Mcode.SelectedIndex = 0
        Me.com_Gasan.SelectedIndex = 0
        Me.com_SearchGubun.SelectedIndex = 2
        Me.txt_SearchCode.Text = ""
        Me.chk_wechk.Checked = True
        Me.chk_Bigup.Checked = False

        YsSeek(, sChar, eChar)
    End Sub
    ''' <summary>
    ''' Shared by both info buttons. Only rows of hcode 03 or 04 whose 코드구분 is at least "3" open the
    ''' drug info. The comparison is on strings, so "3" passes and "10" does not.
    ''' </summary>
    Private Async Sub btn_jPInformation_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_jPInformation.Click, btn_bPInformation.Click
        Dim i As Integer = 0
        Dim eyaksu As String = ""
        Dim hangmok As String = ""
        Dim kuSeApply As String = ""
        With sprCode.ActiveSheet
            i = .ActiveRowIndex

            eyaksu = Trim(.Cells(i, .Columns("전산코드").Index).Text)
            If Trim(eyaksu) = "" Then
                Exit Sub
            End If
            hangmok = Trim(.Cells(i, .Columns("항").Index).Text)
            Trim(.Cells(i, .Columns("목").Index).Text)
            kuSeApply = Trim(.Cells(i, .Columns("코드구분").Index).Text)

        End With

        If Trim(eyaksu) <> "" And (Trim(hangmok) = "03" Or Trim(hangmok) = "04") And Trim(kuSeApply) >= "3" Then
            Await MediInfoShow(eyaksu)
        End If
    End Sub
    ''' <summary>
    ''' If either setup flag enables it, the info is looked up through CspSeek.MediInfo using the
    ''' Yoyangno of Saup. Otherwise, unless Setup64 is "Y", the DUR engine is loaded by reflection,
    ''' and any exception from it is swallowed. With Setup64 "Y" and neither flag set, nothing is
    ''' shown.
    ''' </summary>
    Async Function MediInfoShow(ByVal yCode As String) As Task

        Dim yoyangno As String = ""

        If UCase(Mid(Public_Main.SETUP111, 1, 1)) = "Y" OrElse Val(WSREC.Setup111) > 0 Then
            yoyangno = PatientSetupRecords(Saup).Yoyangno
            Await Ref.CspSeek.MediInfo(yCode, BasePath, yoyangno)
        ElseIf UCase(WSREC.Setup64) <> "Y" Then
            Try
                DllReflection("cspHiraDUREngine.dll", "clsHiraDUREngine").HIRADURMediInfo(Public_Main.durClient, yCode)
            Catch ex As Exception
            End Try
        End If
    End Function
End Class
