' Draws patient visit data onto a month calendar grid and acts on the days picked in it. Each day
' uses two adjacent cells: the number cell at an even column from 2 to 14, holding a CalendarInfo
' tag, and a text cell at the column just left of it. CalSet clears the grid and reads its visible
' date range from the first and last cell tags. It then calls SetSpecialDaysToCalendar and then
' SetInfosToCalendar, and both find cells through GetCellFromYmd. Chojae_Gubun relies on
' SelectedDay for the picked days, and JinryoIngClear issues a single status update.
Imports cspModCommon.modCommon
Imports cspVarSetup.clsVarSetup
Imports cspCalculateStructure.clsCalculateStructure
Imports FarPoint.Win.Spread
Imports DevComponents.Editors.DateTimeAdv
Imports cspModels.Entities.Data
Imports cspModels.Repositories
Imports cspModels.Services
Imports cspRefInterface.IRefJrService
Imports ConvenientLib
Imports MySql.Data.MySqlClient
Partial Public Class frmCalendar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Scans every cell of the active sheet in row-major order and returns the first cell whose
    ''' CalendarInfo tag has the given Ymd. Row and Col are set only on a match, so callers preset
    ''' them to -1.
    ''' </summary>
    Private Function GetCellFromYmd(ByVal Ymd As String, Optional ByRef Row As Integer = -1, Optional ByRef Col As Integer = -1) As Boolean
        Dim sv As SheetView = CalendarSpread.ActiveSheet

        For r As Integer = 0 To sv.RowCount - 1
            For c As Integer = 0 To sv.ColumnCount - 1
                If TypeOf sv.Cells(r, c).Tag Is CalendarInfo Then
                    If Ymd = DirectCast(sv.Cells(r, c).Tag, CalendarInfo).Ymd Then
                        Row = r
                        Col = c
                        Return True
                    End If
                End If
            Next
        Next

        Return False
    End Function
    ''' <summary>
    ''' Writes "T" into the text cell of every day inside each special range that GetSpecialList
    ''' returns, and stores the range's DayType in that cell's tag.
    ''' </summary>
    Private Sub SetSpecialDaysToCalendar(
        startDate As Date,
        endDate As Date,
        chart As String,
        yuhyung As String
    )
        Dim daysToBoldedList As List(Of (StartDay As Date, EndDay As Date, DayType As String)) =
            IchRepository.GetSpecialList(chart, Public_Main.It.Ibymd, yuhyung, startDate, endDate)


        For Each rec In daysToBoldedList
            ' Both dates are compared as fixed-width yyyyMMdd strings, so string order matches
            ' date order and EndDay counts as included. Because the test comes after the body, the
            ' range's start day is always handled at least once.
            Do
                With CalendarSpread.Sheets(0)
                    Dim r As Integer = -1
                    Dim c As Integer = -1

                    If GetCellFromYmd(Format(rec.StartDay, "yyyyMMdd"), r, c) Then
                        ' The marker goes into the text cell at c - 1, not into the day-number
                        ' cell.
                        .Cells(r, c - 1).Value = "T"
                        .Cells(r, c - 1).Tag = rec.DayType
                    End If
                End With

                rec.StartDay = rec.StartDay.AddDays(1)
            Loop While Format(rec.StartDay, "yyyyMMdd") <= Format(rec.EndDay, "yyyyMMdd")
        Next
    End Sub
    ''' <summary>
    ''' Queues one CreateTableRecord per calendar month from startDate's month through endDate's
    ''' month, named JRTABLE plus yyyyMM. The template is "hjinryo" when Public_Main.Hanbang is set,
    ''' else "jinryo". A range spanning three months gives three records, all passed to TableCreate
    ''' in one call. The function returns True on every path, and callers use that as a flag.
    ''' </summary>
    Private Function TableChecked(startDate As Date, endDate As Date, database As String) As Boolean
        Dim records As List(Of CreateTableRecord) = New List(Of CreateTableRecord)()

        Dim yyyyMM As Date = startDate

        Do
            Dim tableName As String = JRTABLE & yyyyMM.ToString("yyyyMM")
            records.Add(New CreateTableRecord(database, tableName, If(Public_Main.Hanbang, "hjinryo", "jinryo")))

            yyyyMM = yyyyMM.AddMonths(1)
        Loop While Format(yyyyMM, "yyyyMM") <= Format(endDate, "yyyyMM")

        TableCreate(DbConnection, records)

        Return True
    End Function

    ''' <summary>
    ''' Fetches the display records for the date range and applies them to the matching day cells.
    ''' Colours, notes, chojae and text are set according to how far each record matches the
    ''' selected weibgu, yuhyung and jinchal.
    ''' </summary>
    Private Sub SetInfosToCalendar(
        sDt As Date,
        eDt As Date,
        database As String,
        saup As String,
        schart As String,
        sweibgu As String,
        syuhyung As String,
        sjinchal As String
    )

        Dim isTableChecked As Boolean = False

        Dim Ymd As String = Format(DateSelector.Value, "yyyyMMdd")

        Dim pgNameT As String = Public_Main.PGNAME

' If the first fetch throws, the monthly tables are created and the fetch runs once more. A second
' failure shows the error, leaves jInfos as Nothing, and the loop below is skipped.
TableCheck:
        Dim jInfos As List(Of CalendarDisplayInfo) = Nothing

        Try
            jInfos = JrRepository.GetCalendarDisplayInfos(sDt, eDt, database, JRTABLE, saup, schart)
        Catch ex As Exception
            If isTableChecked = False Then
                isTableChecked = TableChecked(sDt, eDt, database)
                GoTo TableCheck
            Else
                System.Windows.Forms.MessageBox.Show(ex.Message, Me.Text, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
            End If
        End Try

        ' A Nothing list makes the null-conditional compare yield Nothing, which If treats as
        ' False.
        If jInfos?.Count > 0 Then
            For Each ji In jInfos
                Dim r As Integer = -1, c As Integer = -1
                If GetCellFromYmd(ji.Ymd, r, c) Then
                    With CalendarSpread.Sheets(0)
                        Dim applyBorder = Sub(borderColor As Color)
                                              setBackColorIfNoFocus(Sub(sColor) CalendarSpread.Sheets(0).Cells(r, c).BackColor = sColor,
                                                                    CalendarSpread,
                                                                    borderColor)
                                          End Sub

                        ' Holds the values found in this record so they can be merged into the
                        ' cell's existing tag below.
                        Dim recNew As CalendarInfo = New CalendarInfo With {.Ymd = ji.Ymd, .Yuhyung = syuhyung}

                        ' A record with a different weibgu only shades the text cell grey. A
                        ' record with a different yuhyung shades it another colour and keeps that
                        ' yuhyung as taYuhyung.
                        If ji.Weibgu <> Trim(sweibgu) Then
                            .Cells(r, c - 1).BackColor = ColorTranslator.FromOle(CInt(&HE0E0E0))
                        Else
                            If ji.Yuhyung <> Trim(syuhyung) Then
                                .Cells(r, c - 1).BackColor = ColorTranslator.FromOle(CInt(&HB8FADE))
                                recNew.taYuhyung = ji.Yuhyung
                            Else
                                Dim applyColor = Sub(red As Integer, green As Integer, blue As Integer)
                                                     Dim dayColor As Color = Color.FromArgb(red, green, blue)
                                                     .Cells(r, c).BackColor = dayColor
                                                     .Cells(r, c).ForeColor = If(dayColor.ToArgb() = Color.Black.ToArgb(), Color.White, Color.Black)
                                                 End Sub

                                Dim afterSetupRec = Sub()
                                                        applyColor(0, 0, 0)
                                                    End Sub

                                ' When jinchal matches, the day cell turns black and applyColor
                                ' picks white text for it. Otherwise the cell gets a bold font and
                                ' a note with the record's jinchal, doctor name and the space-free
                                ' chojae name, which is looked up with the selector's date and not
                                ' the record's date.
                                If sjinchal = ji.Jinchal Then
                                    afterSetupRec()
                                    recNew.Chojae = ji.Chojae
                                Else
                                    .Cells(r, c).Note = ji.Jinchal & "(" & ji.DoctorMyung & ") : " & Replace(chojaeNameSeek(ji.Weibgu, ji.Chojae, Ymd), " ", "")
                                    .Cells(r, c).Font = New Font(CalendarSpread.Font.Name, CalendarSpread.Font.Size, FontStyle.Bold)
                                End If

                                ' These option flags may paint the day black even when jinchal
                                ' differs. 달력색상항상표시 applies to program names starting with the
                                ' listed prefixes. 달력색상표시 applies only when weibgu is "1", the
                                ' name ends in one of two suffixes, and chojae is 7, 8, 9 or A.
                                If BaseListR.진료실.달력색상항상표시 Then
                                    If pgNameT Like "진료실*" OrElse
                                        pgNameT Like "수납등록*" OrElse
                                        pgNameT Like "처방등록*" Then
                                        afterSetupRec()
                                    End If
                                ElseIf BaseListR.진료실.달력색상표시 Then
                                    If (sweibgu = "1" AndAlso (Microsoft.VisualBasic.Right(pgNameT, 4) = "수납등록" Or Microsoft.VisualBasic.Right(pgNameT, 4) = "처방등록")) AndAlso
                                        (ji.Chojae = "7" Or ji.Chojae = "8" Or ji.Chojae = "9" Or UCase(ji.Chojae) = "A") Then
                                        afterSetupRec()
                                    End If
                                End If

                                ' Draws the DeepSkyBlue highlight through setBackColorIfNoFocus
                                ' for weibgu "1" records flagged as 위탁진료.
                                If ji.Weibgu = "1" AndAlso ji.위탁진료 = "1" Then
                                    applyBorder(Color.DeepSkyBlue)
                                End If
                            End If
                        End If

                        ' Several records can fall on the same day. Chojae and taYuhyung are
                        ' filled only while still empty, so the first record that supplies them is
                        ' kept.
                        Dim rec As CalendarInfo = DirectCast(.Cells(r, c).Tag, CalendarInfo)

                        If rec.Chojae = "" Then
                            rec.Chojae = recNew.Chojae
                        End If

                        If rec.taYuhyung = "" Then
                            rec.taYuhyung = recNew.taYuhyung
                        End If

                        .Cells(r, c).Tag = rec


                        ' The saup string is used as an index into PatientSetupRecords, so it must
                        ' be numeric. When kSetup10 is M or kSetup28 is Y, CalText is also limited
                        ' to the selected jinchal. Appending keeps any "T" written earlier by
                        ' SetSpecialDaysToCalendar at the front.
                        If UCase(Trim(PatientSetupRecords(CInt(saup)).kSetup10)) = "M" Or UCase(Trim(PatientSetupRecords(CInt(saup)).kSetup28)) = "Y" Then
                            If ji.Yuhyung = Trim(syuhyung) And ji.Weibgu = Trim(sweibgu) And ji.Jinchal = Trim(sjinchal) Then
                                .Cells(r, c - 1).Value &= ji.CalText
                            End If
                        ElseIf ji.Yuhyung = Trim(syuhyung) And ji.Weibgu = Trim(sweibgu) Then
                            .Cells(r, c - 1).Value &= ji.CalText
                        End If
                    End With
                End If
            Next

        End If

        ' Moves the active cell back to the selector's day, using characters 7–8 of Ymd as the
        ' index into CalendarDays.
        With CalendarSpread.Sheets(0)
            .SetActiveCell(CalendarDays(Val(Mid(Ymd, 7, 2))).GHRow, CalendarDays(Val(Mid(Ymd, 7, 2))).GHCol)
        End With
    End Sub

    ''' <summary>
    ''' Exits without touching the grid if chart, yuhyung, saup or weibgu is blank. Layout is
    ''' suspended while the grid is cleared and refilled so the drawing happens once.
    ''' </summary>
    Public Sub CalSet(sSaup As String, sWeibgu As String, sChart As String, SYuhyung As String, sJinchal As String, Optional jTable As String = "")
        Dim database As String = DBNAME & sSaup
        Dim strtMonth As Date
        Dim lastMonth As Date

        With CalendarSpread
            If Trim(sChart) = "" Or Trim(SYuhyung) = "" Or Trim(sSaup) = "" Or Trim(sWeibgu) = "" Then Exit Sub

            .SuspendLayout()

            calClear()
            strtMonth = DateSelector.Value
            lastMonth = strtMonth

            ' After calClear, the range runs from the first grid cell's date to the last one's
            ' date. If the first cell has no tag, both ends stay at the selector's date.
            With .Sheets(0)
                If TypeOf .Cells(0, 2).Tag Is CalendarInfo Then
                    strtMonth = sFormat(DirectCast(.Cells(0, 2).Tag, CalendarInfo).Ymd, "0000-00-00")
                End If

                If TypeOf .Cells(0, 2).Tag Is CalendarInfo Then
                    lastMonth = sFormat(DirectCast(.Cells(5, 14).Tag, CalendarInfo).Ymd, "0000-00-00")
                End If
            End With

            ' Special days must be drawn first, because SetInfosToCalendar appends its text after
            ' the "T" marker in the same cell.
            SetSpecialDaysToCalendar(strtMonth, lastMonth, sChart, SYuhyung)
            SetInfosToCalendar(strtMonth, lastMonth, database, sSaup, sChart, sWeibgu, SYuhyung, sJinchal)

            .ResumeLayout()
        End With
    End Sub
    ''' <summary>
    ''' Sets jd_check back to '0' only on rows for this date and jinchal that are currently '3'. A
    ''' Nothing argument is escaped as an empty string.
    ''' </summary>
    Public Sub JinryoIngClear(ByVal Jinchal As String, ByVal Ymd As String)
        Dim JinryoSQL As String

        JinryoSQL = ""
        JinryoSQL = JinryoSQL & vbLf & "UPDATE jd SET "
        JinryoSQL = JinryoSQL & vbLf & "      jd_check = '0'  "
        JinryoSQL = JinryoSQL & vbLf & "WHERE jd_ymd = '" & MySqlHelper.EscapeString(If(Ymd, "")) & "' "
        JinryoSQL = JinryoSQL & vbLf & "  AND jd_jinchal = '" & MySqlHelper.EscapeString(If(Jinchal, "")) & "' "
        JinryoSQL = JinryoSQL & vbLf & "  AND jd_check = '3' "

        My_EXECUTE(DbConnection, JinryoSQL, WSREC.DBDir)
    End Sub
    ''' <summary>
    ''' Applies a chojae change to every picked day of the selected month, after the user confirms
    ''' it in a prompt.
    ''' </summary>
    Public Sub Chojae_Gubun(chojae As String, Gubun As String)
        Dim LDay As Long
        Dim I As Long

        Dim Ymd As String
        Dim newYmd As String

        Dim MinDay As Integer
        Dim MaxDay As Integer

        Dim DayStr As String
        Dim DayArr() As String

        Ymd = ""
        newYmd = ""

        Dim tmpGubun As String = ""
        ReDim DayArr(0)

        tmpGubun = Gubun

        ' DayArr comes back 1-based with two-digit day strings, and slot 0 is not used.
        If SelectedDay(DayArr) = False Then Exit Sub

        Ymd = Format(DateSelector.Value, "yyyyMM")
        LDay = UBound(DayArr)

        DayStr = ""
        ' Builds the "N일,M일" list for the prompt and tracks the smallest and largest day, treating
        ' MinDay 0 as not yet set.
        For I = 1 To LDay
            Dim DayNum As Integer = Val(DayArr(I))
            If DayNum > 0 Then
                If Trim(DayStr) = "" Then
                    DayStr = DayNum & "일"
                Else
                    DayStr = DayStr & "," & DayNum & "일"
                End If

                If MinDay = 0 Or MinDay > DayNum Then MinDay = DayNum
                If MaxDay < DayNum Then MaxDay = DayNum
            End If
        Next

        ' The six-digit yyyyMM value is printed as four digits and then two digits, giving year
        ' and month text.
        DayStr = Public_Main.WJ.Suname & "(" & Public_Main.JR.Chart & ")님의" & vbCrLf & Format(CInt(Ymd), "0000년 00월") & " " & DayStr & " 자료를 " & tmpGubun & "(으)로 등록하시겠습니까?"

        If cspModCommon.modCommon.Msg(DayStr, Windows.Forms.MessageBoxButtons.YesNo, 1, "") = System.Windows.Forms.DialogResult.No Then Exit Sub

        ' The span passed on is inclusive. Picking days 3, 7 and 10 gives a start day of 03 and a
        ' length of 10 - 3 + 1 = 8 days.
        Dim JDT = frmPrescriptions.jr_Another_ChojaeChange(JRTABLE, DBNAME, Public_Main.JR, Format(DateSelector.Value, "yyyyMM") & Format(MinDay, "00"), MaxDay - MinDay + 1, chojae, Public_Main.Hanbang)

        ' Each day is then converted and updated on its own with the JDT result. This covers only
        ' the picked days, not the gaps between them.
        For I = 1 To LDay
            newYmd = Trim(Ymd) & Trim(DayArr(I))
            ChojaeConv(chojae, newYmd)
            frmPrescriptions.jr_Another_ChojaeUpdate(JRTABLE, DBNAME, Public_Main.JR, newYmd, JDT, chojae, Public_Main.PGNAME, Public_Main.Hanbang)
        Next

        ' Main-form state is cleared once all updates have finished.
        Public_Main.Clear_IB()
        Public_Main.Clear_SUB()
        Public_Main.Clear_Data()
    End Sub

    ''' <summary>
    ''' Collects the picked days of the visible month in row order and returns True if there is at
    ''' least one.
    ''' </summary>
    Private Function SelectedDay(ByRef sDays As String()) As Boolean

        Dim DayTmp As String = ""
        Erase sDays
        ReDim Preserve sDays(0)

        Dim Sunchk As Boolean = False

        Dim Index As Long = 0
        Dim Row As Integer
        Dim Col As Integer

        ' Checks six week rows and the seven day-number columns 2, 4, …, 14.
        For Row = 0 To 5
            For Col = 2 To 14 Step 2
                ' Cells drawn in DarkGray are skipped and never counted as picked.
                If CalendarSpread.Sheets(0).Cells(Row, Col).ForeColor = Color.DarkGray Then

                Else
                    DayTmp = Trim(CalendarSpread.Sheets(0).Cells(Row, Col).Value)

                    If IsNumeric(DayTmp) Then
                        If (CInt(DayTmp) >= 1 And CInt(DayTmp) <= 31) Then

                            ' A day counts as picked when its number cell or its text cell to the
                            ' left is selected.
                            If CalendarSpread.Sheets(0).IsSelected(Row, Col) Or (Col > 0 AndAlso CalendarSpread.Sheets(0).IsSelected(Row, Col - 1)) Then
                                Sunchk = True
                                Index = Index + 1
                                ReDim Preserve sDays(Index)
                                sDays(Index) = Format(CInt(DayTmp), "00")
                            End If
                        End If
                    End If
                End If
            Next Col
        Next Row

        SelectedDay = Sunchk
    End Function

End Class
