' Fills the "묶음별" sheet of sprSeek2 with the entries of one bundle code, read from three queries
' in a fixed order. First come the header lines from MCCTABLE, then the index-B code rows from
' MCETABLE, then the rows of the chosen index with their dose and usage fields. The chosen index
' is "A" or "C", picked from the patient's age. One row counter, iPid, runs across all three
' passes, so each pass appends below the last. The sheet grows in blocks of 100 rows as needed and
' is cut back to the last row holding data at the end.
Imports FarPoint.Win.Spread
Imports cspModCommon
Imports cspModCommon.ClickColor

Partial Public Class frmCodeSearch
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Code is the bundle code used in every query. bCode is written into the "부서" column of each
    ''' row, with strBun appended for rows whose GiCode is "M".
    ''' </summary>
    Private Sub mcClick(ByVal Code As String, ByVal bCode As String)
        Dim Rs As DataTable
        Dim PWhere As String
        Dim SqlQuery As String
        Dim strBun As String
        Dim str As String
        Dim strTemp As String
        Dim Dosage As String
        Dim Etc1 As String
        Dim etc2 As String
        Dim GiCode As String
        Dim YScode As String
        Dim Chamgo As String
        Dim Gubun As String
        Dim fs As Boolean
        Dim Yoyang As String
        Dim s10 As String
        Dim Gupyeo As String
        Dim Ilto As String
        Dim Haesu As String
        Dim Chongto As String
        Dim Yongbup As String
        Dim Basis As String
        Dim SeCode As String
        Dim Chim As String
        Dim Hyul1 As String
        Dim Hyul2 As String
        Dim Hyul3 As String
        Dim iPid As Integer
        Dim fg As SheetView
        Dim gChk As Boolean
        Dim mcmodel As McModel
        ' Backslashes and single quotes in the code are doubled before the code is placed inside
        ' the quoted SQL literals below.
        Dim SafeCode As String = Replace(Replace(Code, "\", "\\"), "'", "''")

        Dim SUTAKGU As String

        Dim isHanbang As Boolean
        ' The Hanbang flag decides which per-row columns the third pass reads and shows, and
        ' whether the ys_sutakgu subquery is added.
        isHanbang = Public_Main.Hanbang

        Dim JRmodel As cspCalculateStructure.clsCalculateStructure.jrRecord = Public_Main.JR

        str = ""
        strTemp = ""
        Gupyeo = "A"
        Dosage = ""
        Etc1 = ""
        etc2 = ""
        GiCode = ""
        YScode = ""
        Chamgo = ""
        Gubun = ""
        fs = False

        Yoyang = ""
        s10 = ""
        Ilto = ""
        Haesu = ""
        Chongto = ""
        Yongbup = ""
        Basis = ""
        SeCode = ""
        Chim = ""
        Hyul1 = ""
        Hyul2 = ""
        Hyul3 = ""
        ' mcmodel is read once for the bundle. The first character of its etc5 is written to
        ' "총투고정" on every code row in the third pass.
        mcmodel = McData.GetModel("mc_etc5", $"AND mc_code = '{SafeCode}'", isHanbang)

        ' The index is picked by age. A patient aged 5 gets Gupyeo "C" only if the bundle has at
        ' least one mce_index 'C' row; a patient aged 10, or one with no C rows, keeps "A". The
        ' result filters both the MCCTABLE query and the third MCETABLE query.
        If JRmodel.Age < 8 Then
            SqlQuery = " SELECT 1 FROM " & MCETABLE & " "
            SqlQuery = SqlQuery & " WHERE mce_code = '" & SafeCode & "' "
            SqlQuery = SqlQuery & " AND mce_index = 'C' "
            Rs = My_SELECT(DbConnection, SqlQuery, modCommon.WSREC.DBDir)
            If Rs.Rows.Count > 0 Then
                Gupyeo = "C"
            End If
            Rs = Nothing
        End If


        ' The sheet is emptied and iPid starts at -1, so the first increment writes row 0.
        fg = Me.sprSeek2.Sheets("묶음별")
        fg.RowCount = 0
        iPid = -1
        SqlQuery = "SELECT * FROM " & MCCTABLE & " "
        SqlQuery = SqlQuery & " WHERE cc_mccode= '" & SafeCode & "' "
        SqlQuery = SqlQuery & " AND cc_gubun = '" & Gupyeo & "' "
        SqlQuery = SqlQuery & " ORDER BY cc_dup ASC "
        Rs = My_SELECT(DbConnection, SqlQuery, modCommon.WSREC.DBDir)
        If Rs.Rows.Count > 0 Then
            For Each dR As DataRow In Rs.Rows
                iPid = iPid + 1
                ' When the counter reaches RowCount, 100 rows are added. With 0 rows, iPid 0 grows
                ' the sheet to 100; iPid 100 grows it to 200.
                If fg.RowCount <= iPid Then fg.RowCount += 100
                ' Appending "" turns a DBNull field into an empty string before Trim. The same
                ' pattern is used for every field read below.
                strTemp = Trim(dR("cc_myung") & "")
                fg.Cells(iPid, fg.Columns("묶음내용").Index).Value = strTemp
                fg.Cells(iPid, fg.Columns("구분").Index).Value = "C"
                fg.Cells(iPid, fg.Columns("부서").Index).Value = bCode
            Next
        End If

        Rs = Nothing
        ' The second pass lists the bundle's mce_index 'B' rows in mce_dup order, showing only a
        ' code and a looked-up name.
        SqlQuery = "SELECT * FROM " & MCETABLE & " "
        SqlQuery = SqlQuery & " WHERE mce_code = '" & SafeCode & "' "
        SqlQuery = SqlQuery & " AND mce_index = 'B' "

        SqlQuery = SqlQuery & " ORDER BY mce_dup ASC "
        Rs = My_SELECT(DbConnection, SqlQuery, modCommon.WSREC.DBDir)
        If Rs.Rows.Count > 0 Then
            For Each dR As DataRow In Rs.Rows
                ' Dots are stripped and one dot is put back after the third character. For
                ' example, "A1.2345" becomes "A12345", then "A12.345". A code of three characters
                ' or fewer keeps no dot.
                str = Replace(Trim(dR("mce_yscode") & ""), ".", "")
                If Len(str) > 3 Then
                    str = Mid(str, 1, 3) & "." & Mid(str, 4)
                End If

                Gubun = Trim(dR("mce_index") & "")
                If Trim(str) <> "" Then
                    ' Basis and SeCode are cleared before each skMyungSeek call, which receives
                    ' them; the values afterwards decide the colours below. Rows whose code is
                    ' empty after trimming are skipped and use no row index.
                    Basis = "" : SeCode = "" : Etc1 = "" : gChk = False
                    iPid = iPid + 1
                    If fg.RowCount <= iPid Then fg.RowCount += 100
                    fg.Cells(iPid, fg.Columns("코드").Index).Value = str
                    fg.Cells(iPid, fg.Columns("묶음내용").Index).Value =
                        skMyungSeek(Replace(str, ".", ""), Public_Main.JR.Ymd, Public_Main.HanBang, "", Basis, SeCode)
                    fg.Cells(iPid, fg.Columns("구분").Index).Value = Gubun
                    fg.Cells(iPid, fg.Columns("부서").Index).Value = bCode
                    ' The checks run in order, so a code with both Basis "1" and SeCode "NOT" ends
                    ' up magenta.
                    If Trim(Basis) = "1" Then
                        fg.Cells(iPid, fg.Columns("코드").Index).ForeColor = Color.Red
                    End If
                    If UCase(SeCode) = "NOT" Then
                        fg.Cells(iPid, fg.Columns("코드").Index).ForeColor = Color.Magenta
                    End If
                    ' The visit date and SeCode are compared as strings, not as dates.
                    If Trim(JRmodel.Ymd) >= Trim(SeCode) Then
                        fg.Cells(iPid, fg.Columns("묶음내용").Index).ForeColor = Color.Red
                    End If
                End If
            Next
        End If

        Rs = Nothing

        ' The third pass reads the rows of the chosen index. Outside Hanbang mode a subquery adds
        ' ys_sutakgu from the ys row whose ys_hmcode starts with "09". That column exists only
        ' then, so it is read only in the non-Hanbang branch.
        SqlQuery = "SELECT * "
        If Not isHanbang Then
            SqlQuery &= vbCrLf & "                    , (SELECT ys_sutakgu FROM ys WHERE ys_code = mce_yscode AND LEFT(ys_hmcode, 2) = '09') ys_sutakgu "
        End If

        SqlQuery &= String.Format(vbCrLf & "                FROM {0} " &
                                           vbCrLf & "                WHERE mce_code = '{1}' " &
                                           vbCrLf & "                AND mce_index = '{2}' " &
                                           vbCrLf & "                ORDER BY mce_dup ASC ", MCETABLE, SafeCode, Gupyeo)

        Rs = My_SELECT(DbConnection, SqlQuery, modCommon.WSREC.DBDir)

        Dim tosukGubun = ""

        If Rs.Rows.Count > 0 Then
            For Each dR As DataRow In Rs.Rows
                ' Per-row fields are reset at the start of each row so a value from the previous
                ' row never fills a column this row leaves empty.
                Etc1 = ""
                etc2 = ""
                Basis = ""
                SeCode = ""
                Chim = ""
                Hyul1 = ""
                Hyul2 = ""
                Hyul3 = ""
                Dim FirstOnedose = ""
                Dim Interval = ""
                Dim MaxHaesu = ""
                ' mce_etc4 is used only when dialysis orders are enabled. A value of "di" later
                ' colours the "예" cell with ToosukOrder.
                tosukGubun = If(BaseListR.투석실.투석오더사용여부, Trim(dR("mce_etc4") & ""), "")
                If isHanbang Then
                    Basis = Trim(dR("mce_basis") & "")
                    SeCode = Trim(dR("mce_secode") & "")
                    Chim = Trim(dR("mce_chim") & "")
                    Hyul1 = Trim(dR("mce_hyul1") & "")
                    Hyul2 = Trim(dR("mce_hyul2") & "")
                    Hyul3 = Trim(dR("mce_hyul3") & "")
                Else
                    FirstOnedose = Trim(dR("mce_onedose") & "")
                    Interval = Trim(dR("mce_interval") & "")
                    MaxHaesu = Trim(dR("mce_maxhaesu") & "")
                    SUTAKGU = Trim(dR("ys_sutakgu") & "")
                End If

                YScode = Trim(dR("mce_yscode") & "")
                Chamgo = Trim(dR("mce_chamgo") & "")
                Gubun = Trim(dR("mce_index") & "")
                ' Rows stored under index C are shown as "A" in "구분", so that column reads the
                ' same whichever index was chosen.
                If UCase(Gubun) = "C" Then Gubun = "A"
                GiCode = Trim(dR("mce_gupyeo") & "")
                Yoyang = Trim(dR("mce_yewe") & "")
                Ilto = Trim(dR("mce_ilto") & "")
                Haesu = Trim(dR("mce_haesu") & "")
                Chongto = Trim(dR("mce_chongto") & "")
                Yongbup = GetStr(Trim(dR("mce_yongbup") & ""), 0)
                ' A row with no code but a note becomes a note-only row. A row with neither is
                ' skipped and uses no row index.
                If Trim(YScode) = "" And Trim(Chamgo) <> "" Then
                    iPid = iPid + 1
                    If fg.RowCount <= iPid Then fg.RowCount += 100
                    fg.Cells(iPid, fg.Columns("묶음내용").Index).Value = Chamgo
                    fg.Cells(iPid, fg.Columns("구분").Index).Value = Gubun
                    fg.Cells(iPid, fg.Columns("부서").Index).Value = bCode
                ElseIf Trim(YScode) <> "" Then
                    strBun = ""
                    ' Rows with GiCode "M" take their name from mcNameSeek, which also supplies
                    ' strBun, and are tinted across all columns. All other codes take their name
                    ' from ysNameSeek.
                    Select Case UCase(GiCode)
                        Case "M"
                            iPid = iPid + 1
                            If fg.RowCount <= iPid Then fg.RowCount += 100
                            strTemp = mcNameSeek(YScode, bCode, strBun, Public_Main.HanBang)
                            fg.Cells(iPid, fg.Columns("코드").Index).Value = YScode
                            fg.Cells(iPid, fg.Columns("묶음내용").Index).Value = strTemp
                            fg.Cells(iPid, fg.Columns("G").Index).Value = GiCode
                            fg.Cells(iPid, fg.Columns("예").Index).Value = Yoyang
                            fg.Cells(iPid, fg.Columns("일투").Index).Value = Ilto
                            fg.Cells(iPid, fg.Columns("D").Index).Value = Haesu
                            fg.Cells(iPid, fg.Columns("총").Index).Value = Chongto
                            fg.Cells(iPid, fg.Columns("용법").Index).Value = Yongbup
                            fg.Cells(iPid, fg.Columns("구분").Index).Value = Gubun
                            fg.Cells(iPid, fg.Columns("부서").Index).Value = bCode & strBun
                            ' The colour covers the whole row, from column 0 to the last column.
                            fg.Cells(iPid, 0, iPid, fg.ColumnCount - 1).BackColor = Color.FromArgb(255, 224, 192)
                        Case Else
                            iPid = iPid + 1
                            If fg.RowCount <= iPid Then fg.RowCount += 100

                            strTemp = ysNameSeek(YScode, Public_Main.HanBang)
                            fg.Cells(iPid, fg.Columns("코드").Index).Value = YScode
                            fg.Cells(iPid, fg.Columns("묶음내용").Index).Value = strTemp
                            fg.Cells(iPid, fg.Columns("G").Index).Value = GiCode
                            fg.Cells(iPid, fg.Columns("예").Index).Value = Yoyang
                            fg.Cells(iPid, fg.Columns("일투").Index).Value = Ilto
                            fg.Cells(iPid, fg.Columns("D").Index).Value = Haesu
                            fg.Cells(iPid, fg.Columns("총").Index).Value = Chongto
                            fg.Cells(iPid, fg.Columns("용법").Index).Value = Yongbup
                            fg.Cells(iPid, fg.Columns("구분").Index).Value = Gubun
                            fg.Cells(iPid, fg.Columns("부서").Index).Value = bCode
                            fg.Cells(iPid, fg.Columns("참고사항").Index).Value = Chamgo
                            fg.Cells(iPid, fg.Columns("jGubun").Index).Value = tosukGubun

                            If tosukGubun = "di" Then
                                fg.Cells(iPid, fg.Columns("예").Index).BackColor = ToosukOrder
                            End If

                            ' In Hanbang mode the raw Hyul codes are kept in each cell's Tag, and
                            ' the display name from hyulNameSeek is set only when a code is
                            ' present.
                            If isHanbang Then
                                fg.Cells(iPid, fg.Columns("가").Index).Value = Basis
                                fg.Cells(iPid, fg.Columns("가감").Index).Value = SeCode
                                fg.Cells(iPid, fg.Columns("침").Index).Value = Chim
                                fg.Cells(iPid, fg.Columns("혈1").Index).Tag = Hyul1
                                fg.Cells(iPid, fg.Columns("혈2").Index).Tag = Hyul2
                                fg.Cells(iPid, fg.Columns("혈3").Index).Tag = Hyul3
                                If Hyul1 <> "" Then
                                    fg.Cells(iPid, fg.Columns("혈1").Index).Value = hyulNameSeek(Hyul1)
                                End If
                                If Hyul2 <> "" Then
                                    fg.Cells(iPid, fg.Columns("혈2").Index).Value = hyulNameSeek(Hyul2)
                                End If
                                If Hyul3 <> "" Then
                                    fg.Cells(iPid, fg.Columns("혈3").Index).Value = hyulNameSeek(Hyul3)
                                End If
                            Else
                                fg.Cells(iPid, fg.Columns("1회용량").Index).Value = FirstOnedose
                                fg.Cells(iPid, fg.Columns("최소투여간격").Index).Value = Interval
                                fg.Cells(iPid, fg.Columns("1일최대사용량").Index).Value = MaxHaesu

                                ' Outside Hanbang mode, a non-empty ys_sutakgu other than "00"
                                ' tints the whole row.
                                If SUTAKGU <> "00" And SUTAKGU <> "" Then
                                    fg.Cells(iPid, 0, iPid, fg.ColumnCount - 1).BackColor = Color.FromArgb(227, 254, 201)
                                End If
                            End If
                    End Select
                    ' This runs for both the "M" and the other branches, but not for note-only
                    ' rows.
                    fg.Cells(iPid, fg.Columns("총투고정").Index).Value = Mid(mcmodel.etc5, 1, 1)

                End If

            Next
        End If
        Rs = Nothing

        ' The spare rows left by the 100-row growth are removed, leaving the sheet one row past
        ' the last row that holds data.
        fg.RowCount = fg.GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
        fg = Nothing

    End Sub

End Class
