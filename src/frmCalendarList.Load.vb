' Runs a three-month calendar form. CalLoad or the previous/next buttons set the three "yyyy-MM"
' labels, then each grid is cleared, refilled from its label and passed to CalSet. Day numbers sit
' in even columns 2 to 14 (Weekday times two), each tagged with its yyyyMMdd date. The
' double-click handler hands that date to the main form, and the right-click handlers store it in
' YeYakYmd for the reservation menu built in the constructor. The labels are the shared state:
' every fill method reads its month from them, so they must be updated before the grids are
' redrawn.
Imports FarPoint.Win.Spread
Imports cspModCommon
Imports cspCalculateStructure
Partial Public Class frmCalendarList
    Inherits DevComponents.DotNetBar.OfficeForm

    Public DBNAME As String = ""
    Public JITEM As String = ""
    Public JRTABLE As String = ""

    ''' <summary>
    ''' Holds the yyyyMMdd tag of the last right-clicked day cell in the current or next grid; it
    ''' stays empty until the first such right-click.
    ''' </summary>
    Private YeYakYmd As String = ""
    Public Sub New()
        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()
        ' The fixed 예약등록 item and every generated item share YeyakInsert; the generated items
        ' carry lb_code in Tag, which the fixed item does not.
        AddHandler 예약등록.Click, AddressOf YeyakInsert
        Dim sql As String = "
            SELECT lb_code, lb_myung FROM labbase
            WHERE lb_index = 'S'
            AND lb_gubun = '0'
            ORDER BY lb_code "
        Dim dt As DataTable = modCommon.My_SELECT(modCommon.DbConnection, sql, modCommon.WSREC.DBDir)
        If dt.Rows.Count > 0 Then
            ' peb marks the first generated item so only it gets BeginGroup, giving a single group
            ' separator before the labbase entries.
            Dim peb As Boolean = True
            For Each dr As DataRow In dt.Rows
                Dim btn As New DevComponents.DotNetBar.ButtonItem
                btn.Tag = dr("lb_code")
                ' & "" turns a DBNull name into an empty string before Trim, so a null lb_myung
                ' yields the text " 예약".
                btn.Text = $"{Trim(dr("lb_myung") & "")} 예약"
                If peb Then
                    btn.BeginGroup = True
                    peb = False
                End If
                AddHandler btn.Click, AddressOf YeyakInsert
                pop_Menu.SubItems.Add(btn)
            Next
        End If
        dt.Dispose()
    End Sub

    Private Sub btn_Previous_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Previous.Click
        ' lbl_NowYM holds "yyyy-MM"; appending "-01" makes a parsable first-of-month date, so
        ' AddMonths never has to clamp a day to a shorter month.
        Dim d As Date = CDate(lbl_NowYM.Text & "-01")

        d = d.AddMonths(-1)
        lbl_NowYM.Text = Format(d, "yyyy-MM")
        lbl_PreviousYM.Text = Format(d.AddMonths(-1), "yyyy-MM")
        lbl_NextYM.Text = Format(d.AddMonths(1), "yyyy-MM")

        ' The fill methods read their month from the labels, so they must run after the labels
        ' change; only then are the grids passed to CalSet with the Mtrim'd label text.
        Call Previous_Inital()
        Call Now_Inital()
        Call Next_Inital()

        Call CalSet(spr_Previous, Mtrim(lbl_PreviousYM.Text))
        Call CalSet(spr_Now, Mtrim(lbl_NowYM.Text))
        Call CalSet(spr_Next, Mtrim(lbl_NextYM.Text))
    End Sub

    Private Sub btn_Next_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Next.Click
        Dim d As Date = CDate(lbl_NowYM.Text & "-01")

        ' Mirrors btn_Previous_Click one month forward, e.g. 2024-12 becomes 2025-01 with
        ' neighbours 2024-12 and 2025-02.
        d = d.AddMonths(1)
        lbl_NowYM.Text = Format(d, "yyyy-MM")
        lbl_PreviousYM.Text = Format(d.AddMonths(-1), "yyyy-MM")
        lbl_NextYM.Text = Format(d.AddMonths(1), "yyyy-MM")

        Call Previous_Inital()
        Call Now_Inital()
        Call Next_Inital()

        Call CalSet(spr_Previous, Mtrim(lbl_PreviousYM.Text))
        Call CalSet(spr_Now, Mtrim(lbl_NowYM.Text))
        Call CalSet(spr_Next, Mtrim(lbl_NextYM.Text))
    End Sub

    Private Sub spr_Previous_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles spr_Previous.CellDoubleClick, spr_Now.CellDoubleClick, spr_Next.CellDoubleClick
        ' Only even columns hold day cells, so clicks on odd columns are ignored.
        If e.Column Mod 2 = 0 Then
            ' A tag "20240315" goes through Val to 20240315 and is formatted as "2024-03-15". An
            ' empty tag gives "0000-00-00", which fails IsDate, so nothing happens.
            Dim v As String = Format(Val(CType(sender, FpSpread).Sheets(0).Cells(e.Row, e.Column).Tag), "0000-00-00")
            If IsDate(v) Then
                Private_Main.DateSelector.Value = CDate(v)
                ' The date selector is set first, then CalendarSetting runs with the main form's
                ' JR.Jinchal and an empty string, and the form closes.
                Private_Main.CalendarSetting(Private_Main.Public_Main.JR.Jinchal, "")
                Me.Close()
            End If
        End If
    End Sub

    Private Sub spr_Now_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles spr_Now.CellClick
        If e.Button = MouseButtons.Right Then
            If e.Column Mod 2 = 0 Then
                ' The cell's yyyyMMdd tag gives the date that YeyakInsert reads.
                ' The previous-month grid has no right-click handler.
                YeYakYmd = spr_Now.Sheets(0).Cells(e.Row, e.Column).Tag & ""
                ContextMenuBar1.SetContextMenuEx(spr_Now, pop_Menu)
            End If
        End If
    End Sub

    Private Sub spr_Next_CellClick(ByVal sender As Object, ByVal e As CellClickEventArgs) Handles spr_Next.CellClick
        If e.Button = MouseButtons.Right Then
            If e.Column Mod 2 = 0 Then
                ' Same as spr_Now_CellClick, but for the next-month grid.
                YeYakYmd = spr_Next.Sheets(0).Cells(e.Row, e.Column).Tag & ""
                ContextMenuBar1.SetContextMenuEx(spr_Next, pop_Menu)
            End If
        End If
    End Sub

    Public Sub CalLoad(ByVal YM As String)
        ' JR is taken from the main form on every load.
        JR = Private_Main.Public_Main.JR
        ' YM is expected as "yyyyMM" digits: "202403" becomes CInt 202403 and then "2024-03". A
        ' non-numeric YM throws in CInt.
        lbl_NowYM.Text = Format(CInt(YM), "0000-00")
        Dim d As Date = CDate(lbl_NowYM.Text & "-01")

        lbl_PreviousYM.Text = Format(d.AddMonths(-1), "yyyy-MM")
        lbl_NextYM.Text = Format(d.AddMonths(1), "yyyy-MM")

        Call Previous_Inital()
        Call Now_Inital()
        Call Next_Inital()

        Call CalSet(spr_Previous, Mtrim(lbl_PreviousYM.Text))
        Call CalSet(spr_Now, Mtrim(lbl_NowYM.Text))
        Call CalSet(spr_Next, Mtrim(lbl_NextYM.Text))
    End Sub

    ''' <summary>
    ''' Value is optional. When it is left empty, today's cell becomes the active cell if today
    ''' falls in this month; the callers here never pass it.
    ''' </summary>
    Private Sub Previous_Inital(Optional ByVal Value As String = "")
        Dim Cursor_Position_DT As New DataTable
        Dim sql As String

        Dim ym As Date = CDate(lbl_PreviousYM.Text & "-01")
        ' Clears the values and back colours of all 6 x 14 cells. Fore colours and tags are kept,
        ' but the loop below rewrites every even cell.
        For i = 0 To 5
            For j = 1 To 14
                spr_Previous.Sheets(0).Cells(i, j).Value = ""
                spr_Previous.Sheets(0).Cells(i, j).BackColor = Color.White
            Next
        Next
        Dim dat As New DateTime(ym.Year, ym.Month, 1)

        ' Steps back Weekday(dat) days, so the first AddDays(1) lands on the Sunday that opens the
        ' first row. For 1 March 2024, a Friday with Weekday 6, that is 24 February plus 1, i.e.
        ' Sunday 25 February.
        Dim rowDate As DateTime = DateAdd("d", 0 - Weekday(dat), dat)

        ' Six rows of seven give 42 consecutive dates, which covers any month. Weekday * 2 puts
        ' Sunday in column 2 and Saturday in column 14.
        For i = 0 To 5
            For j = 1 To 7
                rowDate = rowDate.AddDays(1)
                spr_Previous.Sheets(0).Cells(i, Weekday(rowDate) * 2).Value = Format(rowDate, "dd")
                spr_Previous.Sheets(0).Cells(i, Weekday(rowDate) * 2).Tag = Format(rowDate, "yyyyMMdd")
                ' In-month days get weekday colours; days from the neighbouring months are
                ' DarkGray and skip the gh lookup.
                If Format(dat, "yyyyMM") = Format(rowDate, "yyyyMM") Then
                    If Weekday(rowDate) = 1 Then
                        spr_Previous.Sheets(0).Cells(i, Weekday(rowDate) * 2).ForeColor = Color.Red
                    ElseIf Weekday(rowDate) = 7 Then
                        spr_Previous.Sheets(0).Cells(i, Weekday(rowDate) * 2).ForeColor = Color.Blue
                    Else
                        spr_Previous.Sheets(0).Cells(i, Weekday(rowDate) * 2).ForeColor = Color.Black
                    End If
                    If Value = "" Then
                        If Format(rowDate, "yyyyMMdd") = Format(Date.Now, "yyyyMMdd") Then
                            spr_Previous.Sheets(0).SetActiveCell(i, Weekday(rowDate) * 2)
                        End If
                    End If
                    ' One query runs per in-month day; any matching gh row turns the day red,
                    ' overriding its weekday colour.
                    sql = ""
                    sql = sql & vbLf & "Select gh_ymd from gh"
                    sql = sql & vbLf & "where gh_ymd = '" & Format(rowDate, "yyyyMMdd") & "'"
                    Cursor_Position_DT = modCommon.My_SELECT(modCommon.DbConnection, sql, modCommon.WSREC.DBDir)
                    If Cursor_Position_DT.Rows.Count > 0 Then
                        spr_Previous.Sheets(0).Cells(i, Weekday(rowDate) * 2).ForeColor = Color.Red
                    End If
                Else
                    spr_Previous.Sheets(0).Cells(i, Weekday(rowDate) * 2).ForeColor = Color.DarkGray
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Works the same way as Previous_Inital, but reads lbl_NowYM and draws into spr_Now.
    ''' </summary>
    Private Sub Now_Inital(Optional ByVal Value As String = "")
        Dim Cursor_Position_DT As New DataTable
        Dim sql As String

        Dim ym As Date = CDate(lbl_NowYM.Text & "-01")
        For i = 0 To 5
            For j = 1 To 14
                spr_Now.Sheets(0).Cells(i, j).Value = ""
                spr_Now.Sheets(0).Cells(i, j).BackColor = Color.White
            Next
        Next
        Dim dat As New DateTime(ym.Year, ym.Month, 1)

        Dim rowDate As DateTime = DateAdd("d", 0 - Weekday(dat), dat)

        For i = 0 To 5
            For j = 1 To 7
                rowDate = rowDate.AddDays(1)
                spr_Now.Sheets(0).Cells(i, Weekday(rowDate) * 2).Value = Format(rowDate, "dd")
                spr_Now.Sheets(0).Cells(i, Weekday(rowDate) * 2).Tag = Format(rowDate, "yyyyMMdd")
                If Format(dat, "yyyyMM") = Format(rowDate, "yyyyMM") Then
                    If Weekday(rowDate) = 1 Then
                        spr_Now.Sheets(0).Cells(i, Weekday(rowDate) * 2).ForeColor = Color.Red
                    ElseIf Weekday(rowDate) = 7 Then
                        spr_Now.Sheets(0).Cells(i, Weekday(rowDate) * 2).ForeColor = Color.Blue
                    Else
                        spr_Now.Sheets(0).Cells(i, Weekday(rowDate) * 2).ForeColor = Color.Black
                    End If
                    If Value = "" Then
                        If Format(rowDate, "yyyyMMdd") = Format(Date.Now, "yyyyMMdd") Then
                            spr_Now.Sheets(0).SetActiveCell(i, Weekday(rowDate) * 2)
                        End If
                    End If
                    sql = ""
                    sql = sql & vbLf & "Select gh_ymd from gh"
                    sql = sql & vbLf & "where gh_ymd = '" & Format(rowDate, "yyyyMMdd") & "'"
                    Cursor_Position_DT = modCommon.My_SELECT(modCommon.DbConnection, sql, modCommon.WSREC.DBDir)
                    If Cursor_Position_DT.Rows.Count > 0 Then
                        spr_Now.Sheets(0).Cells(i, Weekday(rowDate) * 2).ForeColor = Color.Red
                    End If
                Else
                    spr_Now.Sheets(0).Cells(i, Weekday(rowDate) * 2).ForeColor = Color.DarkGray
                End If
            Next
        Next
    End Sub

End Class
