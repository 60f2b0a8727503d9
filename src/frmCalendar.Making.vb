' Builds a six-week month calendar in a spreadsheet grid and lets the user delete or flag the
' treatment records of the days picked on it. The delete and powder handlers follow the same
' order: SelectedDay fills a day array, then a permission check, a confirmation, an EMR sign
' check, the per-day database work, and finally ReLoading to redraw. Most methods read the same
' shared state: DateSelector for the shown month, Public_Main.JR for the current patient, and
' CalendarDays for where each day sits in the grid. Makecal checks the month's treatment table and
' can trigger CalMaking, which draws the grid; calClear empties it and goes through Makecal again.
Imports cspModCommon.modCommon
Imports cspModComSpread.modComSpread
Imports cspCalculateStructure.clsCalculateStructure
Imports cspVarSetup.clsVarSetup
Imports MySql.Data.MySqlClient

Partial Public Class frmCalendar
    Inherits System.Windows.Forms.Form


#Region "Operator"

    ''' <summary>
    ''' Builds three values from the selected days. For month 202405 and day entries "03" and "05",
    ''' pxQuery becomes " '20240503' ,  '20240505' " for an IN-style list, pxAuto keeps the first
    ''' date "20240503", and pxInqry ends on the last date "20240505".
    ''' </summary>
    Private Sub btn_DayDelete_Click(sender As Object, e As EventArgs) Handles btn_DayDelete.Click

        Dim DelDays() As String
        Dim ssMax As Long, ssIdx As Long
        Dim CalYymm As String = ""
        Dim pxKey As String = ""
        Dim pxGubun As String = ""
        Dim pyGubun As Boolean
        Dim pxQuery As String = ""
        Dim pxInqry As String = ""
        Dim pxAuto As String = ""


        Dim WkRec As jrRecord
        ReDim DelDays(0)
        ' This returns before the permission check, so with nothing selected the user sees no
        ' permission message.
        If SelectedDay(DelDays) = False Then
            Exit Sub
        End If

        WkRec = Public_Main.JR

        If Trim(Public_Main.mUsrR.aDelete) <> "1" Then
            Msg(Public_Main.mUsrR.Name & "님은 `삭제`권한이 없습니다.!!" & vbCrLf & vbCrLf & "권한관리자에게 문의하세요.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        CalYymm = Format(DateSelector.Value, "yyyyMM")
        ssMax = UBound(DelDays, 1)
        pxGubun = ""
        ' Entries start at index 1 up to UBound; slot 0 from the ReDim is never read.
        For ssIdx = 1 To ssMax
            If Trim(pxGubun) = "" Then
                pxGubun = "`" & CInt(DelDays(ssIdx)) & "일`"
            Else
                pxGubun = pxGubun & ",`" & CInt(DelDays(ssIdx)) & "일`"
            End If

            If Trim(pxQuery) = "" Then
                pxQuery = " '" & CalYymm & DelDays(ssIdx) & "' "
            Else
                pxQuery = pxQuery & ", '" & CalYymm & DelDays(ssIdx) & "' "
            End If
            If Trim(pxAuto) = "" Then
                pxAuto = CalYymm & DelDays(ssIdx)
            End If
            pxInqry = CalYymm & DelDays(ssIdx)
        Next

        ' CInt("202405") formatted with "0000년 00월" gives "2024년 05월", so the prompt shows year
        ' and month ahead of the list of days.
        pxGubun = Public_Main.WJ.Suname & "(" & WkRec.Chart & ")님의" & vbCrLf & Format(CInt(CalYymm), "0000년 00월") & " " & pxGubun & " 자료를 삭제하시겠습니까?"

        If Msg(pxGubun, MessageBoxButtons.YesNo, 1, "") = DialogResult.No Then Exit Sub

        If EMRSignCheck(CalYymm, "삭제") = False Then Exit Sub

        ' The DUR cancel runs only outside Hanbang mode and when Setup64 is not "Y". If it returns
        ' False, the handler stops before any local record is deleted.
        If Public_Main.Hanbang = False Then

            If UCase(WSREC.Setup64) <> "Y" Then
                pyGubun = True

                ' This is the same patient-setup test that JrUpdate and PulvChange use to add a
                ' jr_jinchal or gd_jinchal filter; here it clears pyGubun instead.
                If UCase(Trim(PatientSetupRecords(WkRec.Saup).kSetup10)) = "M" Or
                    UCase(Trim(PatientSetupRecords(WkRec.Saup).kSetup28)) = "Y" Then
                    pyGubun = False
                End If

                If HIRADUR2Cancel(Public_Main.durClient, Public_Main.mUsrR, WkRec.Saup, WkRec.Weibgu, WkRec.Chart,
                    WkRec.Yuhyung, WkRec.Jinchal, pxAuto, pxInqry, pyGubun, pxQuery, "", "") = False Then Exit Sub
            End If
        End If

        ' Each day is deleted separately through the prescription form, keyed by the full
        ' yyyyMMdd. After that, the inpatient list and this calendar are reloaded.
        For ssIdx = 1 To ssMax
            pxKey = Trim(CalYymm) & Trim(DelDays(ssIdx))

            CType(Public_Main.frmPrescription, frmPrescriptions).IlDelete(WkRec, WkRec.Weibgu, pxKey, False, "", "00", True)

        Next

        Public_Main.frmJd_ib.mSearch()

        ReLoading(WkRec.Chart, WkRec.Suname, WkRec.Yuhyung, WkRec.Jinchal, WkRec.Ymd)

    End Sub

    ''' <summary>
    ''' Serves both buttons. PulverizeButton sets the flag to "1" and any other sender clears it to
    ''' "0". If SelectedDay returns False, nothing is changed but ReLoading still runs; answering No
    ''' exits before ReLoading.
    ''' </summary>
    Private Sub btnPulv1_Click(sender As Object, e As EventArgs) Handles PulverizeButton.Click, btnPulv0.Click

        Dim UsrRec As userRecord = Public_Main.mUsrR

        Dim pGubun As String

        If Trim(UsrRec.aInsert) <> "1" Then
            Msg(UsrRec.Name & "님은 `입력`권한이 없습니다.!!" + vbCrLf + vbCrLf + "권한관리자에게 문의하세요.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        Dim DHREC() As String = Nothing
        Dim WkRec As jrRecord = Public_Main.JR

        ' sender is an Object, so .Name is resolved late-bound at run time.
        pGubun = IIf(sender.Name = PulverizeButton.Name, "1", "0")
        If SelectedDay(DHREC) = True Then
            Dim pxDayGubun As String = GetDayText(DHREC)
            If Msg(WkRec.Suname & "(" & WkRec.Chart & ")님의" + vbCrLf +
                   Format(DateSelector.Value, "yyyy년 MM월") & " " & pxDayGubun + " 자료를 " &
                   IIf(pGubun = "1", "가루약으로 설정", "가루약 설정을 취소") & "하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.No Then Exit Sub

            ' The sign check receives DateSelector's own date, not each selected day.
            If EMRSignCheck(Format(DateSelector.Value, "yyyyMMdd"), "수정") = False Then Exit Sub

            ' Each selected day string is appended to the shown yyyyMM to make the yyyyMMdd that
            ' PulvChange filters on.
            For xIdx = 1 To UBound(DHREC, 1)
                Dim wYmd As String = Format(DateSelector.Value, "yyyyMM") & Trim(DHREC(xIdx))
                PulvChange(pGubun, WkRec.Saup, WkRec.Weibgu, WkRec.Chart,
                           WkRec.Suname, WkRec.Yuhyung, WkRec.Jinchal, wYmd)

            Next

        End If
        ReLoading(WkRec.Chart, WkRec.Suname, WkRec.Yuhyung, WkRec.Jinchal, WkRec.Ymd)


    End Sub

    ''' <summary>
    ''' Returns "" for Nothing; otherwise MySqlHelper.EscapeString escapes the text so it can sit
    ''' inside a single-quoted SQL literal. It is applied only to quoted values, not to table names
    ''' or the setQuery text.
    ''' </summary>
    Private Shared Function SqlText(value As String) As String
        If value Is Nothing Then Return ""
        Return MySqlHelper.EscapeString(value)
    End Function

    ''' <summary>
    ''' Runs one UPDATE on the monthly table JRTABLE plus yyyyMM taken from ymd; for ymd "20240503"
    ''' that is JRTABLE &amp; "202405". setQuery is inserted as given, so callers must build it
    ''' already escaped, as PulvChange does. Rows with jr_dc = '1' are never touched.
    ''' </summary>
    Private Sub JrUpdate(saup As String, weibgu As String, chart As String, yuhyung As String,
                        jinchal As String, ymd As String, setQuery As String)

        Dim pxBcheck As String
        Dim pxAuto As Integer = 0

        ' Only inpatient records (weibgu "2") with Setup122 and Setup189 both "Y" and yuhyung "04"
        ' or "05" look up a jr_auto value. The same test is repeated further down and must stay
        ' identical, or the auto filter would compare against 0.
        If Trim(weibgu) = "2" And
            UCase(WSREC.Setup122) = "Y" And
            UCase(WSREC.Setup189) = "Y" And
            (Trim(yuhyung) = "04" Or Trim(yuhyung) = "05") Then

            pxAuto = CInt(jrAutoSeek(DBNAME, JRTABLE & Mid(ymd, 1, 6),
                    saup, weibgu, chart, yuhyung, jinchal, ymd,
                    "", "", "", "", "", "", "00", "", "", Nothing, Nothing))
        Else
            pxAuto = 0
        End If

        pxBcheck = $"
UPDATE {JRTABLE}{Mid(ymd, 1, 6)} SET 
  {setQuery}
WHERE jr_saup = '{SqlText(saup)}' 
AND jr_weibgu = '{SqlText(weibgu)}' 
AND jr_chart = '{SqlText(chart)}' 
AND jr_yuhyung= '{SqlText(yuhyung)}' 
AND jr_dc <> '1' "

        ' The record is keyed by doctor (jr_jinchal) only when the patient setup has kSetup10 "M"
        ' or kSetup28 "Y".
        If UCase(Trim(PatientSetupRecords(saup).kSetup10)) = "M" Or
            UCase(Trim(PatientSetupRecords(saup).kSetup28)) = "Y" Then
            pxBcheck = pxBcheck & $"
AND jr_jinchal = '{SqlText(jinchal)}' "
        End If

        pxBcheck = pxBcheck & $" 
AND jr_ymd = '{SqlText(ymd)}' "

        If Trim(weibgu) = "2" And
            UCase(WSREC.Setup122) = "Y" And
            UCase(WSREC.Setup189) = "Y" And
            (Trim(yuhyung) = "04" Or Trim(yuhyung) = "05") Then

            pxBcheck = pxBcheck & $"
AND jr_auto = {pxAuto} "
        End If

        ' The statement runs against the database named DBNAME plus saup.
        My_EXECUTE(DbConnection, pxBcheck, DBNAME & saup)

    End Sub
    ''' <summary>
    ''' Writes the same flag in two places: jr_pulv in the monthly table through JrUpdate, and
    ''' gd_etc11 in gd01 on WSREC.DBDir. The gd01 filters mirror JrUpdate's saup, chart, weibgu,
    ''' yuhyung, optional jinchal, ymd and non-'1' dc conditions, so both tables change the same
    ''' day's rows.
    ''' </summary>
    Private Sub PulvChange(PulvGubun As String, Saup As String, Weibgu As String, Chart As String, Suname As String,
                            Yuhyung As String, Jinchal As String, Ymd As String)
        JrUpdate(Saup, Weibgu, Chart, Yuhyung, Jinchal, Ymd, $"jr_pulv = '{SqlText(PulvGubun)}'")

        Dim QueryStr As String

        QueryStr = "UPDATE gd01 SET "
        QueryStr = QueryStr & " gd_etc11 = '" & SqlText(PulvGubun) & "' "
        QueryStr = QueryStr & " WHERE gd_saup = '" & SqlText(Saup) & "' "
        QueryStr = QueryStr & " AND gd_chart = '" & SqlText(Chart) & "' "
        QueryStr = QueryStr & " AND gd_weibgu = '" & SqlText(Weibgu) & "' "
        QueryStr = QueryStr & " AND gd_yuhyung = '" & SqlText(Yuhyung) & "' "

        If UCase(Trim(PatientSetupRecords(Saup).kSetup10)) = "M" Or
            UCase(Trim(PatientSetupRecords(Saup).kSetup28)) = "Y" Then
            QueryStr = QueryStr & " AND gd_jinchal = '" & SqlText(Jinchal) & "' "
        End If

        QueryStr = QueryStr & " AND gd_ymd = '" & SqlText(Ymd) & "' "
        QueryStr = QueryStr & " AND gd_dc <> '1' "

        My_EXECUTE(DbConnection, QueryStr, WSREC.DBDir)
    End Sub
#End Region

    Private Sub SwitchButton1_ValueChanged(sender As Object, e As EventArgs) Handles SwBtn_Hanbang.ValueChanged

        ' Copies the switch into Public_Main.HanBang, then User_Setting reapplies settings for
        ' that mode. This mode decides whether day deletion attempts the DUR cancel.
        If SwBtn_Hanbang.Value Then
            Public_Main.HanBang = True
        Else
            Public_Main.HanBang = False
        End If

        Public_Main.User_Setting()

    End Sub
    Private Sub btn_ChojaeG1_Click(sender As Object, e As EventArgs) Handles btnChojae1.Click,
                                                                            btnChojae2.Click,
                                                                            btnChojae3.Click,
                                                                            btnChojae4.Click,
                                                                            btnChojae5.Click,
                                                                            btnChojae6.Click,
                                                                            btnChojae7.Click,
                                                                            btnChojae8.Click,
                                                                            btnChojae9.Click,
                                                                            btnChojaeA.Click,
                                                                            btnChojaeB.Click,
                                                                            btn_ChojaeG1.Click,
                                                                            btn_ChojaeG2.Click,
                                                                            btn_ChojaeG3.Click,
                                                                            btn_ChojaeG4.Click,
                                                                            btn_ChojaeG5.Click,
                                                                            btn_ChojaeG6.Click,
                                                                            btn_ChojaeG7.Click,
                                                                            btn_ChojaeG8.Click,
                                                                            btn_ChojaeG9.Click,
                                                                            btn_ChojaeG10.Click, btnChojaeC.Click, btnChojaeD.Click, btnChojaeE.Click

        ' Every Chojae button shares this handler and passes its own Tag and Text through
        ' late-bound access.
        Chojae_Gubun(sender.tag, sender.text)

    End Sub
    Public Sub SwitchChange(ByVal hanbang As Boolean)
        SwBtn_Hanbang.Value = hanbang

    End Sub

    ''' <summary>
    ''' DateSelector.Tag holds a yyyyMMdd whose month is compared with the selected month. When they
    ''' differ, the doctor's saup and code are looked up for the selected date. With an empty code
    ''' the patient setup kSetup11 decides; otherwise the string comparison jcode &gt;= "80" does,
    ''' so "85" and "9" both give True. Nothing here updates Tag, and the grid is redrawn only when
    ''' ReMake is True.
    ''' </summary>
    Public Sub Makecal(Optional ByVal ReMake As Boolean = False)
        Dim CalYmd As String = Format(DateSelector.Value, "yyyyMMdd")
        Dim YmdYyyymm As String = Strings.Left(CalYmd, 6)

        Dim VYmdYyyymm As String = Strings.Left(DateSelector.Tag, 6)

        If YmdYyyymm <> VYmdYyyymm Then
            Dim jcode As String = Nothing
            Dim jsaup As String = DoctorSaupSeek3(Public_Main.com_Jinchal.SelectedValue, CalYmd, jcode)
            Dim xjinryo As Boolean = False
            If jcode = "" Then
                xjinryo = (PatientSetupRecords(Val(jsaup)).kSetup11 = "Y")
            Else
                xjinryo = (jcode >= "80")
            End If
            jinryoTableCheck(Public_Main.FromEntry, jsaup, CalYmd, xjinryo, "")


        End If

        If ReMake = True Then
            CalMaking()
        End If


    End Sub
    ''' <summary>
    ''' Each day takes a pair of columns, and its value goes in the even column 2, 4 … 14. With
    ''' NotJinryo True it uses columns 1 to 7 instead. Rows 0 to 5 hold six weeks beginning on a
    ''' Sunday.
    ''' </summary>
    Public Sub CalMaking(Optional ByVal NotJinryo As Boolean = False)

        Dim nDow As Integer
        Dim RDate As Date
        Dim TmpDate As Date
        Dim xrow As Integer
        Dim XCol As Integer
        Dim iCol As Integer
        Dim SelRow As Integer
        Dim SelCol As Integer

        Dim nDays As Integer
        Dim CalYmd As String = Format(DateSelector.Value, "yyyyMMdd")
        Dim Holidays() As String = GhRepository.GetHolidays(CalYmd)

        Dim bInYmd As Boolean

        Dim Fr_Row As Integer = -1
        Dim Fr_Col As Integer = -1

        Dim To_Row As Integer = -1
        Dim To_Col As Integer = -1

        ' One cell position for each day of the month, by day number (1 to 31).
        If CalendarDays Is Nothing Then ReDim CalendarDays(31)

        CalendarSpread.SuspendLayout()
        With CalendarSpread.Sheets(0)

            ' Clears every border, then draws a line on each row from row 1 down and on every
            ' second column from column 2, so each day pair is framed.
            .Cells(0, 0, .RowCount - 1, .ColumnCount - 1).Border = Nothing
            For XCol = 1 To .RowCount - 1
                BorderSet(CalendarSpread.ActiveSheet, XCol, 0, XCol, .ColumnCount - 1,
                        New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle), Color.FromArgb(150, 150, 150)),
                            False, True, False, False)
            Next


            For iCol = 2 To .ColumnCount - 1 Step 2
                BorderSet(CalendarSpread.ActiveSheet, 0, iCol, .RowCount - 1, iCol,
                            New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle), Color.FromArgb(150, 150, 150)),
                             False, False, True, False)
            Next

            ' Only columns 1 to 14 are emptied; column 0 keeps its content.
            For XCol = 0 To 5
                For iCol = 1 To 14
                    .Cells(XCol, iCol).Note = ""
                    .Cells(XCol, iCol).Value = ""
                    .Cells(XCol, iCol).Tag = Nothing
                    .Cells(XCol, iCol).BackColor = Color.White
                    .Cells(XCol, iCol).Font = Nothing
                Next
            Next

            ' Weekday with Sunday as 1 sets the starting point, and the date is incremented before
            ' its first use. For May 2024, the 1st is a Wednesday (nDow 4), so TmpDate starts at
            ' 27 April and the first cell shows Sunday 28 April.
            RDate = New Date(CInt(Mid(CalYmd, 1, 4)), CInt(Mid(CalYmd, 5, 2)), CInt("01"))

            nDow = Weekday(RDate, FirstDayOfWeek.Sunday)
            TmpDate = DateAdd("d", 0 - nDow, RDate)
            bInYmd = True

            For xrow = 0 To 5

                For iCol = 1 To 7

                    TmpDate = DateAdd("d", 1, TmpDate)
                    nDays = DateAndTime.Day(TmpDate)
                    If NotJinryo = True Then
                        XCol = iCol
                    Else
                        XCol = iCol * 2
                    End If

                    ' Fr_Row/Fr_Col is overwritten on every leading cell and ends at the last day
                    ' of the previous month. To_Row/To_Col is set once, at the first day of the
                    ' next month, with To_Col moved one column left to the start of its pair.
                    If Strings.Left(CalYmd, 6) <> Format(TmpDate, "yyyyMM") Then
                        bInYmd = False
                        If Strings.Left(CalYmd, 6) > Format(TmpDate, "yyyyMM") Then
                            Fr_Row = xrow
                            Fr_Col = XCol
                        ElseIf Strings.Left(CalYmd, 6) < Format(TmpDate, "yyyyMM") Then
                            If To_Row = -1 Then
                                To_Row = xrow
                                To_Col = XCol - 1
                            End If
                        End If
                    Else
                        bInYmd = True
                    End If

                    .Cells(xrow, XCol).Value = nDays

                    If bInYmd = True Then
                        ' Holidays is indexed by day number and needs an entry up to 31. Holidays
                        ' and Sundays (iCol 1) are red, Saturdays blue, other days black, and days
                        ' outside the month dark grey.
                        If UCase(Holidays(nDays)) = "Y" Or iCol = 1 Then
                            .Cells(xrow, XCol).ForeColor = Color.Red
                        ElseIf iCol = 7 Then
                            .Cells(xrow, XCol).ForeColor = Color.Blue
                        Else
                            .Cells(xrow, XCol).ForeColor = Color.Black
                        End If

                        If Format(nDays, "00") = Format(DateSelector.Value, "dd") Then
                            CalendarSpread.Sheets(0).SetActiveCell(xrow, XCol)
                        End If

                        ' Only days of the shown month record their cell position here, so later
                        ' lookups by day number find just those.
                        CalendarDays(nDays).GHRow = xrow
                        CalendarDays(nDays).GHCol = XCol

                    Else

                        .Cells(xrow, XCol).ForeColor = Color.DarkGray

                    End If

                    ' Every cell, including days of the neighbouring months, is tagged with its
                    ' full yyyyMMdd so a cell can be mapped back to a date.
                    Dim cc As New CalendarInfo() With {
                        .Ymd = Format(TmpDate, "yyyyMMdd")
                    }

                    .Cells(xrow, XCol).Tag = cc

                Next

            Next

            ' The selected date is bolded and boxed across both columns of its pair (SelCol - 1 to
            ' SelCol).
            If GetCellFromYmd(CalYmd, SelRow, SelCol) = True Then
                .Cells(SelRow, SelCol).Font = New Font(CalendarSpread.Font, FontStyle.Bold)

                BorderSet(CalendarSpread.ActiveSheet, SelRow, SelCol - 1, SelRow, SelCol,
                                New FarPoint.Win.ComplexBorderSide(CType(13, FarPoint.Win.ComplexBorderSideStyle), Color.YellowGreen),
                        True, True, True, True)
            End If

            ' These lines mark the edge between the previous month's days and the first week of
            ' the shown month.
            If Fr_Row > -1 And Fr_Col > -1 Then

                BorderSet(CalendarSpread.ActiveSheet, Fr_Row, 0, Fr_Row, Fr_Col,
                        New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle), Color.Gray),
                        False, False, True, False)

                BorderSet(CalendarSpread.ActiveSheet, Fr_Row + 1, 0, Fr_Row + 1, Fr_Col,
                        New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle), Color.Gray),
                        False, True, False, False)

            End If

            ' To_Col is 0 only in single-column mode when the next month starts on a Sunday; then
            ' the pair-start border is skipped.
            If To_Col > 0 Then
                BorderSet(CalendarSpread.ActiveSheet, To_Row, To_Col - 1, To_Row, To_Col - 1,
                        New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle), Color.Gray),
                        False, False, True, False)

                BorderSet(CalendarSpread.ActiveSheet, To_Row, To_Col, To_Row, .ColumnCount - 1,
                        New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle), Color.Gray),
                        False, True, False, False)


            End If

            ' Draws the line under the first next-month row up to the column before To_Col, but
            ' only when another row follows it.
            If To_Row < 5 Then
                BorderSet(CalendarSpread.ActiveSheet, To_Row + 1, 0, To_Row + 1, To_Col - 1,
                        New FarPoint.Win.ComplexBorderSide(CType(11, FarPoint.Win.ComplexBorderSideStyle), Color.Gray),
                        False, True, False, False)

            End If

        End With
        CalendarSpread.ResumeLayout()

    End Sub

    ''' <summary>
    ''' Empties the same cells as CalMaking but sets a fresh plain font instead of Nothing. It then
    ''' calls Makecal(True), which checks the month's table if needed and always redraws through
    ''' CalMaking.
    ''' </summary>
    Public Sub calClear()
        With CalendarSpread.Sheets(0)

            For xRow = 0 To 5
                For iCol = 1 To 14
                    .Cells(xRow, iCol).Note = ""
                    .Cells(xRow, iCol).Value = ""
                    .Cells(xRow, iCol).Tag = Nothing
                    .Cells(xRow, iCol).BackColor = Color.White
                    .Cells(xRow, iCol).Font = New Font(CalendarSpread.Font.FontFamily, CalendarSpread.Font.SizeInPoints)
                Next
            Next
        End With
        Makecal(True)

    End Sub


End Class
