Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports cspModCommon.modCommon
Partial Public Class frmJiwonResult
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Rebuilds sheet 0 of spr_GamsaResult for the current patient. Each gd03 header row becomes
    ''' one summary row, and the matching chart and lab detail rows from that header's monthly
    ''' tables are written directly below it.
    ''' </summary>
    Private Sub labInterface(Ymd As String, Gubun As String, Optional TermTrue As Boolean = False, Optional Symd As String = "", Optional Eymd As String = "")

        Dim RR1 As DataRow
        Dim R1 As DataTable = New DataTable
        Dim R2 As DataTable
        Dim SQL, SQL1 As String
        Dim lYid As Double = 0
        Dim pGbn As String = ""
        Dim pseLeft As String = ""
        Dim pgdChart As String = ""
        Dim pSubCode As String = ""
        Dim pSubName As String = ""
        Dim pChartTable As String = ""
        Dim pResult As String = ""
        Dim pSeName As String = ""
        Dim pTableName As String = ""
        Dim pSebu As String = ""
        Dim pBase As String = ""
        Dim pLabTable As String = ""
        Dim pReference As String = ""
        Dim p_recno As Integer = 0
        Dim old_gbn As String = ""
        Dim old_sex As String = ""
        Dim old_nai As String = ""
        Dim old_ychk As String = ""
        Dim old_code As String = ""
        Dim old_mcodegubun As String = ""
        Dim old_lachk As String = ""
        Dim old_lasubcode As String = ""
        Dim old_lasubmyung As String = ""
        Dim old_values As String = ""
        Dim old_danwi As String = ""
        Dim old_jungsang As String = ""
        Dim old_sampletype As String = ""
        Dim old_labs As String = ""
        Dim old_abnormal As String = ""
        Dim old_Ymd As String = ""
        Dim old_opdate As String = ""
        Dim old_Suname As String = ""
        Dim old_outloc As String = ""
        Dim old_room As String = ""
        Dim old_sayu As String = ""
        Dim old_equipno As Integer = 0
        Dim old_jinyn As String = ""
        Dim JL1 As Double = 0
        Dim JL2 As Double = 0
        Dim ch_dann As String = ""
        Dim RR As FarPoint.Win.Spread.SheetView

        ' Clears the old rows so no results from the previous search remain.
        RR = spr_GamsaResult.Sheets(0)
        If RR.RowCount > 0 Then
            RR.RemoveRows(0, RR.RowCount)
        End If
        RR.RowCount = 0
        RR = Nothing

        ' Filters by chart and Gubun, and by business unless Hanbang is set. With TermTrue it uses
        ' the Symd..Eymd range. Otherwise it uses the single Ymd, but no date filter when chk_His
        ' is checked. Sorting newest date first keeps rows of one date and month together.
        SQL = ""
        SQL += ControlChars.Lf & "SELECT gd_auto, gd_saup, gd_weibgu, gd_chart, gd_yuhyung, gd_jinchal, gd_ymd, gd_sebugubun, gd_chamgo, gd_sex, gd_nai"
        SQL += ControlChars.Lf & "     , (CASE WHEN gd_weibgu = '1' then '입원' else '외래' end) AS weibgu "
        SQL += ControlChars.Lf & "FROM gd03 "
        SQL += ControlChars.Lf & "WHERE gd_chart = '" & Public_Main.JR.Chart & "'   "
        SQL += ControlChars.Lf & "  AND gd_gubun = '" & Gubun & "' "
        If Public_Main.Hanbang = False Then
            SQL += ControlChars.Lf & "  AND gd_saup = '" & Public_Main.JR.Saup & "' "
        End If
        If TermTrue = True Then
            SQL += ControlChars.Lf & "  AND gd_ymd >= '" & Symd & "' "
            SQL += ControlChars.Lf & "  AND gd_ymd <= '" & Eymd & "' "
        Else
            If chk_His.Checked = False Then
                SQL += ControlChars.Lf & "  AND gd_ymd = '" & Ymd & "'"
                ' com_Ymd is rewritten to show the date that was searched.
                com_Ymd.Text = Dtrim(Ymd)
            End If
        End If
        SQL += ControlChars.Lf & "  AND gd_dc <> '1' "
        SQL += ControlChars.Lf & "ORDER BY gd_ymd DESC, gd_weibgu ASC, gd_gubun ASC "

        R1 = My_SELECT(DbConnection, SQL, WSREC.DBDir)

        If R1.Rows.Count < 0 Then
            R1 = Nothing
            Exit Sub
        End If

        ' Starts at -1 so the first increment points at row 0. From then on p_recno is always the
        ' last row written.
        p_recno = -1

        RR = spr_GamsaResult.Sheets(0)
        ' Sized for the summary rows only. Each header's detail rows are added to RowCount later,
        ' so the total is headers plus all details.
        RR.RowCount = R1.Rows.Count

        For Each RR1 In R1.Rows
            ' Lets the form repaint while many headers are processed.
            Application.DoEvents()

            lYid = RR1("gd_auto")
            pGbn = Trim(RR1("gd_saup") & "")

            pseLeft = Trim(RR1("gd_weibgu") & "")
            pgdChart = Trim(RR1("gd_chart") & "")
            pSubCode = Trim(RR1("gd_yuhyung") & "")
            pSubName = Trim(RR1("gd_jinchal") & "")
            pSeName = Trim(RR1("gd_ymd") & "")
            pSebu = Trim(RR1("gd_sebugubun") & "")
            pResult = Trim(RR1("weibgu") & "")
            old_sex = Trim(RR1("gd_sex") & "")
            old_nai = Trim(RR1("gd_nai") & "")
            pReference = Trim(RR1("gd_chamgo") & "")
            ' Detail tables are per month: "ch" or "la" plus the first six characters of gd_ymd.
            ' For example "12345678" gives "ch123456" and "la123456".
            pChartTable = "ch" & Microsoft.VisualBasic.Left(pSeName, 6)
            pLabTable = "la" & Microsoft.VisualBasic.Left(pSeName, 6)

            ' TableCreate runs for both tables only when the six-character prefix differs from the
            ' last one handled. Because of the date sort, this happens once per run of same-month
            ' headers.
            If Trim(pBase) <> Microsoft.VisualBasic.Left(pSeName, 6) Then
                Call TableCreate(DbConnection, "support", WSREC.DBDir, pChartTable)
                Call TableCreate(DbConnection, "support", WSREC.DBDir, pLabTable)
                pBase = Microsoft.VisualBasic.Left(pSeName, 6)
            End If

            p_recno = p_recno + 1

            ' The date goes in column 0 only on the first row of each date. Clearing old_gbn makes
            ' the inpatient/outpatient label show again under a new date.
            If Trim(old_Ymd) <> Trim(pSeName) Then
                RR.Cells(p_recno, 0).Value = Format(myVal(pSeName), "0000-00-00")
                old_Ymd = Trim(pSeName)
                old_gbn = ""

            End If
            ' Column 1 shows the label only when gd_weibgu changes within the same date.
            If Trim(old_gbn) <> Trim(pseLeft) Then
                RR.Cells(p_recno, 1).Value = pResult
                old_gbn = Trim(pseLeft)
            End If

            RR.Cells(p_recno, 5).Text = "참고사항"

            ' If column 6 already has text, the reference note is appended on a new line instead
            ' of replacing it.
            If Trim(RR.Cells(p_recno, 6).Value) = "" Then
                RR.Cells(p_recno, 6).Value = pReference
            Else
                RR.Cells(p_recno, 6).Value = RR.Cells(p_recno, 6).Value & vbCrLf & pReference
            End If

            ' Height is 1.1 times the preferred height, capped at 150. For example 100 gives 110,
            ' and 200 gives 220, which is capped to 150.
            Dim dHeight As Integer = RR.Rows(p_recno).GetPreferredHeight * 1.1
            RR.Rows(p_recno).Height = IIf(dHeight > 150, 150, dHeight)

            ' Reset per header so the first detail row always shows its code and name.
            pTableName = ""

            SQL1 = ""
            SQL1 += ControlChars.Lf & " SELECT * "
            ' The LEFT JOIN keeps chart rows that have no lab row. Their la_ columns are DBNull,
            ' which the & "" reads below turn into empty text. Only rows with mcodegubun J or M
            ' are read.
            SQL1 += ControlChars.Lf & " FROM " & pChartTable & " LEFT JOIN " & pLabTable & " ON ch_gdauto = la_gdauto AND ch_auto = la_chauto "
            SQL1 += ControlChars.Lf & " WHERE ch_gdauto = " & lYid & " "
            SQL1 += ControlChars.Lf & "   AND ch_chart = '" & pgdChart & "' "
            SQL1 += ControlChars.Lf & "   AND ch_ymd = '" & pSeName & "' "
            SQL1 += ControlChars.Lf & "   AND ch_gubun = '" & Gubun & "' "
            SQL1 += ControlChars.Lf & "   AND ch_sebugubun = '" & pSebu & "' "
            SQL1 += ControlChars.Lf & "   AND ( ch_mcodegubun = 'J' or ch_mcodegubun = 'M' ) "
            SQL1 += ControlChars.Lf & "   AND ch_dc <> '1' "
            SQL1 += ControlChars.Lf & "ORDER BY ch_yuhyung ASC, ch_jinchal ASC, ch_gubun ASC, ch_dup1 ASC, la_dup ASC "

            R2 = My_SELECT(DbConnection, SQL1, WSREC.DBDir)

            ' A header with no detail rows keeps only its summary row.
            If R2.Rows.Count >= 1 Then

                RR.RowCount = RR.RowCount + R2.Rows.Count

                For Each RR2 As DataRow In R2.Rows
                    ' JL1 is the chart row id. JL2 is the lab row id, or 0 when the join found no
                    ' lab row.
                    JL1 = RR2("ch_auto")
                    JL2 = 0
                    If IsDBNull(RR2("la_auto")) = False Then
                        JL2 = RR2("la_auto")
                    End If
                    ch_dann = Trim(RR2("ch_chk") & "")
                    old_ychk = Trim(RR2("ch_yscode") & "")
                    old_code = Trim(RR2("ch_myung") & "")
                    old_mcodegubun = Trim(RR2("ch_mcodegubun") & "")
                    old_lachk = Trim(RR2("la_chk") & "")
                    ' The lab check only counts when ch_chk is "1". Otherwise it is forced to "0",
                    ' so column 4 stays unchecked.
                    If Trim(ch_dann) <> "1" Then
                        old_lachk = "0"
                    End If
                    old_lasubcode = Trim(RR2("la_subcode") & "")
                    old_lasubmyung = Trim(RR2("la_submyung") & "")
                    old_values = Trim(RR2("la_values") & "")
                    old_danwi = Trim(RR2("la_danwi") & "")
                    old_jungsang = Trim(RR2("la_jungsang") & "")
                    old_sampletype = Trim(RR2("la_sampletype") & "")           '검체종류
                    old_labs = Trim(RR2("la_labs") & "")         '검체번호
                    old_abnormal = Trim(RR2("la_abnormal") & "")       '이상치보고 됬는지
                    ' Only the first 8 characters of la_opdate are kept. When it is empty,
                    ' la_finishymd is used instead.
                    old_opdate = Microsoft.VisualBasic.Left(Trim(RR2("la_opdate") & ""), 8) '접수일자
                    If Trim(old_opdate) = "" Then old_opdate = Trim(RR2("la_finishymd") & "")
                    old_Suname = Trim(RR2("la_username") & "")      '접수자
                    old_outloc = Trim(RR2("la_etc2") & "")      '의뢰기관
                    old_room = Trim(RR2("la_etc3") & "")      '접수방법
                    old_sayu = Trim(RR2("la_etc5") & "")      '기존검사결과-임의로 사용
                    old_equipno = 0
                    If IsDBNull(RR2("la_equipno")) = False Then
                        old_equipno = RR2("la_equipno")           'Item 가능 -> 검사기기 index
                    End If
                    old_jinyn = Trim(RR2("la_etc9") & "")
                    Dim shape As String = ""
                    ' The abnormal test runs only for active rows with a numeric value. shape is
                    ' passed in and is read afterwards to pick the arrow. An la_abnormal already
                    ' "1" stays "1" whatever the test returns.
                    If Trim(ch_dann) = "1" And (IsNumeric(old_values) = True) Then
                        If abNormalCheck(old_sex, Val(old_nai), old_ychk, old_lasubcode, old_values, shape, old_abnormal, old_sayu) Then
                            old_abnormal = "1"
                        End If
                    End If

                    ' Each detail row takes the next row after the summary or the previous detail.
                    p_recno = p_recno + 1

                    ' Code and name are written only when ch_yscode differs from the previous
                    ' detail row, so repeated codes show once per group.
                    If Trim(pTableName) <> Trim(old_ychk) Then
                        RR.Cells(p_recno, 2).Value = old_ychk
                        RR.Cells(p_recno, 3).Value = old_code
                        pTableName = Trim(old_ychk)
                    End If

                    '1태그 : 검사실 행은 mcodegubun이 M인경우
                    If UCase(old_mcodegubun) = "M" Then RR.Cells(p_recno, 2, p_recno, RR.ColumnCount - 1).BackColor = Color.FromArgb(255, 224, 192)


                    ' Column 4 is set to True only for a "1"; otherwise it keeps its default.
                    If Trim(old_lachk) = "1" Then
                        RR.Cells(p_recno, 4).Value = True
                    End If

                    RR.Cells(p_recno, 5).Value = old_lasubmyung


                    ' The value is shown only when ch_chk is "1". The Tag keeps the plain value
                    ' without any arrow.
                    If Trim(ch_dann) = "1" Then
                        RR.Cells(p_recno, 6).Value = Trim(old_values)
                        RR.Cells(p_recno, 6).Tag = Trim(old_values)

                        ' For abnormal values, "↑" is shown in red and "↓" in blue, each with the
                        ' arrow prefixed. Any other shape shows the plain value in red.
                        If Trim(old_abnormal) = "1" Then
                            Dim gbn As String = Trim(shape)
                            Select Case gbn
                                Case "↑"
                                    RR.Cells(p_recno, 6).Value = shape & Trim(old_values)
                                    RR.Cells(p_recno, 6).ForeColor = Color.Red
                                Case "↓"
                                    RR.Cells(p_recno, 6).Value = shape & Trim(old_values)
                                    RR.Cells(p_recno, 6).ForeColor = Color.Blue
                                Case Else
                                    RR.Cells(p_recno, 6).Value = Trim(old_values)
                                    RR.Cells(p_recno, 6).ForeColor = Color.Red
                            End Select

                        End If
                    Else
                        RR.Cells(p_recno, 6).Value = ""
                    End If

                    RR.Cells(p_recno, 7).Value = old_danwi
                    RR.Cells(p_recno, 8).Value = old_jungsang


                    ' The date is shown only if the formatted digits make a real date. An empty
                    ' value gives Val 0, "0000-00-00", which fails, so the cell stays blank.
                    If IsDate(Format(Val(old_opdate), "0000-00-00")) = True Then
                        RR.Cells(p_recno, 9).Value = Format(Val(old_opdate), "0000-00-00")
                    End If


                    RR.Cells(p_recno, 10).Value = LabBaseNameSeek("B", Trim(old_sampletype))

                    RR.Cells(p_recno, 11).Value = old_lasubcode
                    RR.Cells(p_recno, 12).Value = pSubName
                    RR.Cells(p_recno, 13).Value = pSebu

                    ' Column 14 is marked only when la_etc2 is "1"; otherwise it stays empty.
                    If Trim(old_outloc) = "1" Then
                        RR.Cells(p_recno, 14).Value = "위탁"
                    End If

                    RR.Cells(p_recno, 15).Value = old_Suname
                    RR.Cells(p_recno, 16).Value = old_room
                    RR.Cells(p_recno, 17).Value = old_jinyn
                    RR.Cells(p_recno, 18).Value = old_equipno

                    ' Columns 19 to 21 hold the header, chart and lab ids for the row.
                    RR.Cells(p_recno, 19).Value = lYid
                    RR.Cells(p_recno, 20).Value = JL1
                    RR.Cells(p_recno, 21).Value = JL2
                    RR.Cells(p_recno, 11).Value = old_ychk

                    ' The value cell becomes a "Viewer" button only when la_etc9 is non-empty and
                    ' the equipment number is exactly 78.
                    If Trim(old_jinyn) <> "" And old_equipno = 78 Then
                        Dim buttonCell1 As New ButtonCellType
                        buttonCell1.Text = "Viewer"
                        RR.Cells(p_recno, 6).CellType = buttonCell1
                    End If

                    ' Same height rule as the summary row: 1.1 times preferred, capped at 150.
                    dHeight = RR.Rows(p_recno).GetPreferredHeight * 1.1
                    RR.Rows(p_recno).Height = IIf(dHeight > 150, 150, dHeight)

                Next
                R2 = Nothing
            End If

        Next
        RR = Nothing
        R1 = Nothing

    End Sub

End Class
