' Shows a patient's progress notes in a two-sheet Spread grid, reading visit and inpatient data
' late-bound from Public_Main, which the caller must set before mSearch runs. mSearch works out a
' date range from the visit, then queries either progressnote into sheet 1 (when Hanbang is true)
' or ptprogress into sheet 0, escaping each value with SqlText. The resize handler stretches the
' free-text column of each sheet to the control width, but only after Load has set FormLoadChk. A
' right-click on the treatment-content column of sheet 0 activates that cell and sends an Enter
' keystroke.
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports MySql.Data.MySqlClient
Imports cspModCommon
Imports cspModCommon.modCommon

Public Class frmPTresult
    ''' <summary>
    ''' Late-bound host object; mSearch reads Hanbang, JR, It, PGNAME and mUsrR from it, so it must
    ''' be assigned before mSearch is called.
    ''' </summary>
    Public Public_Main As Object

    ''' <summary>
    ''' Set by Load; until then sprHis_Resize does nothing, so column widths aren't touched while
    ''' the form is still being built.
    ''' </summary>
    Dim FormLoadChk As Boolean = False

    Private Sub frmPTresult_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FormLoadChk = True

    End Sub

    Public Sub Environment_Setting()
        ' Runs the resize logic directly to size the free-text columns; it has an effect only
        ' after Load.
        sprHis_Resize(Nothing, Nothing)


    End Sub

    ''' <summary>
    ''' Returns "" for Nothing, otherwise the MySqlHelper-escaped text, for use inside the
    ''' single-quoted literals of the queries below.
    ''' </summary>
    Private Function SqlText(value As String) As String
        If value Is Nothing Then Return ""
        Return MySqlHelper.EscapeString(value)
    End Function

    Public Sub mSearch()
        Dim myQuery As String
        Dim MyTable As DataTable

        Dim myType As Boolean
        Dim JRt As cspCalculateStructure.clsCalculateStructure.jrRecord
        Dim ITt As cspCalculateStructure.clsCalculateStructure.ittRecord

        Dim FirstYmd As String
        Dim LastYmd As String

        Dim I As Integer

        Dim FormNm As String
        Dim rYear As Integer
        Dim rMonth As Integer

        myType = Public_Main.Hanbang
        JRt = CType(Public_Main.JR, cspCalculateStructure.clsCalculateStructure.jrRecord)
        ITt = CType(Public_Main.It, cspCalculateStructure.clsCalculateStructure.ittRecord)

        ' The default upper bound is the visit date; the inpatient and outpatient branches may
        ' replace it.
        LastYmd = JRt.Ymd

        ' With an empty visit date no query runs, and both sheets are cleared.
        If Trim(JRt.Ymd) <> "" Then
            ' Inpatient: the range runs from a start date on the It record to the discharge date
            ' Teymd, falling back to the visit date when either is blank.
            If Trim(JRt.Weibgu) = "1" Then '입원이면...
                '최초입원 조회년월 2달 전 부터
                If UCase(Mid(Trim(WSREC.Setup42), 3, 1)) = "Y" Then
                    ' When the third character of WSREC.Setup42 is Y (any case), the start comes
                    ' from Chungymd, otherwise from Ibymd; a blank value falls back to the visit
                    ' date.
                    If Trim(Public_Main.It.Chungymd) = "" Then
                        FirstYmd = JRt.Ymd
                    Else
                        FirstYmd = ITt.Chungymd
                    End If
                Else
                    If Trim(Public_Main.It.Ibymd) = "" Then
                        FirstYmd = JRt.Ymd
                    Else
                        FirstYmd = ITt.Ibymd
                    End If
                End If
                If Trim(ITt.Teymd) = "" Then
                    LastYmd = JRt.Ymd
                Else
                    LastYmd = ITt.Teymd
                End If
            Else '외래이면 2달 전
                ' Outpatient: the start is two months before the visit date. For example, 20230415
                ' is formatted as 2023-04-15, moves back to 2023-02-15 and is stored as 20230215.
                Dim dtResult As Date = Date.MinValue
                If IsDate(Format(Val(JRt.Ymd), "0000-00-00")) Then
                    dtResult = CType(Format(Val(JRt.Ymd), "0000-00-00"), Date)
                    dtResult = dtResult.AddMonths(-2)
                    FirstYmd = Format(dtResult, "yyyyMMdd")

                Else
                    ' An unparseable date leaves FirstYmd empty, and both queries then omit the
                    ' lower bound.
                    FirstYmd = ""
                End If

                '수납과 처방은 실시일 있어서 달로.. 2023-09-26
                FormNm = Strings.Right(Public_Main.PGNAME, 4)
                ' For these two screens the upper bound is moved to the month end. For example,
                ' 20230415 gives rYear 2023, rMonth 4 and DaysInMonth 30, so LastYmd becomes
                ' 20230430.
                If FormNm = "수납등록" OrElse FormNm = "처방등록" Then
                    If IsDate(Format(Val(LastYmd), "0000-00-00")) Then
                        rYear = Val(Strings.Left(LastYmd, 4))
                        rMonth = Val(Mid(LastYmd, 5, 2))
                        LastYmd = Format(rYear, "0000") & Format(rMonth, "00") & Date.DaysInMonth(rYear, rMonth)
                    End If
                End If
            End If

            '조회
            I = 0

            If myType = True Then  '한방

                sprPT.ActiveSheetIndex = 1
                ' Clearing first means a search with no matches, which exits early, leaves an
                ' empty sheet rather than stale rows.
                sprPT.Sheets(1).RowCount = 0
                myQuery = " SELECT prog_ymd, prog_weibgu, prog_yuhyung, prog_jinchal, prog_progress, prog_rtf, prog_username "
                myQuery &= " FROM progressnote "
                myQuery &= " WHERE prog_gubun = 'G' "
                myQuery &= " AND prog_saup = '" & SqlText(JRt.Saup) & "' "
                myQuery &= " AND prog_chart = '" & SqlText(JRt.Chart) & "' "

                If FirstYmd <> "" Then
                    myQuery &= " AND prog_ymd >= '" & SqlText(FirstYmd) & "' "
                End If
                myQuery &= " AND prog_ymd <= '" & SqlText(LastYmd) & "' "

                ' The fragment from cls열람.MakeQuery sits between the date bounds and the prog_dc
                ' filter, so it must read as a continuation of the WHERE clause.
                myQuery &= cls열람.MakeQuery("prog_ymd", Public_Main.mUsrR, JRt.Chart, JRt.Weibgu)

                myQuery &= " AND prog_dc <> '1' "
                myQuery &= " ORDER BY prog_ymd DESC, prog_time DESC, prog_weibgu ASC, prog_yuhyung ASC, prog_dup ASC "

                MyTable = My_SELECT(DbConnection, myQuery, WSREC.DBDir)

                If MyTable.Rows.Count = 0 Then
                    MyTable = Nothing
                    Exit Sub
                End If

                With sprPT.Sheets(1)
                    .RowCount = MyTable.Rows.Count * 2

                    For Each MyRow As DataRow In MyTable.Rows
                        Dim vInOut As String
                        Dim vDate As String
                        Dim vSunab As String
                        Dim vJincTime As String
                        Dim vProgress As String

                        Dim vMngr As String
                        Dim vMngr2 As String
                        Dim vGubun As String
                        Dim vBogun As String

                        vInOut = Trim(MyRow("prog_weibgu") & "")
                        vSunab = Trim(MyRow("prog_yuhyung") & "")
                        vDate = Trim(MyRow("prog_ymd") & "")
                        vJincTime = Trim(MyRow("prog_jinchal") & "")
                        vProgress = Trim(MyRow("prog_progress") & "")
                        Trim(MyRow("prog_rtf") & "")

                        vMngr = Trim(MyRow("prog_username") & "")


                        vMngr2 = ""
                        vGubun = IIf(vInOut = "1", "입원", "외래")
                        vBogun = ""
                        ' The author name comes from userNameSeek on prog_username; when that is
                        ' blank or finds nothing, doctorNameSeek is tried with prog_jinchal and
                        ' the note date.
                        If Trim(vMngr) <> "" Then
                            vMngr2 = userNameSeek(vMngr)
                            If Trim(vMngr2) = "" Then
                                vMngr2 = doctorNameSeek(vJincTime, vDate)
                            End If
                        Else
                            vMngr2 = doctorNameSeek(vJincTime, vDate)
                        End If
                        ' Codes 04, 05, 07, 08 and 09 get their own labels; any other code,
                        ' including blank, is shown as 일반.
                        Select Case Trim(vSunab)
                            Case "04" : vBogun = "보험"
                            Case "05" : vBogun = "의급"
                            Case "07" : vBogun = "자보"
                            Case "08" : vBogun = "산재"
                            Case "09" : vBogun = "보험100%"
                            Case Else : vBogun = "일반"
                        End Select


                        ' Val then Format turns 20230415 into 2023-04-15.
                        .Cells(I, .Columns("작성일자").Index).Value = Format(Val(vDate), "0000-00-00")

                        .Cells(I, .Columns("경과기록").Index).Value = "【" & Trim(vMngr2) & "】" & "☞『" & vGubun & "," & vBogun & "』"
                        .Cells(I, .Columns("작성일자").Index, I, .Columns("경과기록").Index).ForeColor = Color.Blue

                        I = I + 1

                        .Cells(I, .Columns("경과기록").Index).Value = vProgress

                        .Cells(I, .Columns("경과기록").Index).HorizontalAlignment = CellHorizontalAlignment.Left
                        .Cells(I, .Columns("경과기록").Index).Font = New Font("돋움", 10)

                        ' The body row height is fitted after the text and font are set, so long
                        ' notes show in full.
                        .Rows(I).Height = .GetPreferredRowHeight(I)
                        I = I + 1

                    Next
                End With

                MyTable = Nothing

            Else '양방
                sprPT.ActiveSheetIndex = 0
                sprPT.Sheets(0).RowCount = 0
                myQuery = " SELECT * FROM ptprogress "
                myQuery &= " WHERE pp_saup = '" & SqlText(JRt.Saup) & "' "
                ' Unlike the progressnote query, this one also filters on the visit's
                ' inpatient/outpatient flag.
                myQuery &= " AND pp_weibgu = '" & SqlText(JRt.Weibgu) & "' "
                myQuery &= " AND pp_chart = '" & SqlText(JRt.Chart) & "' "

                If FirstYmd <> "" Then
                    myQuery = myQuery & " AND pp_ymd >= '" & SqlText(FirstYmd) & "' "
                End If

                myQuery = myQuery & " AND pp_ymd <= '" & SqlText(LastYmd) & "' "

                myQuery &= cls열람.MakeQuery("pp_ymd", Public_Main.mUsrR, JRt.Chart, JRt.Weibgu)

                myQuery = myQuery & " AND pp_dc <> '1' "
                myQuery = myQuery & " ORDER BY pp_ymd DESC, pp_plauto DESC "

                MyTable = My_SELECT(DbConnection, myQuery, WSREC.DBDir)

                If MyTable.Rows.Count = 0 Then
                    MyTable = Nothing
                    Exit Sub
                End If

                With sprPT.Sheets(0)
                    ' This branch uses one row per record; heights are fitted in a second pass
                    ' once all cells are filled.
                    .RowCount = MyTable.Rows.Count
                    For Each MyRow As DataRow In MyTable.Rows

                        .Cells(I, .Columns("작성일자").Index).Value = Format(Val(MyRow("pp_ymd") & ""), "0000-00-00")
                        .Cells(I, .Columns("치료코드").Index).Value = Trim(MyRow("pp_yscode") & "")
                        .Cells(I, .Columns("치료명칭").Index).Value = Trim(MyRow("pp_ysmyung") & "")
                        .Cells(I, .Columns("치료내용").Index).Value = Trim(MyRow("pp_progress") & "")
                        .Cells(I, .Columns("담당자").Index).Value = Trim(MyRow("pp_opername") & "")

                        I = I + 1
                    Next
                    For I = 0 To (.RowCount - 1)
                        .Rows(I).Height = .GetPreferredRowHeight(I)
                    Next
                End With

                MyTable = Nothing
            End If
        Else
            sprPT.Sheets(0).RowCount = 0
            sprPT.Sheets(1).RowCount = 0
        End If

    End Sub

    Private Sub sprHis_Resize(sender As Object, e As EventArgs) Handles sprPT.Resize
        Dim SprAvailableWidth, waerkseto As Integer

        If FormLoadChk = False Then
            Exit Sub
        End If

        ' The free width is the control width minus the row header, scroll bar and fixed columns,
        ' less 5. For example, 800 - 500 - 5 gives 295 for 치료내용. Sheet 1 is sized the same way
        ' with only 작성일자 fixed, and is reached only when sheet 0 had room.
        SprAvailableWidth = sprPT.Width
        waerkseto = 0 '출력불가능영역

        With sprPT.Sheets(0)
            waerkseto = .RowHeader.Columns(0).Width + sprPT.VerticalScrollBar.Size.Width +
                        .Columns("작성일자").Width + .Columns("치료코드").Width + .Columns("치료명칭").Width + .Columns("담당자").Width
            '시작 間隔
            If ((SprAvailableWidth - waerkseto - 5) > 0) Then
                ' 사원명
                .Columns("치료내용").Width = (SprAvailableWidth - waerkseto - 5)

                With sprPT.Sheets(1)
                    waerkseto = .RowHeader.Columns(0).Width + sprPT.VerticalScrollBar.Size.Width + .Columns("작성일자").Width
                    '시작 間隔
                    If ((SprAvailableWidth - waerkseto - 5) > 0) Then
                        ' 사원명
                        .Columns("경과기록").Width = (SprAvailableWidth - waerkseto - 5)

                    End If

                End With
            End If
        End With
    End Sub

    Private Sub sprPT_CellClick(sender As Object, e As CellClickEventArgs) Handles sprPT.CellClick
        With sprPT.Sheets(0)
            ' Ignores header clicks and an empty sheet 0, so Columns and SetActiveCell aren't used
            ' without rows.
            If e.ColumnHeader Or .RowCount = 0 Then
                Exit Sub
            End If

            If e.Button = MouseButtons.Right Then
                If e.Column = .Columns("치료내용").Index Then
                    .SetActiveCell(e.Row, e.Column)
                    ' Sends an Enter keystroke through AutoItX to the focused window, which now
                    ' has the activated cell.
                    AutoIt.AutoItX.Send("{enter}", 0)
                End If

            End If
        End With

    End Sub
End Class
