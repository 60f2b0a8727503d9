' Sends checked radiology rows to the reading department, checks the PACS viewer setting, and
' exports or prints the grid on the active tab. pandokSend reads each qualifying row of
' spr_BangsaResult. It adds a gd09 request row only when no live one exists, then flags the
' matching row in that month's ch table. excelSave and resultPrint both require the print
' permission and choose a grid by Tab_Main.SelectedTabIndex, then hand it to spreadToExcel or
' GdPrint. Text values built into SQL go through SqlText for MySQL escaping before being wrapped
' in quotes.
Imports cspModCommon.modCommon
Imports cspVarSetup.clsVarSetup
Imports FarPoint.Win.Spread

Partial Public Class frmJiwonResult
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Refuses to run in history mode or with an empty date, and asks for confirmation first. A row
    ''' is sent when column 3 is ticked, column 4 is non-zero and column 9 does not start with
    ''' "판독완료". mChk records whether any row qualified, and that decides which closing message is
    ''' shown.
    ''' </summary>
    Private Sub pandokSend()

        Dim mDt As DataTable = New DataTable
        Dim Sql As String
        Dim I As Integer

        Dim mSendDc As String = ""

        Dim mGdYmd As String = ""
        Dim mGdTime As String = ""
        Dim mYmd As String = ""

        Dim mChart As String = ""
        Dim mJinchal As String = ""

        Dim mSuname As String = ""
        Dim mJumin As String = ""

        Dim mSex As String = ""
        Dim mBirth As String = ""
        Dim mNai As String = ""
        Dim mBiCode As String = ""


        Dim mBangsaRow As Integer
        Dim mJupchk As Boolean
        Dim mNaewon As String = ""
        Dim mACProgress As String = ""
        Dim mTechk As String = ""
        Dim mOkchk As Integer
        Dim mSpchk As String = ""

        Dim mAuto As Double

        Dim mWeibgu As String = ""
        Dim mChk As Boolean

        Dim mChart2 As String = ""
        Dim mYuhyung As String = ""
        Dim mYuhyung2 As String = ""
        Dim mSaup As String = ""

        Dim mUserNo As String = ""

        If chk_His.Checked = True Then
            MsgBox("과거력 상태에서는 전송할수 없습니다.!!", vbInformation, "예 제 정 보 (주)")
            Exit Sub
        End If

        If Trim(com_Ymd.Text) = "" Then
            MsgBox("전송일자를 확인하세요.!!", vbInformation, "예 제 정 보 (주)")
            Exit Sub
        End If

        If MsgBox("진단방사선과로 전송하시겠습니까?", vbYesNo, "예 제 정 보 (주)") = vbNo Then Exit Sub

        mGdYmd = Format(Date.Now, "yyyyMMdd")
        mGdTime = Format(Date.Now, "HHmmss")

        ' mYmd drives three things: the gd09 lookup key, the age calculation and the name of the
        ' monthly ch table.
        mYmd = Mtrim(com_Ymd.Text)

        mJinchal = ""
        ' Weibgu "1" is the inpatient case, which GdPrint labels "입 원". Only then is mJinchal
        ' filled; otherwise gd_bscode is written empty.
        If Trim(Public_Main.JR.Weibgu) = "1" Then
            IbwonJinchal(Public_Main.JR.Chart, Public_Main.It.Ibymd, mYmd, mJinchal, "")
        End If

        mSuname = Trim(Public_Main.WJ.Suname)
        mJumin = Trim(Public_Main.WJ.Jumin)
        mSex = sexSeek(mJumin)
        mBirth = birthDaySeek(mJumin)
        mNai = NaiGaesan(mYmd, mJumin)
        ' Val keeps only leading digits. If NaiGaesan gave "45세", Mid keeps "45세", Val yields 45,
        ' and mNai holds "45".
        mNai = Mid(mNai, 1, 3)
        mNai = Val(mNai)

        mChk = False

        For mBangsaRow = 0 To spr_BangsaResult.Sheets(0).RowCount() - 1

            mJupchk = False

            ' Only a cell value of exactly True counts as ticked; empty or other values leave the
            ' row out.
            If spr_BangsaResult.Sheets(0).Cells(mBangsaRow, 3).Value = True Then mJupchk = True Else mJupchk = False

            mNaewon = Trim(spr_BangsaResult.Sheets(0).Cells(mBangsaRow, 5).Value)
            mTechk = Trim(spr_BangsaResult.Sheets(0).Cells(mBangsaRow, 6).Value)
            mACProgress = Trim(spr_BangsaResult.Sheets(0).Cells(mBangsaRow, 9).Value)
            mChart2 = Trim(spr_BangsaResult.Sheets(0).Cells(mBangsaRow, 11).Value)
            mSaup = Trim(spr_BangsaResult.Sheets(0).Cells(mBangsaRow, 12).Value)

            mYuhyung = Trim(spr_BangsaResult.Sheets(0).Cells(mBangsaRow, 13).Value)
            If IsNumeric(spr_BangsaResult.Sheets(0).Cells(mBangsaRow, 14).Value) = True Then
                mOkchk = CInt(spr_BangsaResult.Sheets(0).Cells(mBangsaRow, 14).Value)
            End If

            mWeibgu = Trim(spr_BangsaResult.Sheets(0).Cells(mBangsaRow, 16).Value)
            mYuhyung2 = Trim(spr_BangsaResult.Sheets(0).Cells(mBangsaRow, 17).Value)
            ' A non-numeric or empty column 21 gives mAuto = 0, so the later UPDATE targets
            ' ch_auto = 0.
            If IsNumeric(spr_BangsaResult.Sheets(0).Cells(mBangsaRow, 21).Value) = True Then
                mAuto = CDbl(spr_BangsaResult.Sheets(0).Cells(mBangsaRow, 21).Value)
            Else
                mAuto = 0
            End If

            If spr_BangsaResult.Sheets(0).Cells(mBangsaRow, 4).Value <> 0 And mJupchk = True And Mid(mACProgress, 1, 4) <> "판독완료" Then
                mChk = True


                Sql = ""

                Sql = Sql & vbLf & "SELECT gd_chart"
                Sql = Sql & vbLf & "FROM gd09 "
                Sql = Sql & vbLf & "WHERE gd_saup = '" & SqlText(mSaup) & "' "
                Sql = Sql & vbLf & "  AND gd_weibgu = '" & SqlText(mWeibgu) & "'  "
                Sql = Sql & vbLf & "  AND gd_chart = '" & SqlText(Public_Main.JR.Chart) & "'  "
                Sql = Sql & vbLf & "  AND gd_yuhyung = '" & SqlText(mYuhyung2) & "'  "
                Sql = Sql & vbLf & "  AND gd_jinchal = '" & SqlText(mChart2) & "'  "
                Sql = Sql & vbLf & "  AND gd_ymd = '" & SqlText(mYmd) & "'  "
                Sql = Sql & vbLf & "  AND gd_gubun = '09'  "
                Sql = Sql & vbLf & "  AND gd_dc <> '1' "

                ' This lookup stops duplicate requests for the same key. Rows with gd_dc = '1' are
                ' ignored, so a cancelled request can be sent again. REPLACE then deletes and
                ' re-inserts any row that clashes on the table's unique key.
                If My_SELECT(DbConnection, Sql, WSREC.DBDir).Rows.Count = 0 Then
                    Sql = ""

                    Sql = Sql & vbLf & "REPLACE INTO gd09 "
                    Sql = Sql & vbLf & "      ( gd_saup, gd_weibgu, gd_chart, gd_yuhyung, gd_jinchal, gd_ymd, gd_time, gd_gubun, gd_sebugubun, gd_chk, gd_jupymd"
                    Sql = Sql & vbLf & "      , gd_juptime, gd_jupchk, gd_cymd, gd_ctime, gd_suname, gd_jumin, gd_birthday, gd_sex, gd_nai, gd_bscode, gd_erchk, gd_spchk, gd_snchk"
                    Sql = Sql & vbLf & "      , gd_techk, gd_okchk, gd_chamgo, gd_jinryochk, gd_username, gd_jusername, gd_cusername, gd_etc1, gd_etc2, gd_etc3, gd_etc4, gd_etc5"
                    Sql = Sql & vbLf & "      , gd_dc, gd_progress, gd_progressrtf, gd_indate, gd_acdate, gd_opdate, gd_acuser, gd_opuser, gd_acsign, gd_opsign, gd_accert, gd_opcert"
                    Sql = Sql & vbLf & "      , gd_etc6, gd_etc7, gd_etc8, gd_etc9, gd_etc10 ) "
                    Sql = Sql & vbLf & "VALUES "
                    ' gd_time and gd_juptime both take the client clock, and gd_gubun and
                    ' gd_sebugubun are both '09'. gd_jumin is written empty, while the birthday
                    ' and sex derived from it are stored.
                    Sql = Sql & vbLf & "     ( '" & SqlText(mSaup) & "', '" & SqlText(mWeibgu) & "', '" & SqlText(Public_Main.JR.Chart) & "', '" & SqlText(mYuhyung2) & "', '" & SqlText(mChart2) & "', '" & SqlText(mYmd) & "', '" & mGdTime & "', '09', '09'"
                    Sql = Sql & vbLf & "     , '0', '" & mGdYmd & "', '" & mGdTime & "', '1', ' ', ' ', '" & SqlText(mSuname) & "', '', '" & SqlText(mBirth) & "', '" & mSex & "', '" & mNai & "', '" & SqlText(mJinchal) & "'"
                    Sql = Sql & vbLf & "     , '0', '0', '0', '0', '0', ' ', '0', '" & SqlText(CurrentUser.ID) & "', '" & SqlText(CurrentUser.ID) & "', ' ', ' ', ' ', ' ', ' ', ' ', '0', '', ''"
                    ' gd_indate comes from the database server clock as a 14-digit yyyyMMddHHmmss
                    ' string, unlike the client-side gd_jupymd and gd_juptime.
                    Sql = Sql & vbLf & "     , DATE_FORMAT(now(),'%Y%m%d%H%i%s'), '', '', '', '', NULL, NULL, '', '', '', '', '', '', '' ) "
                    My_EXECUTE(DbConnection, Sql, WSREC.DBDir)
                End If

                ' Rows live in one table per month: a date of the form yyyyMMdd becomes "ch"
                ' followed by its yyyyMM part. That table must already exist for the UPDATE to
                ' succeed.
                Dim mSendChart As String = "ch" & Mid(mYmd, 1, 6)

                Sql = ""
                Sql = Sql & vbLf & "UPDATE  " & mSendChart & " SET "
                Sql = Sql & vbLf & "      ch_savechk =  '1'    "
                ' mAuto is a Double concatenated without quotes, so it is compared as a number.
                Sql = Sql & vbLf & "WHERE ch_auto = " & mAuto & " "
                Sql = Sql & vbLf & "  AND ch_ymd = '" & SqlText(mYmd) & "'  "
                Sql = Sql & vbLf & "  AND ch_dc <> '1' "
                My_EXECUTE(DbConnection, Sql, WSREC.DBDir)

            End If
        Next


        ' An unticked grid, or one where every ticked row is already read, ends here with no SQL
        ' run.
        If Not mChk Then
            MsgBox("전송할 데이타를 체크해주세요.!!!", vbInformation, "예 제 정 보 (주)")
            Exit Sub
        End If

        If mChk Then
            MsgBox("전송되었습니다.!!!", vbInformation, "예 제 정 보 (주)")
        End If
    End Sub

    Private Sub PACSViewer()

        ' Setup190 holds the viewer executable path. Dir returns an empty string when nothing
        ' exists at that path.
        If Trim(WSREC.Setup190) = "" Then
            MsgBox("환경설정(서버:144번)에 PACS Viewer 경로를 입력하세요.!!", vbInformation, "예 제 정 보 (주)")
            Exit Sub
        End If

        If Dir(Trim(WSREC.Setup190)) = "" Then
            MsgBox("PACS Viewer 프로그램이 설치 되지 않았습니다..!!", vbInformation, "예 제 정 보 (주)")
            Exit Sub
        End If

        ' / Open =1 + 3 + 사번 (sabun) + 수진자명(chartname) + 등록번호(chartno) + 업무구분(etc1) + 업무구분2(etc2) + etc3 + etc4 + etc5 + etc6

        Select Case Trim(WSREC.Setup19)
            Case "1" '영상의학과

            Case "5" '흉부영상의학과

            Case "6" '뇌신경

            Case "2" '초음파

            Case "3" '외과/심혈관

            Case "4" '검진

            Case "7"

            Case "8"
                Dim mOpenArg As String = " /Open=1+3+briratro+hospital+98765+*+*+*+*+*+" & Public_Main.JR.Sex & "+"
        End Select
    End Sub

    Private Sub excelSave()
        Dim mTitle As String
        Dim mCriteria As String

        ' Excel export uses the same print permission flag as printing; anything other than "1" is
        ' refused.
        If Trim(CurrentUser.aPrint) <> "1" Then
            MsgBox(CurrentUser.Name & "님은 `인쇄`권한이 없습니다.!!" & vbCrLf & vbCrLf & "권한관리자에게 문의하세요.!!", vbInformation, "예 제 정 보 (주)")
            Exit Sub
        End If

        If MsgBox("엑셀파일로 저장하시겠습니까?", vbYesNo, "예 제 정 보 (주)") = vbNo Then Exit Sub

        ' Tab 0 has two views, and opt_List selects the sheet title. Any other tab index falls
        ' through and saves nothing.
        Select Case Tab_Main.SelectedTabIndex
            Case 0
                If opt_List.Checked = True Then
                    spreadToExcel(spr_GamsaResult, "검사결과")
                Else
                    spreadToExcel(spr_GamsaResult, "일자별검사결과")
                End If
            Case 1

                spreadToExcel(spr_BangsaResult, "방사선결과")
            Case 2

                spreadToExcel(spr_PanDokResult, "판독결과")
            Case 3

                spreadToExcel(spr_BloodResult, "혈액출고")
        End Select
    End Sub

    ''' <summary>
    ''' sprObj is late-bound, so the sheets, protect and SaveExcel calls resolve only at run time.
    ''' Sheet 0 is unprotected before saving and stays unprotected afterwards. Cancelling the dialog
    ''' leaves the grid untouched.
    ''' </summary>
    Private Sub spreadToExcel(ByVal sprObj As Object, ByVal sheetName As String)

        Dim excelFileName As String = ""

        SaveFileDialog1.Filter = "xls files (*.xls)|*.xls|All files (*.*)|*.*"

        ' Pre-fills only the extension, so the user must type a name in front of it.
        SaveFileDialog1.FileName = ".xls"

        SaveFileDialog1.Title = sheetName & "저장"

        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then

            excelFileName = SaveFileDialog1.FileName

            sprObj.sheets(0).protect = False

            sprObj.SaveExcel(excelFileName, CType(154, FarPoint.Excel.ExcelSaveFlags))

        End If

    End Sub

    Private Sub resultPrint()
        Dim mTitle As String

        If Trim(CurrentUser.aPrint) <> "1" Then
            MsgBox(CurrentUser.Name & "님은 `인쇄`권한이 없습니다.!!" & vbCrLf & vbCrLf & "권한관리자에게 문의하세요.!!", vbInformation, "예 제 정 보 (주)")
            Exit Sub
        End If

        If MsgBox("출력하시겠습니까?", vbYesNo, "예 제 정 보 (주)") = vbNo Then Exit Sub

        Select Case Tab_Main.SelectedTabIndex
            Case 0
                If opt_List.Checked = True Then
                    GdPrint(spr_GamsaResult, "【  검  사  결  과  출  력 】")
                Else
                    ' The date view prints sheet index 1 of the same grid instead of sheet 0.
                    GdPrint(spr_GamsaResult, "【 일 자 별 검 사 결 과 출 력 】", 1)
                End If

            Case 1
                GdPrint(spr_BangsaResult, "【  방 사 선 결 과 출 력 】")
            Case 2
                GdPrint(spr_PanDokResult, "【  판 독 결 과 출 력 】")
            Case 3
                GdPrint(spr_BloodResult, "【  혈 액 출 고 리 스 트 】")
        End Select

    End Sub

    ''' <summary>
    ''' Prints a clone of the chosen sheet in a temporary FpSpread, so colour stripping and print
    ''' settings never reach the on-screen grid. The temporary control is disposed on both the
    ''' empty-sheet exit and after printing.
    ''' </summary>
    Private Sub GdPrint(ByVal sprPrt As Object, ByVal Title As String, Optional ByVal nSheet As Integer = 0)
        Dim mPrtInfo As New FarPoint.Win.Spread.PrintInfo
        Dim mMargin As New FarPoint.Win.Spread.PrintMargin

        Dim FontHTitle As String = ""
        Dim FontHName As String = ""
        Dim FontHead As String = ""
        Dim mChkColor As Boolean
        Dim tmpSpr As New FarPoint.Win.Spread.FpSpread

        Dim I As Integer
        Dim mCol As Integer
        Dim K As Integer
        Dim mWS As Integer

        Dim mChart As String = ""
        Dim mYmd As String = ""
        Dim mSuname As String = ""
        Dim mJinryoChk As String = ""
        Dim mJinryogwa As String = ""
        Dim mYuhyung As String = ""

        Dim tmpSheet As FarPoint.Win.Spread.SheetView = sprPrt.Sheets(nSheet).Clone()

        tmpSpr.Sheets.Add(tmpSheet)

        ' An empty sheet prints nothing and gives no message.
        If tmpSpr.Sheets(0).RowCount = 0 Then tmpSpr.Dispose() : Exit Sub

        mChkColor = opt_Col.Checked

        ' The header shows today's date, not com_Ymd. CInt then Format turns the eight digits into
        ' year, month and day text.
        mYmd = Format(Date.Now, "yyyyMMdd")

        mChart = Public_Main.JR.Chart

        mJinryogwa = jinchalMyungSeek(Public_Main.JR.Jinchal, mYmd, "")
        mYuhyung = Public_Main.JR.Yuhyung
        If Trim(Public_Main.JR.Weibgu) = "1" Then
            mJinryoChk = "입 원"
        Else
            mJinryoChk = "외 래"
        End If
        mSuname = Public_Main.WJ.Suname

        FontHTitle = "/fn""돋움""/fz""16""/fb1/fi0/fu1/fk0/fs1"
        FontHName = "/fn""돋움""/fz""10""/fb1/fi0/fu0/fk0/fs2"
        ' /f2 switches to the font defined by FontHName's /fs2, /l and /r align the left and right
        ' parts, /p inserts the page number and /n breaks the line.
        FontHead = FontHName & "/f2/l" & "출력일자 : " & Format(CInt(mYmd), "0000년 00월 00일") & "-" & mYuhyung & "    수진자명 : " & mSuname & "    외래/입원 : " & mJinryoChk & "/fn""" & "돋움" & """/fz""" & 10 & """/r" & "* 진료실 : " & mJinryogwa & "   " & "#Page :/p/n"

        ' Setup108 "Y" keeps cell colours. Any other value turns colour off and clears column back
        ' colours on the clone only.
        If UCase(WSREC.Setup108) = "Y" Then
            mPrtInfo.ShowColor = True '헤더 출력 시 기본 색상 변경 하않을지 출력 환경설정에서 설정 Y, N
        Else
            mPrtInfo.ShowColor = False
            With tmpSpr.Sheets(0)
                .Columns(0, .ColumnCount - 1).BackColor = Nothing
            End With
        End If

        mPrtInfo.PrintType = FarPoint.Win.Spread.PrintType.All

        ' opt_Row chooses landscape; otherwise the page is portrait.
        mPrtInfo.Orientation = IIf(opt_Row.Checked = True, PrintOrientation.Landscape, PrintOrientation.Portrait)
        mPrtInfo.ShowRowHeader = FarPoint.Win.Spread.PrintHeader.Hide

        mPrtInfo.UseSmartPrint = True

        Dim smartrules As FarPoint.Win.Spread.SmartPrintRulesCollection = New SmartPrintRulesCollection
        ' The scale rule may shrink from 1 down to 0.3 in 0.01 steps to fit one page wide.
        ' Allowing 1000 pages tall leaves the length effectively unbounded.
        smartrules.Add(New FarPoint.Win.Spread.ScaleRule(ResetOption.All, 1, 0.3, 0.01))
        mPrtInfo.SmartPrintRules = smartrules

        mPrtInfo.SmartPrintPagesWide = 1
        mPrtInfo.SmartPrintPagesTall = 1000

        mPrtInfo.ShowGrid = True

        mPrtInfo.ShowShadows = False

        mPrtInfo.Header = "/c" & FontHTitle & Title & "/n" & " " & "/n" & FontHead
        mPrtInfo.Margin = mMargin
        mMargin.Left = 10
        mMargin.Right = 10
        mMargin.Top = 20
        mMargin.Bottom = 20

        tmpSpr.Sheets(0).PrintInfo = mPrtInfo

        tmpSpr.PrintSheet(0)

        tmpSpr.Dispose()

    End Sub

    ''' <summary>
    ''' Returns "" for Nothing or DBNull; otherwise it escapes the string form with
    ''' MySqlHelper.EscapeString. Callers add the surrounding quotes themselves.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(CStr(value))
    End Function
End Class
