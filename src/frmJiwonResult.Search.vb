Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports cspModCommon.modCommon

Partial Public Class frmJiwonResult
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Fills com_Ymd with each distinct gd_ymd for the chart from the table named "gd" plus Gubun,
    ''' newest first. A date gets a "(*)" suffix when PandokChk finds a checked gd09 row for it.
    ''' Returns False only when the query is empty and the pandokResult fallback also finds nothing.
    ''' Ymd is ByRef: when it is not among the listed dates, the caller gets back the newest listed
    ''' date.
    ''' </summary>
    Public Function ChYmdAdd(ByVal Saup As String, ByVal Chart As String, ByVal Yuhyung As String,
    ByRef Ymd As String, ByVal Gubun As String) As Boolean

        Dim AdoRs As New DataTable

        Dim SQL As String
        Dim Jaehyun As String = ""
        Dim YmdChk As Boolean
        Dim ChkTable As String = ""

        com_Ymd.Items.Clear()
        YmdChk = False

        ' The table name is built from Gubun, so Gubun "05" reads gd05 and "03" reads gd03.
        ChkTable = "gd" & Gubun
        SQL = ""
        SQL += vbLf + "SELECT gd_ymd"
        SQL += vbLf + "FROM " & ChkTable & ""
        SQL += vbLf + "WHERE gd_chart = '" & Chart & "' "

        ' When Hanbang is True the saup filter is dropped, and rows from every saup for the chart
        ' are listed.
        If Public_Main.Hanbang = False Then
            SQL += vbLf + "  AND gd_saup = '" & Saup & "' "
        End If

        ' "03" must match exactly. "05" is a string comparison, so "05", "06", "10" and so on all
        ' pass. Any other Gubun adds no gubun condition at all.
        If Trim(Gubun) = "03" Then
            SQL += vbLf + "  AND gd_gubun = '" & Gubun & "' "
        ElseIf Trim(Gubun) = "05" Then
            SQL += vbLf + "  AND gd_gubun >= '" & Gubun & "' "
        End If

        ' Rows with gd_dc = '1' are left out here and in every other query in these files.
        SQL += vbLf + "  AND gd_dc <> '1' "
        SQL += vbLf + "ORDER BY gd_ymd DESC "

        AdoRs = My_SELECT(DbConnection, SQL, WSREC.DBDir)

        ' When there are no rows, pandokResult is tried for the same date against gd09; that call
        ' also refills spr_PanDokResult. If it finds data, the send button is hidden and True is
        ' returned even though com_Ymd stays empty.
        If AdoRs.Rows.Count = 0 Then
            ChYmdAdd = False
            If pandokResult(Ymd, "09") = True Then
                btn_PanDokSend.Visible = False
                ChYmdAdd = True
            End If

            Exit Function
        End If

        ChYmdAdd = True

        ' Rows arrive sorted by date, so equal dates sit next to each other. Jaehyun holds the
        ' last date added, so a run like A, A, B yields two items, A and B.
        For I = 0 To AdoRs.Rows.Count - 1
            If Trim(Jaehyun) = Trim(AdoRs.Rows(I).Item("gd_ymd") & "") Then
            Else
                ' YmdChk records whether the caller's Ymd is one of the stored dates, which
                ' decides below whether Ymd is replaced.
                If Trim(Ymd) = Trim(AdoRs.Rows(I).Item("gd_ymd") & "") Then
                    YmdChk = True
                End If

                ' PandokChk runs one query per distinct date, so a long history costs one extra
                ' round trip per item.
                If PandokChk(Chart, Yuhyung, Trim(AdoRs.Rows(I).Item("gd_ymd") & "")) = True Then
                    com_Ymd.Items.Add(Dtrim(AdoRs.Rows(I).Item("gd_ymd")) & "(*)")
                Else
                    com_Ymd.Items.Add(Dtrim(AdoRs.Rows(I).Item("gd_ymd")))
                End If

                Jaehyun = Trim(AdoRs.Rows(I).Item("gd_ymd") & "")
            End If

        Next

        ' Only when Ymd was not found is the newest item selected and copied back. The first ten
        ' characters are kept and hyphens removed, which drops the "(*)" suffix when the date text
        ' is ten characters long. When Ymd was found, neither the combo selection nor Ymd is
        ' touched.
        If YmdChk = False And com_Ymd.Items.Count > 0 Then
            com_Ymd.SelectedIndex = 0
            Ymd = Replace(Microsoft.VisualBasic.Left(com_Ymd.Text, 10), "-", "")
        End If

        AdoRs = Nothing
    End Function
    ''' <summary>
    ''' True when gd09 holds at least one row for this chart, yuhyung and date with gd_gubun '09',
    ''' gd_chk '1' and gd_dc not '1'. Unlike the other queries here, there is no saup condition.
    ''' </summary>
    Private Function PandokChk(ByVal Chart As String, ByVal Yuhyung As String, ByVal Ymd As String) As Boolean

        Dim AdoRs As New DataTable
        Dim SQL As String

        SQL = ""
        SQL += vbLf + "SELECT gd_chart"
        SQL += vbLf + "FROM gd09  "
        SQL += vbLf + "WHERE gd_chart = '" & Chart & "'  "
        SQL += vbLf + " AND gd_yuhyung = '" & Yuhyung & "'  "
        SQL += vbLf + " AND gd_gubun =  '09'  "
        SQL += vbLf + " AND gd_chk = '1'  "
        SQL += vbLf + " AND gd_ymd = '" & Ymd & "' "
        SQL += vbLf + " AND gd_dc <> '1' "
        AdoRs = My_SELECT(DbConnection, SQL, WSREC.DBDir)
        PandokChk = False
        If AdoRs.Rows.Count > 0 Then
            PandokChk = True
        Else
            PandokChk = False
        End If
    End Function

    ''' <summary>
    ''' bo_key is read by fixed position: characters 1-2 are compared to saup, 6-13 to the chart,
    ''' and 21-28 are taken as the date. DISTINCT with DESC gives one combo item per date, newest
    ''' first, and no item is selected afterwards.
    ''' </summary>
    Public Sub BloodCombo(ByVal Saup As String, ByVal Chart As String)
        Dim AdoRs As New DataTable
        Dim SQL As String

        com_Ymd.Items.Clear()

        SQL = ""
        SQL += vbLf + "SELECT DISTINCT MID(bo_key, 21, 8 ) AS outymd"
        SQL += vbLf + "FROM bloodout "
        SQL += vbLf + "WHERE LEFT(bo_key, 2) = '" & Saup & "' "
        SQL += vbLf + "  AND MID(bo_key, 6, 8) = '" & Chart & "' "
        SQL += vbLf + "ORDER BY outymd DESC "
        AdoRs = My_SELECT(DbConnection, SQL, WSREC.DBDir)
        If AdoRs.Rows.Count > 0 Then
            For i = 0 To AdoRs.Rows.Count - 1
                com_Ymd.Items.Add(Dtrim(AdoRs.Rows(i).Item("Outymd")))
            Next
        End If
        AdoRs = Nothing
    End Sub

    ''' <summary>
    ''' Binds com_Labs and com_Part to code/name dictionaries whose first entry is "00". mSearch
    ''' treats "00" as "no filter".
    ''' </summary>
    Public Sub Environment_Setting()
        Dim AdoRs As New DataTable
        Dim SQL As String

        Dim dicLabCode As Dictionary(Of String, String)


        SQL = ""
        SQL += vbLf + "SELECT lb_code as Code, lb_myung as Myung"
        SQL += vbLf + "FROM labbase "
        SQL += vbLf + "WHERE lb_index = 'E' "
        SQL += vbLf + "ORDER BY lb_code ASC "

        AdoRs = My_SELECT(DbConnection, SQL, WSREC.DBDir)

        ' With no labbase rows the combo is left unbound. Codes must be unique and must not be
        ' "00", because Dictionary.Add throws on a repeated key.
        If AdoRs.Rows.Count > 0 Then
            dicLabCode = New Dictionary(Of String, String)

            dicLabCode.Add("00", "전    체")
            For i = 0 To AdoRs.Rows.Count - 1
                dicLabCode.Add(AdoRs.Rows(i).Item("Code"), AdoRs.Rows(i).Item("Myung"))
            Next

            With com_Labs
                ' A BindingSource over a Dictionary lists KeyValuePair items. Value is shown as
                ' the text, and SelectedValue returns the Key code that mSearch reads.
                .DataSource = New BindingSource(dicLabCode, Nothing)
                .DisplayMember = "Value"
                .ValueMember = "Key"
                .DropDownHeight = 250
                .DropDownWidth = 200
                .SelectedIndex = 0
            End With
        End If

        AdoRs = Nothing

        SQL = ""
        ' Only kt codes starting with '43' are read, and characters 3-4 become the code. Sub-code
        ' '00' is excluded because it would clash with the "00" entry added below.
        SQL += vbLf + "SELECT MID(kt_code, 3, 2) AS Code, kt_myung as Myung "
        SQL += vbLf + "FROM kt "
        SQL += vbLf + "WHERE LEFT(kt_code, 2) = '43' "
        SQL += vbLf + "  and MID(kt_code, 3, 2) <> '00' "
        SQL += vbLf + "ORDER BY kt_code ASC "
        AdoRs = My_SELECT(DbConnection, SQL, WSREC.DBDir)

        If AdoRs.Rows.Count > 0 Then
            dicLabCode = New Dictionary(Of String, String)

            dicLabCode.Add("00", "전    체")
            For i = 0 To AdoRs.Rows.Count - 1
                dicLabCode.Add(AdoRs.Rows(i).Item("Code"), AdoRs.Rows(i).Item("Myung"))
            Next

            With com_Part
                .DataSource = New BindingSource(dicLabCode, Nothing)
                .DisplayMember = "Value"
                .ValueMember = "Key"
                .SelectedIndex = 0
            End With
        End If

        AdoRs = Nothing

    End Sub

    ''' <summary>
    ''' Chooses the query by comparing the selected tab's caption text. Renaming a tab caption stops
    ''' its search from running, with no error.
    ''' </summary>
    Public Sub mSearch()
        Dim SymdJf As String = ""
        Dim SymdBf As String = ""
        Dim EymdBf As String = ""
        Dim LabCode As String = ""
        Dim Part1 As String = ""
        Dim Part2 As String = ""

        ' SymdJf is the single date used by the x-ray and blood branches. The pandok branch passes
        ' it too, but filters by the range instead.
        SymdJf = Format(dt_STymd.Value, "yyyyMMdd")

        If Tab_Main.SelectedTab.Text = "검사결과" Then
            SymdBf = Format(ReportStartDate.Value, "yyyyMMdd")
            EymdBf = Format(dt_Geymd.Value, "yyyyMMdd")
            ' Both dates are in yyyyMMdd format, so string order matches date order. A start date
            ' later than the end date is rejected before any query runs.
            If Trim(SymdBf) > Trim(EymdBf) Then
                Msg("시작일자가 종료일자보다 더 큽니다.!!", MessageBoxButtons.OK, 1, "")
                ReportStartDate.Focus()
                Exit Sub
            End If

            ' An empty or missing lab selection falls back to "00", meaning all labs.
            If Trim(com_Labs.SelectedValue) = "" Then
                LabCode = "00"
            Else
                LabCode = com_Labs.SelectedValue
            End If


            ' com_LabCode's value is expected as "part1,part2". For example, "A, B" gives Part1
            ' "A" and Part2 "B". Fewer than two pieces gives "00" for both, and any pieces after
            ' the second are ignored.
            If Trim(com_LabCode.Text) = "00" Then
                Part1 = "00"
                Part2 = "00"
            Else
                Dim dicTemp() As String
                dicTemp = Split(com_LabCode.SelectedValue, ",")
                If UBound(dicTemp) < 1 Then
                    Part1 = "00"
                    Part2 = "00"
                Else
                    Part1 = Trim(dicTemp(0))
                    Part2 = Trim(dicTemp(1))
                End If
            End If

            ' When opt_List is checked, the lab range goes to labInterface and the lab and part
            ' filters are not passed. Otherwise HistoryData gets the chart, the range and both
            ' filters.
            If opt_List.CheckState = CheckState.Checked Then
                labInterface(EymdBf, "03", True, SymdBf, EymdBf)
            Else
                HistoryData(Public_Main.Jr.Chart, SymdBf, EymdBf, LabCode, Part1, Part2)
            End If

        ElseIf Tab_Main.SelectedTab.Text = "방사선결과" Then
            xrayResult(SymdJf, "05")
        ElseIf Tab_Main.SelectedTab.Text = "방사선판독결과" Then
            SymdBf = Format(dt_BSymd.Value, "yyyyMMdd")
            EymdBf = Format(BangsaEndDate.Value, "yyyyMMdd")

            If Trim(SymdBf) > Trim(EymdBf) Then
                Msg("시작일자가 종료일자보다 더 큽니다.!!", MessageBoxButtons.OK, 1, "")
                dt_BSymd.Focus()
                Exit Sub
            End If

            ' TermTrue makes pandokResult filter by the dt_BSymd..BangsaEndDate range.
            pandokResult(SymdJf, "09", True, SymdBf, EymdBf)
        ElseIf Tab_Main.SelectedTab.Text = "혈액출고" Then
            ' The combo is refilled before bloodList runs, and bloodList shows only the exact
            ' SymdJf date because HisAdd is False.
            BloodCombo(Public_Main.JR.SAup, Public_Main.JR.Chart)
            bloodList(SymdJf, False)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds spr_PanDokResult from gd09 header rows, each followed by its breport rows for the
    ''' same date. The date filter works in three ways: TermTrue uses the Symd..Eymd range;
    ''' otherwise an unchecked chk_His uses Ymd exactly; a checked chk_His applies no date
    ''' condition. Returns False on an empty part filter or when no headers are found.
    ''' </summary>
    Private Function pandokResult(ByVal Ymd As String, ByVal Gubun As String, Optional ByVal TermTrue As Boolean = False,
                                  Optional ByVal Symd As String = "", Optional ByVal Eymd As String = "",
                                  Optional ByVal Parts As String = "") As Boolean

        Dim AdoRs As New DataTable
        Dim SR As DataTable
        Dim SQL As String
        Dim Jaehyun As String = ""
        Dim PartWhere As String = ""

        ' "00" means no part filter. PartWhere is appended to the breport query as is, so
        ' PartsSeek's text has to begin with its own AND.
        If Trim(Parts) = "" Then Parts = "00"

        If Trim(Parts) <> "00" Then
            PartWhere = PartsSeek(Parts)
            ' This exit happens before the grid is cleared, so the previous grid contents stay on
            ' screen.
            If Trim(PartWhere) = "" Then
                pandokResult = False
                Exit Function
            End If
        End If

        With spr_PanDokResult.Sheets(0)
            If .RowCount > 0 Then
                .RemoveRows(0, .RowCount)
            End If
            .RowCount = 0
        End With

        SQL = ""
        SQL += vbLf + "SELECT DISTINCT gd_ymd, gd_gubun, gd_sebugubun"
        SQL += vbLf + "     , (CASE WHEN gd_weibgu = '1' then '입원' else '외래' end) as WEIBGU"
        SQL += vbLf + "FROM gd09 "
        SQL += vbLf + "WHERE gd_chart = '" & Public_Main.JR.Chart & "' "

        If Public_Main.Hanbang = False Then
            SQL += vbLf + "  AND gd_saup = '" & Public_Main.JR.Saup & "' "
        End If
        SQL += vbLf + "  AND gd_gubun = '" & Gubun & "' "
        If TermTrue Then
            SQL += vbLf + "  AND gd_ymd >= '" & Symd & "'"
            SQL += vbLf + "  AND gd_ymd <= '" & Eymd & "'"
        Else
            If chk_His.Checked = False Then
                SQL += vbLf + "  AND gd_ymd = '" & Ymd & "'"
                com_Ymd.Text = Dtrim(Ymd)
            End If
        End If

        SQL += vbLf + "  AND gd_dc <> '1' "
        SQL += vbLf + "ORDER BY gd_ymd DESC, gd_weibgu ASC, gd_gubun ASC "
        AdoRs = My_SELECT(DbConnection, SQL, WSREC.DBDir)

        If AdoRs.Rows.Count < 1 Then
            AdoRs = Nothing
            pandokResult = False
            Exit Function
        End If

        Dim myRow As Integer = -1
        With spr_PanDokResult.Sheets(0)
            .RowCount = AdoRs.Rows.Count

            For Each r As DataRow In AdoRs.Rows
                myRow += 1
                ' A blue border line marks the first row of each date group.
                Dim BorderDefault As New FarPoint.Win.LineBorder(Color.Blue, 1, False, True, False, False)

                .Rows(myRow).Border = BorderDefault
                .Cells(myRow, 0).Value = Trim(r.Item("gd_ymd") & "")
                .Cells(myRow, 1).Value = Trim(r.Item("WEIBGU") & "")

                SQL = ""
                SQL += vbLf + "SELECT * FROM breport "
                SQL += vbLf + "WHERE bre_chart = '" & Public_Main.JR.Chart & "' "
                If Public_Main.Hanbang = False Then
                    SQL += vbLf + "  AND bre_saup = '" & Public_Main.JR.Saup & "' "
                End If
                SQL += vbLf + "  AND bre_ymd = '" & Trim(r.Item("gd_ymd") & "") & "' "
                If Trim(Parts) <> "00" Then
                    SQL += PartWhere
                End If
                SQL += vbLf + "  AND bre_dc <> '1' "
                SQL += vbLf + "ORDER BY bre_num ASC, bre_weibgu ASC, bre_yuhyung ASC, bre_jinchal ASC, bre_dup ASC "
                SR = My_SELECT(DbConnection, SQL, WSREC.DBDir)
                myRow -= 1

                If SR.Rows.Count > 0 Then
                    ' RowCount is raised by the full detail count even though one detail reuses
                    ' the header row. The surplus rows are removed after the loop.
                    .RowCount += SR.Rows.Count
                    For Each v As DataRow In SR.Rows
                        myRow += 1
                        .Cells(myRow, 2).Value = Dtrim(Trim(v.Item("bre_balhangymd") & ""))
                        ' Jaehyun keeps the last code written and is never reset. A repeated
                        ' bre_yscode, including one at the start of the next date, leaves the code
                        ' and name cells blank.
                        If Trim(Jaehyun) <> Trim(v.Item("bre_yscode") & "") Then
                            .Cells(myRow, 3).Value = Trim(v.Item("bre_yscode") & "")
                            .Cells(myRow, 4).Value = Trim(v.Item("bre_myung") & "")
                            Jaehyun = Trim(v.Item("bre_yscode") & "")
                        End If

                        .Cells(myRow, 5).Value = Trim(v.Item("bre_num") & "")
                        .Cells(myRow, 6).Value = Trim(v.Item("bre_result") & "")
                        .Cells(myRow, 7).Value = Trim(v.Item("bre_docname") & "")
                        ' The height is set to 1.1 times the preferred height so that multi-line
                        ' bre_result text fits.
                        .Rows(myRow).Height = .Rows(myRow).GetPreferredHeight() * 1.1
                    Next
                End If

                SR = Nothing
            Next
            ' Cuts RowCount back to the last row holding data, which drops the surplus rows added
            ' above.
            .RowCount = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1

        End With

        AdoRs = Nothing
        pandokResult = True
        AdoRs = Nothing
    End Function
End Class
