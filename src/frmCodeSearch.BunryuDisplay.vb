Imports System.Drawing.Color
Imports cspModCommon
Imports cspModComSpread

Partial Public Class frmCodeSearch
    Inherits DevComponents.DotNetBar.OfficeForm

#Region "Global Variable"

#End Region

    ''' <summary>
    ''' Lists items from _drugTable in the "분류별" sheet and then colors the rows. Items are left out
    ''' when their stop date is today or earlier, when they belong to another jinchal, or when their
    ''' code starts with "ZZZ". A blank Code skips the class filter.
    ''' </summary>
    Private Sub BunryuDisplay(ByVal Code As String, ByVal hCode As String, Optional ByVal SearchIdx As Integer = -1, Optional ByVal SearchValue As String = "")
        Dim SQL As String = ""
        Dim dt As DataTable

        Dim strJinchal As String = Public_Main.com_Jinchal.SelectedValue
        Dim strToDay As String = Format(Public_Main.Schedule, "yyyyMMdd")

        ' Only the part before the first "|" is used. Backslashes and single quotes are doubled so
        ' the value can sit inside a quoted literal. Search type 2 passes the raw SearchValue to
        ' BtnAndOrQuery instead.
        Dim SearchText As String = Replace(Replace(Trim(Split(SearchValue, "|")(0)), "\", "\\"), "'", "''")

        sprSeek2.Sheets("분류별").RowCount = 0

        SQL = "SELECT * FROM " + _drugTable

        SQL = SQL + " WHERE  ( ys_jungji > '" + strToDay + "' OR ys_jungji = '' ) "
        SQL = SQL + " AND ( ys_jinchal = '" + strJinchal + "' OR ys_jinchal = '' ) "
        SQL += " AND LEFT(ys_code, 3) <> 'ZZZ' "

        If Trim(Code) <> "" Then

            ' hCode "00" limits items to ys_hcode "03" or "04" and matches Code against ys_bunryu.
            ' Any other hCode is the large class, and Code "00" means every middle class.
            If Trim(hCode) = "00" Then
                SQL += " AND ys_hcode IN ( '03', '04' ) "
                SQL = SQL + " AND ys_bunryu = '" + Code + "' "
            Else
                SQL = SQL + " AND ys_lclass = '" + hCode + "'"
                If Trim(Code) <> "00" Then
                    SQL = SQL + " AND ys_mclass = '" + Code + "'"
                End If
            End If
        End If

        Select Case SearchIdx
            ' A code search lists codes from SearchText upward rather than an exact match.
            Case 0 : SQL = SQL + " AND ys_code >= '" + SearchText + "' "
            Case 1 : SQL = SQL + " AND jk_ycode = '" + SearchText + "' "
            Case 2 : SQL += BtnAndOrQuery(IIf(chk_Engmyung.Checked, "jk_engmyung", "jk_kormyung"), SearchValue)
        End Select

        SQL += "ORDER BY ys_code ASC "

        ' When no rows come back, the sheet keeps the zero rows set earlier, and the color pass
        ' below has nothing to color.
        dt = My_SELECT(DbConnection, SQL, WSREC.DBDir)

        If dt.Rows.Count > 0 Then

            sprSeek2.Sheets("분류별").RowCount = dt.Rows.Count

            Dim i As Integer = 0
            For Each dR As DataRow In dt.Rows
                BunryuSpreadDisp(i, dR)
                i += 1
            Next

        End If

        dt = Nothing

        YsColorSet()

    End Sub

    ''' <summary>
    ''' Fills one row by column name. Appending "" turns DBNull into an empty string before Trim.
    ''' </summary>
    Private Sub BunryuSpreadDisp(ByVal Row As Integer, ByVal dR As DataRow)
        With sprSeek2.Sheets("분류별")

            .Cells(Row, .Columns("코드").Index).Value = Trim(dR("ys_code") & "")
            .Cells(Row, .Columns("전산코드").Index).Value = Trim(dR("jk_ycode") & "")
            .Cells(Row, .Columns("명칭").Index).Value = Trim(dR("jk_kormyung") & "")
            .Cells(Row, .Columns("항").Index).Value = Trim(dR("ys_hcode") & "")
            .Cells(Row, .Columns("목").Index).Value = Trim(dR("ys_mcode") & "")
            .Cells(Row, .Columns("단가").Index).Value = Trim(dR("jk_bodanga") & "")
            .Cells(Row, .Columns("퇴장").Index).Value = Trim(dR("jk_tejang") & "")
            .Cells(Row, .Columns("예").Index).Value = Trim(dR("ys_yewe") & "")
            .Cells(Row, .Columns("가").Index).Value = Trim(dR("jk_bogasan") & "")
            .Cells(Row, .Columns("적용일").Index).Value = Trim(dR("jk_ymd") & "")
            .Cells(Row, .Columns("중지일").Index).Value = Trim(dR("ys_jungji") & "")
            .Cells(Row, .Columns("yakgu").Index).Value = Trim(dR("ys_yakgu") & "")
            .Cells(Row, .Columns("wechk").Index).Value = Trim(dR("ys_wechk") & "")
            .Cells(Row, .Columns("etc1").Index).Value = Trim(dR("ys_etc1") & "")
            .Cells(Row, .Columns("etc2").Index).Value = Trim(dR("ys_etc2") & "")
            .Cells(Row, .Columns("etc3").Index).Value = Trim(dR("ys_etc3") & "")

            ' etc4 is read only from the yj table. For any other table it is left blank.
            If _drugTable = "yj" Then
                .Cells(Row, .Columns("etc4").Index).Value = Trim(dR("ys_etc4") & "")
            Else
                .Cells(Row, .Columns("etc4").Index).Value = ""
            End If

            .CellX(Row, "class").Value = Trim(dR("ys_class") & "")
            .CellX(Row, "lclass").Value = Trim(dR("ys_lclass") & "")
            .CellX(Row, "mclass").Value = Trim(dR("ys_mclass") & "")
            .CellX(Row, "sclass").Value = Trim(dR("ys_sclass") & "")


        End With

    End Sub

    ''' <summary>
    ''' Colors each row that has a code. Items with 항 "03" or "04" get blue text when wechk is "1",
    ''' and a silver background when 퇴장 is positive and yakgu is "3". Both colors can apply to the
    ''' same row.
    ''' </summary>
    Private Sub YsColorSet()

        Dim JinResult As String

        If Public_Main.JINSU Then
            JinResult = Public_Main.JR.Jinchal
        End If

        With sprSeek2.Sheets("분류별")
            For i As Integer = 0 To .RowCount - 1

                If Trim(.Cells(i, .Columns("코드").Index).Value) = "" Then
                    Continue For
                End If

                Dim hCode As String = Trim(.Cells(i, .Columns("항").Index).Value)
                Dim Tejang As String = Trim(.Cells(i, .Columns("퇴장").Index).Value)
                ' Val returns 0 for text that is not numeric, so a row with such a 퇴장 value never
                ' gets the silver background.
                If IsNumeric(Tejang) Then Tejang = CType(Tejang, Decimal)
                Dim YyGu As String = Trim(.Cells(i, .Columns("yakgu").Index).Value)
                Dim Wechk As String = Trim(.Cells(i, .Columns("wechk").Index).Value)

                If (hCode = "03" Or hCode = "04") And Wechk = "1" Then
                    .Cells(i, 0, i, .ColumnCount - 1).ForeColor = Blue
                End If

                If (Trim(hCode) = "03" Or Trim(hCode) = "04") And Val(Tejang) > 0 And Trim(YyGu) = "3" Then
                    .Cells(i, 0, i, .ColumnCount - 1).BackColor = Silver
                End If

            Next

        End With

    End Sub

End Class
