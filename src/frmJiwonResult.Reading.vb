' Copies rows from the spr_BangsaResult grid into the spr_Reading grid, attaching to each row the
' matching breport entry found through PandokRead. JiwonResult is the entry point for loading
' results: it checks the user's view permission, sets the search date pickers to a six-month
' window ending at the given date, toggles controls, and hands off to a loader chosen by the Gubun
' code. The two tab click handlers call it with the date picker value and a fixed code. A cell
' click on spr_GamsaResult opens ctmsTest for tests that isHBA1C accepts, and its menu item sends
' the chosen value and date to frmChamgo.chamgoInsert through testToChamgo.
Imports cspModCommon.clsCalcModule
Imports cspModCommon.modCommon
Imports FarPoint.Win.Spread
Imports MySql.Data.MySqlClient

Partial Public Class frmJiwonResult
    Inherits DevComponents.DotNetBar.OfficeForm

    Private Structure PACSViewerRecord
        Dim chAuto As Double
        Dim gdAuto As Double
        Dim jrAuto As Double
        Dim jyAuto As Double

        Dim Saup As String
        Dim Weibgu As String
        Dim Chart As String
        Dim Yuhyung As String
        Dim Jinchal As String
        Dim Ymd As String
        Dim Gubun As String
        Dim SebuGubun As String
        Dim Dup As Long
        Dim ysCode As String
        Dim ysMyung As String
        Dim Suname As String
        Dim Sex As String
        Dim AccessNumber As String
        Dim Modality As String
        Dim bodyPart As String
    End Structure

    ''' <summary>
    ''' Reads one spr_BangsaResult row by fixed column positions (5, 6, 12–23) and appends exactly
    ''' one row to spr_Reading. If column 5 is blank, nothing is appended. Score cells that fail
    ''' IsNumeric are stored as 0.
    ''' </summary>
    Private Sub readingRowInsert(ByVal Row As Integer)
        Dim Edata1 As String = ""
        Dim Edata2 As String = ""
        Dim Edata3 As String = ""
        Dim Edata4 As String = ""
        Dim Edata5 As String = ""
        Dim zzprt As String = ""
        Dim Wjayn As String = ""

        Dim bcName As String = ""

        Dim ContentsOriginal As String = ""
        Dim yScore As Double
        Dim sScore As Double
        Dim tScore As Double
        Dim vScore As Double
        Dim pScore As Integer

        Dim Gubun As String = ""
        Dim pvEymd As String = ""
        Dim breAuto As Double

        If Trim(spr_BangsaResult.Sheets(0).Cells(Row, 5).Value) = "" Then
            Exit Sub
        Else
            Gubun = Trim(spr_BangsaResult.Sheets(0).Cells(Row, 5).Value)
            bcName = Trim(spr_BangsaResult.Sheets(0).Cells(Row, 6).Value)
            Edata1 = Trim(spr_BangsaResult.Sheets(0).Cells(Row, 12).Value)
            Edata2 = Trim(spr_BangsaResult.Sheets(0).Cells(Row, 13).Value)
            Edata3 = Trim(spr_BangsaResult.Sheets(0).Cells(Row, 14).Value)
            Edata4 = Trim(spr_BangsaResult.Sheets(0).Cells(Row, 15).Value)
            ' Dashes are removed so that a date typed as YYYY-MM-DD matches the YYYYMMDD form used
            ' for bre_ymd in PandokRead.
            Edata5 = Replace(Trim(spr_BangsaResult.Sheets(0).Cells(Row, 16).Value), "-", "")
            zzprt = Trim(spr_BangsaResult.Sheets(0).Cells(Row, 17).Value)
            Wjayn = Trim(spr_BangsaResult.Sheets(0).Cells(Row, 18).Value)
            If IsNumeric(spr_BangsaResult.Sheets(0).Cells(Row, 19).Value) Then
                yScore = CDec(spr_BangsaResult.Sheets(0).Cells(Row, 19).Value)
            Else
                yScore = 0
            End If
            If IsNumeric(spr_BangsaResult.Sheets(0).Cells(Row, 20).Value) Then
                sScore = CDec(spr_BangsaResult.Sheets(0).Cells(Row, 20).Value)
            Else
                sScore = 0
            End If
            If IsNumeric(spr_BangsaResult.Sheets(0).Cells(Row, 21).Value) Then
                tScore = CDec(spr_BangsaResult.Sheets(0).Cells(Row, 21).Value)
            Else
                tScore = 0
            End If
            If IsNumeric(spr_BangsaResult.Sheets(0).Cells(Row, 22).Value) Then
                vScore = CDec(spr_BangsaResult.Sheets(0).Cells(Row, 22).Value)
            Else
                vScore = 0
            End If
            If IsNumeric(spr_BangsaResult.Sheets(0).Cells(Row, 23).Value) Then
                ' Unlike the other scores, this value has no explicit conversion, so the implicit
                ' conversion to Integer rounds any fractional value.
                pScore = spr_BangsaResult.Sheets(0).Cells(Row, 23).Value
            Else
                pScore = 0
            End If

            ' tScore and vScore are the jrAuto and jyAuto keys of the report lookup. If no report
            ' matches, pvEymd and ContentsOriginal come back blank and breAuto comes back as 0.
            Call PandokRead(Edata5, tScore, vScore, pvEymd, breAuto, ContentsOriginal)

            ' The row is added at the current RowCount, so it is always the last row. Every write
            ' below therefore targets RowCount - 1.
            spr_Reading.Sheets(0).AddRows(spr_Reading.Sheets(0).RowCount, 1)

            With spr_Reading.Sheets(0)

                .Cells(.RowCount - 1, 0).Value = Gubun
                .Cells(.RowCount - 1, 1).Value = bcName
                .Cells(.RowCount - 1, 2).Value = ContentsOriginal
                .Cells(.RowCount - 1, 3).Value = pvEymd
                .Cells(.RowCount - 1, 4).Value = breAuto


                .Cells(.RowCount - 1, 5).Value = Edata1
                .Cells(.RowCount - 1, 6).Value = Edata2
                .Cells(.RowCount - 1, 7).Value = Edata3
                .Cells(.RowCount - 1, 8).Value = Edata4
                .Cells(.RowCount - 1, 9).Value = Edata5

                .Cells(.RowCount - 1, 10).Value = zzprt
                .Cells(.RowCount - 1, 11).Value = Wjayn

                .Cells(.RowCount - 1, 12).Value = yScore
                .Cells(.RowCount - 1, 13).Value = sScore
                .Cells(.RowCount - 1, 14).Value = tScore
                .Cells(.RowCount - 1, 15).Value = vScore
                .Cells(.RowCount - 1, 16).Value = pScore

            End With
        End If
    End Sub

    ''' <summary>
    ''' Returns its results through the three ByRef parameters. They are reset first, so a caller
    ''' always gets "" and 0 when no breport row matches. If several rows match, only the first one
    ''' is used.
    ''' </summary>
    Private Sub PandokRead(ByVal Ymd As String, ByVal jrAuto As Double, ByVal jyAuto As Double, ByRef Yeonno As String, ByRef breAuto As Double, ByRef Reading As String)
        Dim dt As New DataTable
        Dim SQL As String = ""

        Yeonno = ""
        breAuto = 0
        Reading = ""

        SQL = ""
        SQL = SQL & vbLf & "SELECT bre_auto, bre_num, bre_result"
        SQL = SQL & vbLf & "FROM breport "
        SQL = SQL & vbLf & "WHERE bre_jrauto = " & jrAuto & " "
        SQL = SQL & vbLf & "  AND bre_jyauto = " & jyAuto & " "
        ' A Nothing date is turned into an empty string before escaping, so the query is still
        ' valid text.
        SQL = SQL & vbLf & "  AND bre_ymd = '" & MySqlHelper.EscapeString(If(Ymd, "")) & "' "

        dt = My_SELECT(DbConnection, SQL, WSREC.DBDir)

        If dt.Rows.Count > 0 Then
            Yeonno = Trim(dt.Rows(0).Item("bre_num") & "")
            breAuto = CDbl(dt.Rows(0).Item("bre_auto"))
            ' Appending "" turns a DBNull into an empty string. Only trailing spaces are removed,
            ' so any leading indentation in the report text is kept.
            Reading = RTrim(dt.Rows(0).Item("bre_result") & "")
        End If
        dt = Nothing

    End Sub
    ''' <summary>
    ''' Returns False when the user lacks the view permission (aSelect is not "1") or when ChYmdAdd
    ''' fails. Otherwise it loads the results for Gubun and returns True.
    ''' </summary>
    Public Function JiwonResult(ByVal Ymd As String _
                              , ByVal Gubun As String _
                              , Optional ByVal ComboAdd As Boolean = False) As Boolean

        Dim Sql As String = ""
        Dim bel As String = ""
        Dim sSymd As String = ""

        If Trim(CurrentUser.aSelect) <> "1" Then
            Call Msg(CurrentUser.Name & "님은 `조회`권한이 없습니다.!!" & vbCrLf & vbCrLf _
                     & "권한관리자에게 문의하세요.!!", MessageBoxButtons.OK, 1, "")
            Return False
        End If

        cSetup128 = clientSetupRead("0002", "128")
        ' The window starts six months before Ymd. The result is formatted as yyyyMMdd so Dtrim
        ' can turn it back into a date for the pickers.
        sSymd = Format(DateAdd("m", -6, Dtrim(Ymd)), "yyyyMMdd")

        ReportStartDate.Value = CDate(Dtrim(sSymd))
        dt_Geymd.Value = CDate(Dtrim(Ymd))

        dt_BSymd.Value = CDate(Dtrim(sSymd))
        BangsaEndDate.Value = CDate(Dtrim(Ymd))

        Call Environment_Setting()

        bel = clientSetupRead("0002", "110")

        ' Only code "05" can show btn_PanDokSend, and only when WSREC.PandokYn is set and Hanbang
        ' is False. Column 10 is shown only when Jaboyn is set and setup 110 is "Y"
        ' (case-insensitive). For other codes the button is hidden and column 10 keeps its
        ' previous visibility.
        Select Case Trim(Gubun)
            Case "05"
                If WSREC.PandokYn And Public_Main.Hanbang = False Then
                    btn_PanDokSend.Visible = True
                Else
                    btn_PanDokSend.Visible = False
                End If

                If WSREC.Jaboyn And UCase(bel) = "Y" Then
                    spr_BangsaResult.Sheets(0).Columns(10).Visible = True
                Else
                    spr_BangsaResult.Sheets(0).Columns(10).Visible = False
                End If
            Case Else
                btn_PanDokSend.Visible = False
        End Select

        ' ChYmdAdd runs only when ComboAdd is True and a code is given. If it fails, nothing is
        ' loaded and the function returns False.
        If ComboAdd And Trim(Gubun) <> "" Then
            If ChYmdAdd(Public_Main.JR.Saup, Public_Main.JR.Chart, Public_Main.JR.yuhyung, Ymd, Gubun) = False Then
                Return False
            End If
        End If

        ' Code "03" branches on setup 128: "Y" selects the day option and runs mSearch, anything
        ' else selects the list option and calls labInterface. "05" and "09" have their own
        ' loaders. Any other code, blank included, loads the blood combo and list.
        If Trim(Gubun) = "03" Then
            If UCase(cSetup128) = "Y" Then
                opt_Day.Checked = True
                mSearch()
            Else
                opt_List.Checked = True

                Call labInterface(Ymd, Gubun, False, "", "")
            End If
        ElseIf Trim(Gubun) = "05" Then
            Call xrayResult(Ymd, Gubun)
        ElseIf Trim(Gubun) = "09" Then
            Call pandokResult(Ymd, Gubun, False, "", "", "")
        Else
            BloodCombo(Public_Main.JR.SAup, Public_Main.JR.Chart)
            bloodList(Ymd, False)
        End If

        Return True

    End Function
    ''' <summary>
    ''' Returns mc_etc1 from the first mc row whose code matches, or "" when none matches. The match
    ''' excludes rows with mc_hmcode '97' and rows with an mc_jungji value on or before Ymd.
    ''' </summary>
    Private Function ModalitySeek(ByVal mcCode As String, ByVal Ymd As String) As String

        Dim dt As New DataTable
        Dim SQL As String = ""

        SQL = ""
        SQL = SQL & vbLf & "SELECT mc_etc1 AS modality, LEFT(mc_etc2, 2) AS buwi"
        SQL = SQL & vbLf & "FROM mc "
        SQL = SQL & vbLf & "WHERE mc_code = '" & MySqlHelper.EscapeString(If(mcCode, "")) & "' "
        ' This is a string comparison. It orders dates correctly only because both sides use the
        ' same fixed-length yyyyMMdd form, and an empty mc_jungji counts as still active.
        SQL = SQL & vbLf & "  AND ( mc_jungji = '' OR mc_jungji > '" & MySqlHelper.EscapeString(If(Ymd, "")) & "' ) "
        SQL = SQL & vbLf & "  AND mc_hmcode <> '97' "

        dt = My_SELECT(DbConnection, SQL, WSREC.DBDir)

        If dt.Rows.Count = 0 Then
            ModalitySeek = ""
        Else
            ' The column is aliased as lowercase "modality". The lookup still finds it because
            ' DataTable column names are matched case-insensitively when unique.
            ModalitySeek = Trim(dt.Rows(0).Item("Modality") & "")
        End If
        dt = Nothing

    End Function

    ''' <summary>
    ''' Loads code "09" for the date in dt_STymd. ComboAdd stays False and the returned flag is
    ''' ignored.
    ''' </summary>
    Private Sub TabItem_Pandok_Click(sender As Object, e As EventArgs) Handles TabItem_Pandok.Click

        Dim Ymd As String = ""

        Ymd = Format(dt_STymd.Value, "yyyyMMdd")

        Call JiwonResult(Ymd, "09")

    End Sub

    ''' <summary>
    ''' Same as the "09" tab, but loads code "05".
    ''' </summary>
    Private Sub TabItem_Bangsa_Click(sender As Object, e As EventArgs) Handles TabItem_Bangsa.Click
        Dim Ymd As String = ""

        Ymd = Format(dt_STymd.Value, "yyyyMMdd")

        Call JiwonResult(Ymd, "05")
    End Sub

    ''' <summary>
    ''' Ignores header clicks, and does nothing unless BaseListR.고혈압당뇨병.사용 is True. Sheet 0 keeps
    ''' the test code in column 11 and sheet 1 keeps it in column 0. Any other sheet index leaves
    ''' the code blank, so no menu appears.
    ''' </summary>
    Private Sub spr_GamsaResult_CellClick(sender As Object, e As CellClickEventArgs) Handles spr_GamsaResult.CellClick
        If e.ColumnHeader = False Then
            If BaseListR.고혈압당뇨병.사용 = True Then
                Dim lstIdx As Integer = spr_GamsaResult.ActiveSheetIndex
                Dim testCode As String = ""
                Dim sView As FarPoint.Win.Spread.SheetView = spr_GamsaResult.ActiveSheet

                Select Case lstIdx
                    Case 0
                        testCode = Trim(sView.Cells(e.Row, 11).Value)
                    Case 1
                        testCode = Trim(sView.Cells(e.Row, 0).Value)
                End Select
                sView = Nothing

                If Trim(testCode) <> "" Then
                    If isHBA1C(testCode) Then
                        ' The sheet index is stored on the menu so that testToChamgo knows which
                        ' layout to read.
                        ctmsTest.Tag = lstIdx
                        ctmsTest.Show()
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub tsmi참고사항등록_Click(sender As Object, e As EventArgs) Handles tsmi참고사항등록.Click
        Call testToChamgo()
    End Sub

    ''' <summary>
    ''' Val on the Tag gives 0 for an empty tag, so any value other than 1 uses the sheet 0 layout.
    ''' Sheet 1 takes the date from the active column's header and the value from the active cell.
    ''' Sheet 0 takes the date from column 9 and the value from the Tag of column 6.
    ''' </summary>
    Private Sub testToChamgo()
        Dim selct As Integer = Val(ctmsTest.Tag)

        Dim checkYmd As String = ""
        Dim toChamgo As String = ""
        Dim selectRow As Long
        Dim selectCol As Long

        If selct = 1 Then
            Dim sView As FarPoint.Win.Spread.SheetView = spr_GamsaResult.Sheets(1)
            selectRow = sView.ActiveRowIndex
            selectCol = sView.ActiveColumnIndex
            checkYmd = Replace(sView.ColumnHeader.Cells(0, selectCol).Value, "-", "")
            toChamgo = Trim(sView.Cells(selectRow, selectCol).Value)
        Else
            Dim sView As FarPoint.Win.Spread.SheetView = spr_GamsaResult.Sheets(0)
            selectRow = sView.ActiveRowIndex
            selectCol = sView.ActiveColumnIndex
            checkYmd = Replace(Trim(sView.Cells(selectRow, 9).Value), "-", "")
            toChamgo = Trim(sView.Cells(selectRow, 6).Tag)
        End If

        ' A missing date or a missing value shows a message and stops before anything is sent to
        ' frmChamgo.
        If Trim(checkYmd) = "" Then
            Call Msg("검사일자가 없습니다.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        If Trim(toChamgo) = "" Then
            Call Msg("검사결과가 없습니다.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        ' Val reads the leading number and stops at the first non-numeric character, so "6.2%"
        ' becomes "6.2", "7" becomes "7.0", and non-numeric text becomes "0.0". The date is
        ' appended after a slash.
        Dim hbaSet As String = Format(Val(toChamgo), "#0.0") & "/" & checkYmd

        Call frmChamgo.chamgoInsert("1", "MT057", hbaSet, "", 0)

    End Sub

End Class
