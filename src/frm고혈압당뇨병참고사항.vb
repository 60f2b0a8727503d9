' Lets the user look up blood-pressure readings and HbA1c lab results for one chart over a date
' range, and hand one checked value of each kind back to the consultation form. firstSetting fills
' the date pickers from Ymd before listLoad reads them. listLoad empties both grids, then fills
' them according to the 고혈압 and 당뇨병 flags: baseListLoad reads configured columns of kc, and
' labListLoad walks month by month through per-month lab tables. The Add button takes the first
' checked row of each grid and passes it to frmChamgo.chamgoInsert under MT056 or MT057. Chart,
' Ymd, the flags and frmChamgo must be set before the form is used.
Imports System.Windows.Forms
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports MySql.Data.MySqlClient
Imports cspModCommon.modCommon
Imports cspModComSpread.modComSpread


Public Class frm고혈압당뇨병참고사항
    ''' <summary>
    ''' Receiver of the chosen values; btnAdd calls chamgoInsert on it, so it must be assigned
    ''' before Add is clicked.
    ''' </summary>
    Public frmChamgo As frmConsultation
    Public Chart As String
    ''' <summary>
    ''' Reference date as eight yyyyMMdd digits; Format(Val(...), "0000-00-00") inserts the dashes
    ''' the date pickers accept.
    ''' </summary>
    Public Ymd As String
    Public 고혈압 As Boolean
    Public 당뇨병 As Boolean

    ''' <summary>
    ''' When True, btnAdd does not require a checked row for that code and simply skips inserting
    ''' it.
    ''' </summary>
    Public MT056Exist As Boolean
    Public MT057Exist As Boolean

    ''' <summary>
    ''' Returns whatever listLoad returns, so False means the range was invalid or neither grid
    ''' received a row.
    ''' </summary>
    Public Function firstSetting() As Boolean
        '시작일자를 기준일자로부터 6개월 전으로 설정
        Dim Symd As String = Format(DateAdd("m", -6, Format(Val(Ymd), "0000-00-00")), "yyyyMMdd")

        dtpSymd.Value = Format(Val(Symd), "0000-00-00")
        dtpEymd.Value = Format(Val(Ymd), "0000-00-00")

        SpreadSetCursor(Me)

        If listLoad() = False Then Return False

        Return True


    End Function

    ''' <summary>
    ''' Returns True when at least one grid received rows, even if the other query found nothing.
    ''' </summary>
    Private Function listLoad() As Boolean
        Dim Symd As String = Format(dtpSymd.Value, "yyyyMMdd")
        Dim Eymd As String = Format(dtpEymd.Value, "yyyyMMdd")
        Dim exist As Boolean = False

        ' Plain string comparison works because both values are fixed-width yyyyMMdd, so text
        ' order matches date order.
        If Trim(Symd) > Trim(Eymd) Then
            Msg("시작일자가 종료일자보다 큽니다.!!", MessageBoxButtons.OK, 1, "")
            Return False
        End If


        ' Both grids are emptied first so a repeated Seek replaces rows; the HbA1c loader grows
        ' RowCount and would otherwise append to old rows.
        With sprBase.ActiveSheet
            If .RowCount > 0 Then .RemoveRows(0, .RowCount)
            .RowCount = 0
        End With

        With sprHbA1c.ActiveSheet
            If .RowCount > 0 Then .RemoveRows(0, .RowCount)
            .RowCount = 0
        End With

        If 고혈압 = True Then
            exist = baseListLoad(Symd, Eymd)
        End If

        If 당뇨병 = True Then
            If labListLoad(Symd, Eymd) Then exist = True
        End If

        Return exist


    End Function



    ''' <summary>
    ''' Returns False when the first blood-pressure position is not configured (below 1) or no rows
    ''' match. Column names are built as kc_kc plus the position number.
    ''' </summary>
    Private Function baseListLoad(Symd As String, Eymd As String) As Boolean
        If BaseListR.고혈압당뇨병.혈압위치1 < 1 Then Return False

        Dim Tbln1 As String = "kc_kc" & BaseListR.고혈압당뇨병.혈압위치1
        Dim Tbln2 As String = ""

        If BaseListR.고혈압당뇨병.혈압위치2 > 0 Then Tbln2 = "kc_kc" & BaseListR.고혈압당뇨병.혈압위치2

        Dim Tbls As String = Tbln1 & IIf(Trim(Tbln2) <> "", ", " & Tbln2, "")
        Dim Row As Integer = -1

        '데이타 조사
        Dim Cmd As String = " SELECT kc_ymd, kc_kctime, " & Tbls & " FROM kc 
                WHERE kc_chart = '" & MySqlHelper.EscapeString(Chart) & "' 
                AND kc_ymd >= '" & Symd & "'
                AND kc_ymd <= '" & Eymd & "'
                AND " & Tbln1 & " <> '' "

        ' With two columns configured, a reading is listed only when both are non-empty.
        If Trim(Tbln2) <> "" Then Cmd &= " AND " & Tbln2 & " <> '' "

        Cmd &= " ORDER BY kc_ymd ASC, kc_kctime ASC "


        Dim dt As DataTable = My_SELECT(DbConnection, Cmd, WSREC.DBDir)


        If dt.Rows.Count < 1 Then
            dt.Dispose()
            dt = Nothing
            Return False
        End If

        With sprBase.ActiveSheet
            Dim C As Integer

            ' Row starts at -1 and is incremented before each write, so the data rows fill indexes
            ' 0 to Count-1.
            .RowCount = dt.Rows.Count

            For Each dr As DataRow In dt.Rows
                Row += 1
                C = .Columns("검사일자").Index
                .Cells(Row, C).Value = Format(Val(Trim(dr("kc_ymd") & "")), "0000-00-00")
                C = .Columns("시간").Index
                ' The first four characters of kc_kctime are read as HHmm; Val("0930") is 930,
                ' which formats as "09:30".
                .Cells(Row, C).Value = Format(Val(Strings.Left(Trim(dr("kc_kctime") & ""), 4)), "00:00")
                C = .Columns("혈압1").Index
                .Cells(Row, C).Value = Trim(dr(Tbln1) & "")

                If Trim(Tbln2) <> "" Then
                    C = .Columns("혈압2").Index
                    .Cells(Row, C).Value = Trim(dr(Tbln2) & "")
                End If
            Next

        End With

        dt.Dispose()
        dt = Nothing
        Return True

    End Function

    ''' <summary>
    ''' Lab data lives in monthly tables named ch and la plus yyyyMM. Each month from the start
    ''' month to the end month is visited once, and its date window is clipped to Symd in the first
    ''' month and to Eymd in the last month. A month is skipped unless both of its tables exist.
    ''' </summary>
    Private Function labListLoad(Symd As String, Eymd As String) As Boolean
        Dim Dymd As String = Strings.Left(Symd, 6)
        Dim Year As Integer, Mon As Integer
        Dim Fymd As String, Lymd As String
        Dim LabTblName As String, Klay As String
        Dim exist As Boolean = False
        ' Row is passed ByRef so each month's rows continue below the previous month's rows in the
        ' same grid.
        Dim Row As Long = -1

        exist = False

        ' Compares yyyyMM strings; fixed width keeps text order chronological.
        Do While Trim(Dymd) <= Strings.Left(Eymd, 6)
            Year = CType(Strings.Left(Dymd, 4), Integer)
            Mon = CType(Strings.Mid(Dymd, 5, 2), Integer)

            ' When start and end fall in the same month, the window is exactly Symd to Eymd.
            If Trim(Dymd) = Strings.Left(Symd, 6) Then
                Fymd = Symd


                If Trim(Dymd) = Strings.Left(Eymd, 6) Then
                    Lymd = Eymd
                Else
                    ' Full months end on the day value returned by NalsuGaesan2 for that year and
                    ' month.
                    Lymd = Trim(Dymd) & NalsuGaesan2(Year, Mon)
                End If
            ElseIf Trim(Dymd) = Strings.Left(Eymd, 6) Then
                Fymd = Trim(Dymd) & "01"
                Lymd = Eymd
            Else
                Fymd = Trim(Dymd) & "01"

                Lymd = Trim(Dymd) & NalsuGaesan2(Year, Mon)
            End If

            LabTblName = "ch" & Trim(Dymd)

            If TableExist(DbConnection, "support", WSREC.DBDir, LabTblName, False) Then
                Klay = "la" & Trim(Dymd)

                If TableExist(DbConnection, "support", WSREC.DBDir, Klay, False) = True Then
                    If HbA1cLoadInterface(Row, LabTblName, Klay, Fymd, Lymd) = True Then exist = True
                End If
            End If


            Mon += 1

            ' Month 12 rolls over to month 1 of the next year, so ranges that cross a year
            ' boundary continue.
            If Mon > 12 Then
                Year += 1
                Mon = 1
            End If

            Dymd = Format(Year, "0000") & Format(Mon, "00")
        Loop

        Return exist
    End Function

    ''' <summary>
    ''' Joins the monthly ch and la tables with yj for this chart and window. Only rows with
    ''' ch_gubun '03', ch_chk '1', ch_dc not '1' and a jk_ycode starting D3061 to D3065 are kept.
    ''' </summary>
    Private Function HbA1cLoadInterface(ByRef Row As Integer, chTbl As String, laTbl As String, Fymd As String, Lymd As String) As Boolean

        Dim Cmd As String = " SELECT * FROM " & chTbl & ", " & laTbl & ", yj
                WHERE ch_yscode = ys_code 
                AND ch_gdauto = la_gdauto  
                AND ch_auto = la_chauto  
                AND ch_chart = '" & MySqlHelper.EscapeString(Chart) & "' 
                AND ch_ymd >= '" & Fymd & "' 
                AND ch_ymd <= '" & Lymd & "' 
                AND ch_gubun = '03' 
                AND LEFT(jk_ycode, 5) IN ( 'D3061', 'D3062', 'D3063', 'D3064', 'D3065' ) 
                AND ch_chk = '1' 
                AND ch_dc <> '1' "



        Dim dt As DataTable = My_SELECT(DbConnection, Cmd, WSREC.DBDir)
        Dim sYmd As String
        Dim cnt As Integer

        If dt.Rows.Count < 1 Then
            dt.Dispose()
            dt = Nothing
            Return False
        End If

        With sprHbA1c.ActiveSheet
            ' RowCount is increased rather than reset because earlier months' rows must stay.
            .RowCount += dt.Rows.Count

            For Each dr As DataRow In dt.Rows
                ' The first eight characters of la_opdate give the test date; if that is empty,
                ' la_finishymd is used.
                sYmd = Strings.Left(Trim(dr("la_opdate") & ""), 8)

                If Trim(sYmd) = "" Then
                    sYmd = Trim(dr("la_finishymd") & "")
                End If

                Row += 1

                cnt = .Columns("검사일자").Index
                .Cells(Row, cnt).Value = Format(Val(sYmd), "0000-00-00")
                cnt = .Columns("코드").Index
                .Cells(Row, cnt).Value = Trim(dr("ch_yscode") & "")
                cnt = .Columns("서브코드").Index
                .Cells(Row, cnt).Value = Trim(dr("la_subcode") & "")
                cnt = .Columns("검사명칭").Index
                .Cells(Row, cnt).Value = Trim(dr("la_submyung") & "")
                cnt = .Columns("검사결과").Index
                .Cells(Row, cnt).Value = Trim(dr("la_values") & "")
                cnt = .Columns("단위").Index
                .Cells(Row, cnt).Value = Trim(dr("la_danwi") & "")
                cnt = .Columns("정상범위").Index
                .Cells(Row, cnt).Value = Trim(dr("la_jungsang") & "")

            Next

        End With

        dt.Dispose()
        dt = Nothing
        Return True

    End Function

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Disposing on close means the instance cannot be shown again; callers need a new form each
    ''' time.
    ''' </summary>
    Private Sub frm고혈압당뇨병참고사항_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub btnSeek_Click(sender As Object, e As EventArgs) Handles btnSeek.Click
        ' The result is ignored; an invalid range is reported by listLoad's own message.
        listLoad()
    End Sub

    ''' <summary>
    ''' For each enabled condition, Add stops when nothing is checked and no existing entry flag is
    ''' set. Only non-empty values are inserted, and the form closes afterward.
    ''' </summary>
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        Dim Bza1 As String = ""
        Dim Blt1 As String = ""


        If 고혈압 = True Then
            Bza1 = baseValueSeek()

            If MT056Exist = False And Trim(Bza1) = "" Then
                Msg("선택된 기초검사 혈압 결과가 없습니다.!!", MessageBoxButtons.OK, 1, "")
                Exit Sub
            End If
        End If


        If 당뇨병 = True Then
            Blt1 = testValueSeek()

            If MT057Exist = False And Trim(Blt1) = "" Then
                MsgBox("선택된 HbA1c 결과가 없습니다.!!")
                Exit Sub
            End If

        End If

        If Trim(Bza1) <> "" Then
            frmChamgo.chamgoInsert("1", "MT056", Bza1, "", 0)
        End If

        If Trim(Blt1) <> "" Then
            frmChamgo.chamgoInsert("1", "MT057", Blt1, "", 0)
        End If

        Me.Close()

    End Sub

    ''' <summary>
    ''' Uses only the first row whose C column is checked. With a second position configured and
    ''' filled, it returns "first/second", for example "130" and "80" become "130/80". It returns ""
    ''' when no row is checked.
    ''' </summary>
    Private Function baseValueSeek() As String
        Dim strI As Integer
        Dim Bza1 As String = ""


        With sprBase.ActiveSheet
            For strI = 0 To .GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                If .Cells(strI, .Columns("C").Index).Value <> False Then

                    Bza1 = Trim(.Cells(strI, .Columns("혈압1").Index).Value)

                    ' If the second column is configured but empty for the checked row, the first
                    ' value is returned alone.
                    If BaseListR.고혈압당뇨병.혈압위치2 > 0 Then
                        If Trim(.Cells(strI, .Columns("혈압2").Index).Value) = "" Then
                            Exit For
                        Else
                            Bza1 &= "/" & Trim(.Cells(strI, .Columns("혈압2").Index).Value)
                            Exit For
                        End If
                    Else
                        Exit For
                    End If

                End If
            Next

        End With

        Return Bza1

    End Function

    ''' <summary>
    ''' Takes the first checked HbA1c row and returns its result with one decimal, then "/" and the
    ''' test date without dashes, for example a result of "7" gives "7.0/" followed by yyyyMMdd.
    ''' </summary>
    Private Function testValueSeek() As String
        Dim strI As Integer
        Dim Blt1 As String = ""
        Dim ResultYmd As String = ""
        Dim ResultList As String = ""

        With sprHbA1c.ActiveSheet
            For strI = 0 To .GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                If .Cells(strI, .Columns("C").Index).Value <> False Then
                    '한번의 혈색소 검사의 값은 하나로 취급
                    ResultYmd = Replace(Trim(.Cells(strI, .Columns("검사일자").Index).Value), "-", "")
                    ResultList = Trim(.Cells(strI, .Columns("검사결과").Index).Value)

                    Exit For
                End If
            Next
        End With

        ' Both date and result must be present; otherwise "" is returned and btnAdd treats it as
        ' no selection.
        If Trim(ResultYmd) <> "" And Trim(ResultList) <> "" Then
            Blt1 = Format(Val(ResultList), "#0.0") & "/" & ResultYmd
        End If


        Return Blt1

    End Function


End Class
