' Lists a patient's earlier prescriptions whose days still reach into a given period and totals
' the days left to take. The caller calls firstSetting, which runs listLoad to query and fill the
' grid and, only if that succeeds, fills the date, period and day-count boxes. listLoad keeps the
' largest remaining count for each prescription date and adds their sum to the current day count.
' Ok stays False unless the OK button closes the form, so the caller can read it afterwards.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports cspModCommon
Imports MySql.Data.MySqlClient

Public Class frmEMRHYDayList
    Friend Ok As Boolean = False

    ''' <summary>
    ''' Returns False and fills no box when listLoad finds no rows; eight-digit dates are shown
    ''' dashed by Format.
    ''' </summary>
    Public Function firstSetting(Saup As String, Chart As String, Symd As String,
                                Eymd As String,
                                Ymd As String, chjDay As Integer, SungBun As String) As Boolean
        If listLoad(Saup, Chart, Symd, Eymd, Ymd, chjDay, SungBun) = False Then
            firstSetting = False
            Exit Function
        End If

        txtYmd.Text = Format(Val(Ymd), "0000-00-00")
        txtTerm.Text = Format(Val(Symd), "0000-00-00") & " ~ " & Format(Val(Eymd), "0000-00-00")
        txtCilsu.Text = Format(chjDay, "#,##0")
        firstSetting = True
    End Function

    ''' <summary>
    ''' Escapes characters in values spliced into query literals; Nothing becomes an empty string.
    ''' </summary>
    Private Function SqlText(value As String) As String
        Return MySqlHelper.EscapeString(If(value, ""))
    End Function

    Private Function listLoad(Saup As String, Chart As String, Symd As String,
                                Eymd As String,
                                Cymd As String, chjDay As Integer, SungBun As String) As Boolean
        Dim Sql As String
        Dim tblName As String
        Dim dt As DataTable
        Dim OldDate As String = ""
        Dim Lastday(0) As Integer
        Dim RIdx As Integer = -1, Idx As Integer = 0
        Dim Ilsu As Integer = 0

        sprList.Sheets(0).RowCount = 0

        tblName = modCommon.HistoryTableNameSeek(Chart, False)

        ' rechongto is the days left at the period start: a row dated 4 days before Symd with 10
        ' days gives 10 - 4 = 6.
        Sql = " SELECT dd_ymd, dd_code, dd_myung, dd_chongto, " &
                "( dd_chongto - ( TO_DAYS('" & SqlText(sFormat(Symd, "0000-00-00") & "") & "') - TO_DAYS(DATE_FORMAT(dd_ymd, '%Y-%m-%d')))) AS rechongto " &
                "FROM " & tblName & ", ys "

        Sql &= " WHERE dd_code = ys_code "
        Sql &= " AND dd_saup = '" & SqlText(Saup) & "' "
        Sql &= " AND dd_chart = '" & SqlText(Chart) & "' "
        Sql &= " AND dd_ymd <= '" & SqlText(Eymd) & "' "
        Sql &= " AND dd_weibgu = '2' "
        ' Drops prescriptions whose last covered day, dd_ymd plus dd_chongto minus 1, falls before
        ' Symd.
        Sql &= " AND DATE_FORMAT(FROM_DAYS( TO_DAYS(DATE_FORMAT(dd_ymd, '%Y-%m-%d')) + (dd_chongto -1)), '%Y%m%d') >= '" & SqlText(Symd) & "' "
        Sql &= " AND dd_gubun = 'B' "
        Sql &= " AND dd_gupyeo < '1' "
        ' Rows must share the first four characters and the seventh character of SungBun.
        Sql &= " AND LEFT(ys_sungbun, 4) = '" & SqlText(Strings.Left(SungBun, 4)) & "' "
        Sql &= " AND MID(ys_sungbun, 7, 1) = '" & SqlText(Mid(SungBun, 7, 1)) & "' "

        Sql &= " ORDER BY dd_ymd ASC, dd_code ASC "
        dt = modCommon.My_SELECT(modCommon.DbConnection, Sql, modCommon.WSREC.DBDir)
        ' With no rows the function ends with its default False.
        If dt.Rows.Count = 0 Then dt.Dispose() : dt = Nothing : Exit Function


        With sprList.Sheets(0)
            For Each row As DataRow In dt.Rows
                Dim Ymd As String = Trim(row.Item("dd_ymd") & "")
                Dim Code As String = Trim(row.Item("dd_code") & "")
                Dim Myung As String = Trim(row.Item("dd_myung") & "")
                Dim Cilsu As Double = Val(Trim(row.Item("dd_chongto") & ""))
                Dim Rcilsu As Double = Val(Trim(row.Item("rechongto") & ""))

                ' Rows dated Cymd are skipped; rows dated before Symd use the trimmed count. The
                ' string comparison relies on both dates being equal-width digit strings.
                If Trim(Ymd) = Trim(Cymd) Then Continue For
                Ilsu = Cilsu
                If Trim(Ymd) < Trim(Symd) Then Ilsu = Rcilsu

                RIdx += 1
                ' Rows grow in blocks of 100 and are trimmed after the loop.
                If RIdx >= .RowCount Then .RowCount += 100

                ' The date is written only on the first row of each date; Idx counts distinct
                ' dates, giving Lastday one slot per date with slot 0 unused.
                If Trim(OldDate) <> Trim(Ymd) Then
                    .Cells(RIdx, .Columns("일자").Index).Value = Format(Val(Ymd), "0000-00-00")
                    Idx += 1
                    ReDim Preserve Lastday(Idx)

                    OldDate = Ymd
                End If

                .Cells(RIdx, .Columns("약수가코드").Index).Value = Code
                .Cells(RIdx, .Columns("약수가명칭").Index).Value = Myung
                .Cells(RIdx, .Columns("처방일수").Index).Value = Format(Cilsu, "#,##0")
                .Cells(RIdx, .Columns("남은일수").Index).Value = Format(Ilsu, "#,##0")

                ' Same-day items overlap, so only their largest remaining count is kept.
                If Lastday(Idx) < Ilsu Then Lastday(Idx) = Ilsu
            Next

            .RowCount = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
        End With

        dt.Dispose()
        dt = Nothing
        Ilsu = 0

        ' Per-date maxima of 5 and 7 with chjDay 3 give 12 in txtOIlsu and 15 in txtIlsu.
        For Idx = 1 To UBound(Lastday)
            Ilsu += Lastday(Idx)
        Next

        txtOIlsu.Text = Format(Ilsu, "#,##0")
        txtIlsu.Text = Format(Ilsu + chjDay, "#,##0")

        listLoad = True
    End Function

    Private Sub btnNo_Click(sender As Object, e As EventArgs) Handles btnNo.Click
        Me.Close()
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        Ok = True
        Me.Close()
    End Sub

End Class
