' Shows a patient's HbA1c-related test results for a date range in a grid, one row per code per
' visit date. FirstLoad stores the patient keys in the form fields, sets the range and runs
' HbA1cList; the search button reruns HbA1cList with whatever range is then on screen. HbA1cList
' picks candidate orders from the patient's history table, then asks chReadFromCode for each
' result. chReadFromCode reads the monthly ch table and, when that month's la table exists, takes
' the value from laReadFromCode instead.
Imports FarPoint.Win.Spread.Model
Imports cspModCommon
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports DevComponents.DotNetBar


Public Class HbA1cForm

#Region " 변수 선언부분 "
    ''' <summary>
    ''' Set only by FirstLoad; until it runs, Chart is Nothing, which VB treats as equal to "", so a
    ''' search just clears the grid.
    ''' </summary>
    Dim Saup As String
    Dim Chart As String
    Dim Ymd As String
    Dim Yuhyung As String
    Dim Hanbang As Boolean
    ''' <summary>
    ''' Counter shared by overlapping HbA1cList runs; only the run holding the latest number keeps
    ''' writing.
    ''' </summary>
    Dim SearchNo As Integer
#End Region

#Region " 폼의 이벤트 처리 부분 "
    Private Sub btnSearch_HbA1c_Click(sender As Object, e As EventArgs) Handles btnSearch_HbA1c.Click
        HbA1cList()
    End Sub

#End Region

#Region " 사용자 함수 처리 부분 "

    Public Sub FirstLoad(tSaup As String, tChart As String, tYmd As String, tYuhyung As String, Optional tHanbang As Boolean = False)
        Saup = tSaup
        Chart = tChart
        Ymd = tYmd
        Yuhyung = tYuhyung
        Hanbang = tHanbang

        Dim tdate As Date

        ' Ymd is an eight-digit date, so 20240315 formats to "2024-03-15"; anything that doesn't
        ' make a valid date falls back to today.
        If IsDate(Format(Val(Ymd), "0000-00-00")) Then
            tdate = CDate(Format(Val(Ymd), "0000-00-00"))
        Else
            tdate = Date.Now
        End If

        EndDateInput.Value = tdate
        ' Default range is the year ending on the given date.
        dtiSymd_HbA1c.Value = tdate.AddYears(-1)

        HbA1cList()
    End Sub

    Private Sub HbA1cList()
        Dim sSql As String                 'sql문 지정   
        Dim sTableNm As String             '검색 테이블
        Dim i As Integer
        Dim dateYmd As String
        Dim saveYmd As String

        Dim laYmd As String
        Dim chYmd As String
        Dim chTmd As String
        Dim chWeibgu As String
        Dim chJinchal As String
        Dim chYsCode As String
        Dim chTbl As String
        Dim laTbl As String
        Dim chValues As String
        Dim chJungsang As String
        Dim chExists As Boolean

        ' A search started while an earlier one is still filling the grid takes the grid over.
        SearchNo += 1
        Dim mySearchNo As Integer = SearchNo

        ResultSpread.Sheets(0).RowCount = 0

        ' The grid is already cleared, so these cases leave it empty without querying.
        If Hanbang Or Chart = "" Then
            Exit Sub
        End If

        sTableNm = HistoryTableNameSeek(Chart, False)

        dateYmd = Format(dtiSymd_HbA1c.Value, "yyyyMMdd")
        saveYmd = Format(EndDateInput.Value, "yyyyMMdd")

        ' yyyyMMdd strings compare in the same order as the dates, so plain string comparison
        ' works here.
        If dateYmd > saveYmd Then
            Msg("검색일자를 확인하세요.", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        sSql = " SELECT DISTINCT dd_saup, dd_weibgu, dd_chart, dd_yuhyung, dd_jinchal, dd_ymd, dd_code FROM " & sTableNm & ", yj "
        sSql = sSql & " WHERE dd_code = ys_code "
        sSql = sSql & " AND dd_saup = '" & SqlText(Saup) & "' "
        sSql = sSql & " AND dd_weibgu = '1' "
        sSql = sSql & " AND dd_chart = '" & SqlText(Chart) & "' "
        sSql = sSql & " AND dd_yuhyung = '" & SqlText(Yuhyung) & "' "
        sSql = sSql & " AND dd_ymd >= '" & SqlText(dateYmd) & "' "
        sSql = sSql & " AND dd_ymd <= '" & SqlText(saveYmd) & "' "
        sSql = sSql & " AND dd_gubun = 'B' "
        sSql = sSql & " AND jk_ycode IN ( 'C3825', 'D3061', 'D3062', 'D3063', 'D3064010', 'D3064020', 'D3065' ) "
        sSql = sSql & " ORDER BY dd_ymd DESC, dd_code ASC "

        Dim dt As DataTable = My_SELECT(DbConnection, sSql, WSREC.DBDir)

        If dt.Rows.Count = 0 Then
            dt = Nothing
            Exit Sub
        End If

        With ResultSpread.Sheets(0)
            ' saveYmd is reused from here on to hold the last date written, so a date shows only
            ' on the first row of its group.
            laYmd = ""
            saveYmd = ""
            For Each row As DataRow In dt.Rows
                ' DoEvents lets a new search click run inside this loop; the check after it stops
                ' this older run.
                Application.DoEvents()
                If mySearchNo <> SearchNo Then Exit Sub
                chWeibgu = Trim(row("dd_weibgu") & "")
                chJinchal = Trim(row("dd_jinchal") & "")
                chYmd = Trim(row("dd_ymd") & "")
                chYsCode = Trim(row("dd_code") & "")
                ' Result tables are split by month, e.g. 20240315 reads ch202403 and la202403.
                chTbl = "ch" & Strings.Left(chYmd, 6)
                laTbl = "la" & Strings.Left(chYmd, 6)

                chTmd = Strings.Left(chYmd, 6)
                ' Rows come sorted by date descending, so each month is contiguous and its table
                ' is checked for existence once.
                If laYmd <> chTmd Then
                    laYmd = chTmd
                    chExists = TableManagement.Instance.Exists(WSREC.DBDir, chTbl)
                End If
                If chExists = False Then GoTo NextNext


                chValues = ""
                chJungsang = ""
                If chReadFromCode(Saup, chWeibgu, Chart, Yuhyung, chJinchal, chYmd, chYsCode, chTbl, laTbl, chValues, chJungsang) = True Then
                    ' Grows the sheet in blocks of 100; the final RowCount trims it back to the
                    ' last filled row.
                    If .RowCount <= i Then .RowCount += 100
                    If Trim(saveYmd) <> Trim(chYmd) Then
                        .Cells(i, 0).Value = Format(Val(chYmd), "0000-00-00")
                        saveYmd = Trim(chYmd)
                    End If
                    ' The raw yyyyMMdd date is kept on every row, even where the visible date cell
                    ' is left blank.
                    .Cells(i, 0).Tag = chYmd
                    .Cells(i, 1).Value = chYsCode
                    .Cells(i, 2).Value = chValues
                    .Cells(i, 3).Value = chJungsang
                    i = i + 1
                End If
NextNext:
            Next
            .RowCount = .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data) + 1
        End With

        dt = Nothing
    End Sub

#End Region

#Region "접수에 남아있는 검사결과 로드"
    ''' <summary>
    ''' Reads the first matching result for one order and code into Values and Jungsang. Returns
    ''' False when there is no row or the value is blank, and that code is then left off the grid.
    ''' </summary>
    Private Function chReadFromCode(Saup As String, Weibgu As String, Chart As String, Yuhyung As String, Jinchal As String,
                                    Ymd As String, YsCode As String, chTbl As String, laTbl As String, ByRef Values As String, ByRef Jungsang As String) As Boolean
        Dim sSql As String
        Dim dt As DataTable
        Dim Auto As Double
        Dim gdAuto As Double
        Dim jyAuto As Double

        sSql = " SELECT ch_auto, ch_gdauto, ch_jyauto, ch_values, ch_jungsang FROM " & chTbl & " "
        sSql = sSql & " WHERE ch_saup = '" & SqlText(Saup) & "' "
        sSql = sSql & " AND ch_weibgu = '" & SqlText(Weibgu) & "' "
        sSql = sSql & " AND ch_chart = '" & SqlText(Chart) & "' "
        sSql = sSql & " AND ch_yuhyung = '" & SqlText(Yuhyung) & "' "
        sSql = sSql & " AND ch_jinchal = '" & SqlText(Jinchal) & "' "
        sSql = sSql & " AND ch_ymd = '" & SqlText(Ymd) & "' "
        sSql = sSql & " AND ch_gubun = '03' "
        sSql = sSql & " AND ch_yscode = '" & SqlText(YsCode) & "' "
        sSql = sSql & " AND ch_dc <> '1' "

        dt = My_SELECT(DbConnection, sSql, WSREC.DBDir)

        If dt.Rows.Count = 0 Then
            dt = Nothing
            Return False
        End If

        ' When the la table exists, its value is used even if empty, so an unmatched la lookup
        ' leaves Values "" and the result is dropped rather than falling back to ch_values.
        If TableManagement.Instance.Exists(WSREC.DBDir, laTbl) Then
            Auto = dt.Rows(0)("ch_auto")
            gdAuto = dt.Rows(0)("ch_gdauto")
            jyAuto = dt.Rows(0)("ch_jyauto")
            laReadFromCode(laTbl, Auto, gdAuto, jyAuto, YsCode, Values, Jungsang)
        Else
            Values = Trim(dt.Rows(0)("ch_values") & "")
            Jungsang = Trim(dt.Rows(0)("ch_jungsang") & "")
        End If

        dt = Nothing

        If Trim(Values) = "" Then Return False

        Return True
    End Function


    ''' <summary>
    ''' Looks up the detail row by the three auto keys taken from the ch row plus the code; on no
    ''' match Values and Jungsang stay as passed in.
    ''' </summary>
    Private Function laReadFromCode(laTbl As String, chAuto As Double, gdAuto As Double, jyAuto As Double, ysCode As String,
                                    ByRef Values As String, ByRef Jungsang As String) As Boolean
        Dim sSql As String
        Dim dt As DataTable

        sSql = " SELECT la_values, la_jungsang FROM " & laTbl & " "
        sSql = sSql & " WHERE la_chauto = " & chAuto & " "
        sSql = sSql & " AND la_gdauto = " & gdAuto & " "
        sSql = sSql & " AND la_jyauto = " & jyAuto & " "
        sSql = sSql & " AND la_yscode = '" & SqlText(ysCode) & "' "
        sSql = sSql & " AND la_values <> '' "
        sSql = sSql & " AND la_dc <> '1' "

        dt = My_SELECT(DbConnection, sSql, WSREC.DBDir)

        If dt.Rows.Count = 0 Then
            Return False
        Else
            Values = Trim(dt.Rows(0)("la_values") & "")
            Jungsang = Trim(dt.Rows(0)("la_jungsang") & "")
        End If

        Return True
    End Function

    Private Function SqlText(value As String) As String
        ' Doubles backslashes and single quotes for literals, so O'Neil becomes O''Neil; a Nothing
        ' value becomes "".
        Return Replace(Replace(value & "", "\", "\\"), "'", "''")
    End Function

#End Region

End Class
