' Records a first-visit or revisit value for one patient date, and drives the display of the
' patient calendar grid. ChojaeConv takes its working record from Public_Main.JR. It then either
' inserts a new row into the month's JR table along with a default DD row, or updates the existing
' row and its DD rows. The calendar grid alternates even date columns with odd mark columns; the
' tooltip handler and the resize routine both depend on that layout. The two button handlers set
' or clear jr_etc25 for the selected days and then reload the calendar.
Imports cspModCommon
Imports cspModCommon.modCommon
Imports cspCalculateStructure
Imports cspModels
Imports cspModComRecord
Imports cspVarSetup.clsVarSetup
Imports cspControls
Imports System.Drawing.Drawing2D

Partial Public Class frmCalendar
    Inherits Form

#Region " CALENDAR DOCUMENT 총괄 "
    ''' <summary>
    ''' Takes its record from Public_Main.JR and fills Saup and Kwamok from JinchalCheck2's result.
    ''' It stops with a message if any key field is blank, and otherwise writes to the database
    ''' named DBNAME &amp; Saup. The DD statements go to WSREC.DBDir instead.
    ''' </summary>
    Private Sub ChojaeConv(Chojae As String, Ymd As String)
        Dim sMsg As String = ""
        Dim DT As DataTable = New DataTable()
        Dim SQL As String
        Dim JR As clsCalculateStructure.jrRecord
        Dim JRYMTABLE As String = ""
        Dim DDTABLE As String = ""       '처방테이블

        JR = Public_Main.JR

        ' The month table name is JRTABLE plus the first six characters of Ymd, so an 8-character
        ' Ymd gives its yyyyMM prefix.
        JRYMTABLE = JRTABLE & Mid$(Ymd, 1, 6)
        DDTABLE = DDTABLESeek(JR.Chart, Public_Main.HanBang)

        ' Jr5 and Jr6 are cleared before being passed to JinchalCheck2. Whatever they hold
        ' afterwards is stored near the end of the insert value list, next to Jinchal.
        JR.Jr5 = ""
        JR.Jr6 = ""

        sMsg = modCommon.JinchalCheck2(JR.Jinchal, Ymd, JR.Jr5, JR.Jr6, "", "")

        ' Mid$ is 1-based, so Saup is characters 2–3 and Kwamok is characters 4–5 of sMsg. If sMsg
        ' is shorter, Saup comes out blank and the check below rejects the record.
        JR.Saup = Mid$(sMsg, 2, 2)       '사업자번호 2자리
        JR.Kwamok = Mid$(sMsg, 4, 2)     '진료과목 2자리
        JR.Chojae = Chojae               '1 : 초진
                                         '2 : 재진
        If Trim$(JR.Saup) = "" Or Trim$(JR.Weibgu) = "" Or Trim$(JR.Yuhyung) = "" Or
            Trim$(JR.Chart) = "" Or Trim$(JR.Chojae) = "" Or Trim$(JR.Jinchal) = "" Then

            ' Any single blank key field ends the method here, before any database access.
            modCommon.Msg("자료가 정확하지 않습니다.!!!(진찰실, 외래입원구분, 차트번호,유형,초재진구분누락)", MessageBoxButtons.OK, 1, "")

            Exit Sub
        End If

        ' Colons are removed from the time text, so "09:30" becomes "0930".
        JR.Time = Replace(Public_Main.txt_tdbTime.text, ":", "")
        JR.Yewe = Trim$(Public_Main.txt_Yewe.Text)            '예비1
        JR.Gongsang = Public_Main.It.Gongsang            '진료종료시 체크여부 
        JR.ChkTime = "0"
        JR.Stat = "0"                     '오더입력상태 
        JR.Username = Public_Main.mUsrR.id  '입력자

        JR.birthDay = modDataSeek.birthDaySeek(JR.Jumin)

        ' Finds a row for the same key and date that has not been cancelled (jr_dc is not '1').
        SQL = ""
        SQL = SQL & vbLf & "SELECT jr_auto "
        SQL = SQL & vbLf & "FROM " & JRYMTABLE & " "
        SQL = SQL & vbLf & "WHERE jr_saup = " & SqlQuoted(JR.Saup) & " "
        SQL = SQL & vbLf & "  AND jr_weibgu = " & SqlQuoted(JR.Weibgu) & " "
        SQL = SQL & vbLf & "  AND jr_chart = " & SqlQuoted(JR.Chart) & " "
        SQL = SQL & vbLf & "  AND jr_yuhyung = " & SqlQuoted(JR.Yuhyung) & " "
        ' Jinchal is added to the match only when kSetup10 is "M" or kSetup28 is "Y", trimmed and
        ' case-insensitive. Otherwise a row from any Jinchal on that date counts as existing.
        If UCase$(Trim$(PatientSetupRecords(JR.Saup).kSetup10)) = "M" Or UCase$(Trim$(PatientSetupRecords(JR.Saup).kSetup28)) = "Y" Then
            SQL = SQL & vbLf & " AND jr_jinchal = " & SqlQuoted(JR.Jinchal) & " "
        End If
        SQL = SQL & vbLf & " AND jr_ymd = " & SqlQuoted(Ymd) & " "
        SQL = SQL & vbLf & " AND jr_dc <> '1' "
        DT = My_SELECT(DbConnection, SQL, DBNAME & JR.Saup)

        ' No matching row means a new one is inserted. docUser and docDate are filled only when
        ' PJINCHAL is not blank; otherwise they are stored as empty strings.
        If DT.Rows.Count = 0 Then
            JR.docUser = ""
            JR.docDate = ""
            JR.docCert = ""

            If Trim$(Public_Main.PJINCHAL) <> "" Then
                JR.docUser = Trim$(Public_Main.mUsrR.name)
                JR.docDate = ServerTimeSeek()
            End If

            '-> 'SaveProcess_jr_Insert
            SQL = ""
            ' String values pass through SqlQuoted and Jumin through Encryptsql. Numeric fields
            ' such as Toyak, Chong and Age are written unquoted, so they must already hold numeric
            ' text. jr_indate comes from the server clock as a 14-digit yyyyMMddHHmmss value.
            SQL = SQL & vbLf & "REPLACE INTO " & JRYMTABLE & " "
            SQL = SQL & vbLf & "       (jr_auto, jr_saup, jr_weibgu, jr_chart, jr_yuhyung, jr_jinchal, jr_dd, jr_ymd, jr_chojae, jr_yewe, jr_time, jr_jy, jr_gongje, jr_gongsang, jr_toyak"
            SQL = SQL & vbLf & "      , jr_chong, jr_bon, jr_chung, jr_bigupyeo, jr_gyobu, jr_chongto, jr_gigan, jr_chktime, jr_username, jr_suname, jr_jumin, jr_sex, jr_age, jr_saupkiho"
            SQL = SQL & vbLf & "      , jr_jungno, jr_piboname, jr_jongbl, jr_kwamok, jr_sisulkiho, jr_sjhuhyu, jr_sjgubun, jr_stat, jr_simsa, jr_gongdong, jr_caltext, jr_etc1, jr_etc2"
            SQL = SQL & vbLf & "      , jr_etc3, jr_etc4, jr_etc5, jr_dc, jr_vcode, jr_np, jr_disnumber, jr_techongto, jr_indate, jr_docdate, jr_update, jr_dcdate, jr_docuser, jr_upuser"
            SQL = SQL & vbLf & "      , jr_dcuser, jr_insign, jr_docsign, jr_upsign, jr_dcsign, jr_incert, jr_doccert, jr_upcert, jr_dccert, jr_etc6, jr_etc7, jr_etc8, jr_etc9, jr_etc10"
            SQL = SQL & vbLf & "      , jr_etc11, jr_etc12, jr_etc13, jr_etc14, jr_etc15, jr_enctype, jr_birthday ) "
            SQL = SQL & vbLf & " VALUES ( "
            SQL = SQL & vbLf & "        0, " & SqlQuoted(JR.Saup) & ", " & SqlQuoted(JR.Weibgu) & ", " & SqlQuoted(JR.Chart) & ", " & SqlQuoted(JR.Yuhyung) & ", " & SqlQuoted(JR.Jinchal) & ", " & SqlQuoted(Mid$(Ymd, 7, 2)) & ", " & SqlQuoted(Ymd)
            SQL = SQL & vbLf & "      , " & SqlQuoted(JR.Chojae) & ", " & SqlQuoted(JR.Yewe) & ", " & SqlQuoted(JR.Time) & ", " & SqlQuoted(JR.Jy) & ", " & SqlQuoted(JR.Gongje) & ", " & SqlQuoted(JR.Gongsang) & ", " & JR.Toyak & ", " & JR.Chong & ""
            SQL = SQL & vbLf & "      , " & JR.Bon & ", " & JR.Chung & ", " & JR.Bigub & ", " & JR.Gyobu & ", " & JR.Chongto & ", " & JR.Gigan & ", " & SqlQuoted(JR.ChkTime) & ", " & SqlQuoted(JR.Username)
            SQL = SQL & vbLf & "      , " & SqlQuoted(JR.Suname) & ", " & Encryptsql(JR.Jumin) & ", " & SqlQuoted(JR.Sex) & ", " & JR.Age & ", " & SqlQuoted(JR.SaupKiho) & ", " & SqlQuoted(JR.Jungno) & ", " & SqlQuoted(JR.Piboname)
            SQL = SQL & vbLf & "      , " & SqlQuoted(JR.Jongbl) & ", " & SqlQuoted(JR.Kwamok) & ", " & SqlQuoted(JR.SisulKiho) & ", " & SqlQuoted(JR.sjHuhyu) & ", " & SqlQuoted(JR.sjGubun) & ", " & SqlQuoted(JR.Stat) & ", " & SqlQuoted(JR.Simsa)
            SQL = SQL & vbLf & "      , " & SqlQuoted(JR.Gongdong) & ", '', '', '', '', '', '', '0', " & SqlQuoted(JR.Vcode) & ", " & SqlQuoted(JR.Np) & ", " & SqlQuoted(JR.disNumber) & ", " & JR.teChongto & ""
            SQL = SQL & vbLf & "      , DATE_FORMAT(now(),'%Y%m%d%H%i%s'), " & SqlQuoted(JR.docDate) & ", '', '', " & SqlQuoted(JR.docUser) & ", '', '', NULL, NULL, NULL, NULL, " & SqlQuoted(JR.inCert)
            SQL = SQL & vbLf & "      , " & SqlQuoted(JR.docCert) & ", '', '', '', '', '', " & SqlQuoted(JR.Jinchal) & ", " & SqlQuoted(JR.Jr5) & ", " & SqlQuoted(JR.Jr6) & ", '', '', '', '', " & SqlQuoted(WSREC.Setup237)
            SQL = SQL & vbLf & "      , " & SqlQuoted(JR.birthDay) & " ) "
            My_EXECUTE(DbConnection, SQL, DBNAME & JR.Saup)
            '<- 'SaveProcess_jr_Insert

            '-> 'SaveProcess_Update_DD
            If WSREC.Setup4 = "Y" And Strings.Right(Public_Main.PGNAME, 4) = "처방등록" Then
            Else
                '-> 'DD_DefaultSave_From_Jr_Insert
                SQL = ""
                ' This default DD row is skipped when WSREC.Setup4 is "Y" and PGNAME ends in
                ' "처방등록". Otherwise one row is written with dd_dup 1, this Chojae and blank order
                ' fields.
                SQL = SQL & vbLf & "REPLACE INTO " & DDTABLE & " "
                SQL = SQL & vbLf & "    ( dd_saup, dd_weibgu, dd_chart, dd_yuhyung, dd_jinchal, dd_ymd, dd_dup, dd_chojae, dd_gubun, dd_code, dd_myung, dd_ilto, dd_haesu, dd_chongto, dd_yongbup, "
                SQL = SQL & vbLf & "      dd_gupyeo, dd_yewe, dd_gyobu, dd_username ) "
                SQL = SQL & vbLf & " VALUES ( "
                SQL = SQL & vbLf & " " & SqlQuoted(JR.Saup) & ", " & SqlQuoted(JR.Weibgu) & ", " & SqlQuoted(JR.Chart) & ", " & SqlQuoted(JR.Yuhyung) & ", " & SqlQuoted(JR.Jinchal) & ", " & SqlQuoted(Ymd) & ", 1, " & SqlQuoted(JR.Chojae) & ", '', '', '', '', '', '', '', "
                SQL = SQL & vbLf & " '', '', '', " & SqlQuoted(Public_Main.mUsrR.name) & " ) "
                My_EXECUTE(DbConnection, SQL, WSREC.DBDir)
                '<- 'DD_DefaultSave_From_Jr_Insert
            End If
            '<- 'SaveProcess_Update_DD

        Else
            ' Only the first matching row is updated if several match. Besides Chojae, it also
            ' refreshes the encryption type, the encrypted Jumin, the birthday and the update
            ' stamp, user and cert.
            JR.Auto = DT.Rows(0).Item("jr_auto")
            SQL = ""
            SQL = SQL & vbLf & "UPDATE " & JRYMTABLE & " SET "
            SQL = SQL & vbLf & "      jr_enctype = " & SqlQuoted(WSREC.Setup237)
            SQL = SQL & vbLf & "    , jr_jumin = " & Encryptsql(JR.Jumin) & ""
            SQL = SQL & vbLf & "    , jr_birthday = " & SqlQuoted(JR.birthDay)
            SQL = SQL & vbLf & "    , jr_chojae = " & SqlQuoted(JR.Chojae)
            SQL = SQL & vbLf & "    , jr_update = DATE_FORMAT(now(),'%Y%m%d%H%i%s')"
            SQL = SQL & vbLf & "    , jr_upuser = " & SqlQuoted(Public_Main.mUsrR.id)
            SQL = SQL & vbLf & "    , jr_upcert = " & SqlQuoted(JR.upCert)
            SQL = SQL & vbLf & "WHERE jr_auto = " & JR.Auto & " "
            SQL = SQL & vbLf & "  AND jr_dc <> '1' "
            My_EXECUTE(DbConnection, SQL, DBNAME & JR.Saup)
            '-> 'SaveProcess_Update_DD

            If WSREC.Setup4 = "Y" And Strings.Right(Public_Main.PGNAME, 4) = "처방등록" Then
            Else
                ' This updates every DD row for the key and date. Unlike the JR lookup, Jinchal is
                ' always part of the match here. The same Setup4/PGNAME skip rule applies.
                SQL = ""
                SQL = SQL & vbLf & "UPDATE " & DDTABLE & " SET "
                SQL = SQL & vbLf & "      dd_chojae = " & SqlQuoted(JR.Chojae) & " "
                SQL = SQL & vbLf & "WHERE dd_saup = " & SqlQuoted(JR.Saup) & " "
                SQL = SQL & vbLf & "  AND dd_weibgu = " & SqlQuoted(JR.Weibgu) & " "
                SQL = SQL & vbLf & "  AND dd_chart = " & SqlQuoted(JR.Chart) & " "
                SQL = SQL & vbLf & "  AND dd_yuhyung = " & SqlQuoted(JR.Yuhyung) & " "
                SQL = SQL & vbLf & "  AND dd_jinchal = " & SqlQuoted(JR.Jinchal) & " "
                SQL = SQL & vbLf & "  AND dd_ymd = " & SqlQuoted(Ymd) & " "
                My_EXECUTE(DbConnection, SQL, WSREC.DBDir)


            End If
            '<- 'SaveProcess_Update_DD

        End If

        ' DT is used only by the lookup.
        DT = Nothing
    End Sub

    ''' <summary>
    ''' Nothing is treated as an empty string, so it yields "''". Other text is escaped by
    ''' MySqlHelper.EscapeString and wrapped in single quotes.
    ''' </summary>
    Private Shared Function SqlQuoted(value As String) As String
        Return "'" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(value, "")) & "'"
    End Function

#End Region

    ''' <summary>
    ''' Builds the hover text for the calendar grid. Even columns are date cells and odd columns
    ''' hold letter marks for that day.
    ''' </summary>
    Private Sub spr_Cal_TextTipFetch(sender As Object, e As FarPoint.Win.Spread.TextTipFetchEventArgs) Handles CalendarSpread.TextTipFetch
        Dim col As Integer = 0

        Dim sChojae As String = ""
        Dim sETCChart As String = ""
        Dim tipMsg As String = ""
        Dim Weibgu As String = Public_Main.Weibgu                                                                                                                                       '   -- 외래/입원 구분
        Dim Hanbang As Boolean = Public_Main.Hanbang                                                                                                                                           '   -- 한방 구분
        Dim Ymd As String = Format$(Me.DateSelector.Value, "yyyyMMdd")


        With Me.CalendarSpread.Sheets(0)

            ' 날짜 셀이면
            If e.Column Mod 2 = 0 Then
                ' A date cell uses its own column for the Chojae and Note lookup below.
                col = e.Column
            Else

                ' For a mark cell, the only signal checked for the "진료위탁" entry is a DeepSkyBlue
                ' bottom edge on a ComplexBorder.
                Dim tipMsgInfo As New List(Of String)
                Dim bBorder As FarPoint.Win.IBorder = .Cells(e.Row, e.Column).Border
                If TypeOf bBorder Is FarPoint.Win.ComplexBorder AndAlso CType(bBorder, FarPoint.Win.ComplexBorder).Bottom.Color = Color.DeepSkyBlue Then
                    tipMsgInfo.Add("◈ 진료위탁")
                End If

                Dim tmpVal As String = Trim$(.Cells(e.Row, e.Column).Value)
                ' An empty mark cell with no such border falls back to the date cell at the next
                ' column to the right.
                If tipMsgInfo.Count = 0 AndAlso tmpVal = "" Then
                    col = e.Column + 1
                Else
                    ' Each character of the cell text is read as a code. Hanbang and other modes
                    ' use different letter sets, and unlisted letters are ignored. For example,
                    ' "IP" outside Hanbang gives two lines, and "T" appends the cell's Tag.
                    For Each str As String In tmpVal
                        If Hanbang Then
                            If str = "M" Then
                                tipMsgInfo.Add("M : 투약")
                            ElseIf str = "S" Then
                                tipMsgInfo.Add("S : 시술 및 처치")
                            ElseIf str = "L" Then
                                tipMsgInfo.Add("L : 검사")
                            End If
                        Else
                            Select Case str
                                Case "T"
                                    tipMsgInfo.Add(String.Format("T : 특정기간{0}", .Cells(e.Row, e.Column).Tag))
                                Case "I"
                                    tipMsgInfo.Add("I : 주사")
                                Case "P"
                                    tipMsgInfo.Add("P : 물리치료")
                                Case "H"
                                    tipMsgInfo.Add("H : 수혈")
                                Case "X"
                                    tipMsgInfo.Add("X : 방사선(CT, MRI)")
                                Case "A"
                                    tipMsgInfo.Add("A : 검사(BST포함)")
                                Case "B"
                                    tipMsgInfo.Add("B : 검사(BST만)")
                                Case "L"
                                    tipMsgInfo.Add("L : 검사(BST제외)")
                            End Select
                        End If
                    Next

                    ' Entries are framed by dashed lines. The tip is shown even when no letter
                    ' matched, and the early exit skips the date-cell handling.
                    e.TipText = "-------------" & vbCrLf & Join(tipMsgInfo.ToArray, vbCrLf) & vbCrLf & "-------------"
                    e.ShowTip = True
                    Exit Sub
                End If
            End If

            ' Chojae comes from a CalendarInfo tag if one is present. The Note holds the
            ' other-department record text.
            If TypeOf .Cells(e.Row, col).Tag Is CalendarInfo Then
                sChojae = CType(.Cells(e.Row, col).Tag, CalendarInfo).Chojae
            End If

            sETCChart = Trim$(.Cells(e.Row, col).Note)
            ' The tip is shown only if at least one of the two values is non-blank. When both are
            ' present they are separated by a blank line.
            If Not (Trim(sChojae) = "" And Trim(sETCChart) = "") Then

                e.ShowTip = True

                If Trim(sChojae) <> "" Then
                    ' The name lookup uses Ymd from DateSelector, not the hovered cell. All spaces
                    ' are removed from the result.
                    tipMsg = "초재진구분 : " & Replace(chojaeNameSeek(Weibgu, sChojae, Ymd), " ", "")
                End If

                If Trim(sETCChart) <> "" Then
                    If Trim(tipMsg) <> "" Then tipMsg = tipMsg & vbCrLf & vbCrLf

                    tipMsg = tipMsg & "타과진료기록" & vbCrLf & sETCChart
                End If
                e.TipText = tipMsg

            End If

        End With
    End Sub

    Private Sub spr_Cal_Resize(sender As Object, e As EventArgs) Handles CalendarSpread.Resize
        ' No resizing is done while OpenFlag is set.
        If Not OpenFlag Then sprCalResize()
    End Sub

    ''' <summary>
    ''' Splits the width 35/65 between the day and mark columns of each of the seven day pairs, then
    ''' spreads the height across six rows, giving the last column and row the leftover.
    ''' </summary>
    Private Sub sprCalResize()
        Me.CalendarSpread.SuspendLayout()

        With Me.CalendarSpread.Sheets(0)
            Dim sprWidth As Integer = Me.CalendarSpread.Width

            ' For a width of 1000, dayWidth is 350\7 = 50 and HcellWidth is 650\7 = 92. Column 0
            ' is then set to width 0, so it stays hidden.
            Dim dayWidth As Integer = (sprWidth * 0.35) \ 7
            Dim HcellWidth As Integer = (sprWidth * 0.65) \ 7

            For col As Integer = 0 To .ColumnCount - 1
                If col Mod 2 = 0 Then
                    If dayWidth > 0 Then
                        .Columns(col).Width = If(col = 0, 0, dayWidth)
                    End If
                Else
                    If HcellWidth > 0 Then
                        .Columns(col).Width = HcellWidth
                    End If
                End If
            Next col

            ' 전체 가로 길이
            Dim weekWidthAll As Integer = (dayWidth + HcellWidth) * 7
            ' 스프레드 가로길이에서 전체길이 뺀 값을 만들어서
            Dim leftWidth As Integer = sprWidth - weekWidthAll - 2
            ' 마지막 칼럼에 +해준다
            If .Columns(.ColumnCount - 1).Width - leftWidth > 0 Then
                ' For a width of 1000, the total is 7 × 142 = 994 and leftWidth is 1000 − 994 − 2
                ' = 4. The check 92 − 4 > 0 passes, so the last column becomes 96.
                .Columns(.ColumnCount - 1).Width += leftWidth
            End If

            ' 시트 높이 조정
            Dim sprHeight As Integer = Me.CalendarSpread.Height - Me.CalendarSpread.GetColumnHeaderRectangle(0).Height
            ' Integer assignment rounds the division. A height of 400 gives 66.67, which rounds to
            ' 67.
            Dim rowHeight As Integer = sprHeight / 6
            If sprHeight > 0 And rowHeight > 0 Then
                For row As Integer = 0 To .RowCount - 1
                    .Rows(row).Height = rowHeight
                Next
            End If
            ' 해당 시트에 row의 높이*row갯수를 해준다.
            Dim weekHeightAll As Integer = rowHeight * 6
            ' 스프레드 세로길이에 전체길이 뺀 값을 만들어서
            Dim leftHeight As Integer = sprHeight - weekHeightAll - 2
            ' 마지막 로우에 +해준다
            If .Rows(.RowCount - 1).Height - leftHeight > 0 Then
                ' Continuing the example, leftHeight is 400 − 402 − 2 = −4. The check 67 + 4 > 0
                ' passes, so the last row shrinks to 63 and the rows fit the visible area.
                .Rows(.RowCount - 1).Height += leftHeight
            End If

        End With

        Me.CalendarSpread.ResumeLayout()
    End Sub

    ''' <summary>
    ''' Reads entries from index 1 up, ignoring index 0. CInt drops leading zeros, so {"", "03",
    ''' "15"} becomes "`3일`,`15일`". An array whose upper bound is 0 returns "".
    ''' </summary>
    Private Function GetDayText(sDays As String()) As String
        Dim rtnStr As String = ""

        For i As Integer = 1 To UBound(sDays)
            If Trim$(rtnStr) = "" Then
                rtnStr = "`" & CInt(sDays(i)) & "일`"
            Else
                rtnStr = rtnStr & ",`" & CInt(sDays(i)) & "일`"
            End If
        Next

        Return rtnStr
    End Function

    ''' <summary>
    ''' Serves both buttons. Pressing btn감염X stores "1", and the cancel button stores "0".
    ''' </summary>
    Private Sub btn감염X_Click(sender As Object, e As EventArgs) Handles btn감염X.Click, btn감염X취소.Click
        ' Only users whose aInsert is "1" may continue.
        If Trim$(Public_Main.mUsrR.aInsert) <> "1" Then
            modCommon.Msg(Public_Main.mUsrR.Name & "님은 `입력`권한이 없습니다.!!" & vbCrLf & vbCrLf & "권한관리자에게 문의하세요.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        Dim sDays() As String = Nothing

        With CType(Public_Main.JR, clsCalculateStructure.jrRecord)
            Dim sSign As String = IIf(sender.Name = btn감염X.Name, "1", "0")

            If SelectedDay(sDays) Then
                Dim sDayText As String = GetDayText(sDays)

                ' Answering No, or failing the EMR sign check, jumps to PROC_EXIT and skips the
                ' reload.
                If modCommon.Msg(.Suname & "(" & .Chart & ")님의" & vbCrLf & Format$(DateSelector.Value, "yyyy년 MM월") & " " & sDayText & " 자료를 " & IIf(sSign = "1", "감염예방관리료 산정안함으로 설정", "감염예방관리료 산정안함 설정을 취소") & "하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.No Then GoTo PROC_EXIT
                If Not EMRSignCheck(Format$(DateSelector.Value, "yyyyMMdd"), "수정") Then GoTo PROC_EXIT

                For i As Integer = 1 To UBound(sDays)
                    ' The day text is appended as-is to the selected yyyyMM, so "05" gives an
                    ' 8-character date ending in 05.
                    Dim sYmd As String = Format$(DateSelector.Value, "yyyyMM") & Trim$(sDays(i))
                    Call JrUpdate(.Saup, .Weibgu, .Chart, .Yuhyung, .Jinchal, sYmd, String.Format("jr_etc25 = '{0}'", sSign))
                Next
            End If

            ' Runs whether or not SelectedDay found any days, so the calendar is redrawn with the
            ' current record.
            Call ReLoading(.Chart, .Suname, .Yuhyung, .Jinchal, .Ymd)
        End With

' The exit target for a declined confirmation or a failed sign check.
PROC_EXIT:
    End Sub

End Class
