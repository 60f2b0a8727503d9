' Fills and colours the patient list sheets of the form's spreadsheet, one row per admission
' record, and builds the lookups that support them. EMRByEnty_PList loads the ward list for a
' date, clinic, station and ward, writes each model into a row of the "LIST" sheet, and then
' layers status colours over that row. ListSheetDisplay writes a single record into any named
' sheet, deriving hospital-day and post-operative-day counts and delegating pickup/acting cells to
' PickupActingRowWriter. The remaining helpers turn code values into display names, build
' name-to-colour and doctor-code-to-name dictionaries from database rows, and render a coloured
' comma list as RTF.
Imports cspModCommon
Imports cspModComSpread

Partial Public Class JdIbForm
    Inherits UserControl
    Implements IByEntrySettingsObserver
    Implements IPatientListView


    ''' <summary>
    ''' Writes one record into row Row of the named sheet, locating every cell by column name, so
    ''' the sheet must contain each column used here. dTpo may be Nothing, in which case the surgery
    ''' columns are left alone.
    ''' </summary>
    Private Sub ListSheetDisplay(ByVal jdR As JdIbRecord, ByVal Row As Integer, ByVal dTpo As DataTable, ByVal sheetName As String)
        With Me
            ' These three sheets pass True as the second argument to bsCodeSeek, which changes how
            ' the room code is rendered for them.
            Dim bPrint As Boolean = sheetName = "LIST" OrElse sheetName = "퇴원예정환자" OrElse sheetName = "퇴원완료환자"
            ' The writer is given the record, the row and the sheet now, but it only runs for the
            ' two sheets handled in the closing Select.
            Dim pickupContext As New PickupActingRowContext()
            pickupContext.Record = jdR
            pickupContext.RowIndex = Row
            Dim pickupWriter As New PickupActingRowWriter()
            pickupWriter.Context = pickupContext
            pickupWriter.Sheet = .sprList.Sheets(sheetName)
            With .sprList.Sheets(sheetName)
                .Cells(Row, .Columns("차트번호").Index).Tag = jdR
                .Cells(Row, .Columns("보").Index).Value = IIf(jdR.Boryu = "1", True, False)
                .Cells(Row, .Columns("병실").Index).Value = bsCodeSeek(jdR.BsCode, bPrint)
                .Cells(Row, .Columns("수진자명").Index).Value = jdR.Suname
                .Cells(Row, .Columns("유형").Index).Value = CodeMyungSeek("유형", jdR.Yuhyung, False, "", False)
                .Cells(Row, .Columns("성별").Index).Value = jdR.Sex
                .Cells(Row, .Columns("나이").Index).Value = GetAgeText2(jdR)
                ' AgeByDays Forml Add
                .CellX(Row, "숫자나이").Value = AgeByDays(jdR.Ymd, jdR.BirthDay)
                .Columns("숫자나이").Visible = False
                ' Val then Format turns yyyyMMdd digits into yyyy-MM-dd so IsDate can check them.
                ' A blank or malformed admission date fails that check, and the date, time and HD
                ' cells are skipped.
                Dim tInDay As String = Format(Val(jdR.Ibymd), "0000-00-00")
                If IsDate(tInDay) Then
                    .Cells(Row, .Columns("입원일자").Index).Value = tInDay
                    .Cells(Row, .Columns("입원시간").Index).Value = sFormat(jdR.ibTime, "00:00")
                    Dim tTeDay As String = Format(Val(jdR.Teymd), "0000-00-00")
                    Dim dr As TimeSpan
                    ' HD counts both ends: a discharge on the admission day gives 0 days + 1 = 1,
                    ' and a discharge three days later gives 4. With no valid discharge date the
                    ' count runs to the current moment, and TimeSpan.Days drops the partial day.
                    If IsDate(tTeDay) Then
                        dr = CDate(tTeDay) - CDate(tInDay)
                    Else
                        dr = Date.Now - CDate(tInDay)
                    End If
                    .Cells(Row, .Columns("HD").Index).Value = dr.Days + 1
                End If


                Select Case True
                    Case IsNothing(dTpo)
                    Case Else

                        ' Takes the newest row for this chart and admission whose po_ymd is not
                        ' later than the record's date, so the surgery date comes from the latest
                        ' entry up to that day.
                        Dim ods As DataRow() =
                            dTpo.Select(String.Format("po_chart = '{0}' AND po_ibymd = '{1}' AND po_ymd <= '{2}'",
                                                      jdR.Chart, jdR.Ibymd, jdR.Ymd), "po_ymd DESC")
                        If ods.Length > 0 Then
                            Dim inDay As Date = getDate(Trim(ods(0)("po_susulymd") & ""), Date.MinValue)
                            ' getDate falls back to Date.MinValue, which equals Nothing for a
                            ' Date, so a missing or unparsable surgery date leaves both cells
                            ' empty.
                            If inDay <> Nothing Then
                                .Cells(Row, .Columns("수술일자").Index).Value = inDay.ToString("yyyy-MM-dd")
                                ' POD is the whole days from surgery to the record's date: surgery
                                ' on that same day gives 0.
                                .Cells(Row, .Columns("POD").Index).Value = (getDate(jdR.Ymd, Date.MinValue) - inDay).Days
                            End If
                        End If
                End Select


                .Cells(Row, .Columns("진료실").Index).Value = jdR.JinchalMyung

                DisplaySpecialInfoOnCell(Me.sprList.Sheets(sheetName), Row, jdR)

                .Cells(Row, .Columns("타").Index).Value = IIf(jdR.TaOrder = "1", True, False)
                .Cells(Row, .Columns("ADL").Index).Value = jdR.ADL


                .Cells(Row, .Columns("등급").Index).Value = jdR.LtcGrade

                ' Known codes show their mapped text, and any other code is shown as it is.
                If DicGongsang.Keys.Contains(jdR.Gongsang) Then
                    .Cells(Row, .Columns("공상").Index).Value = DicGongsang(jdR.Gongsang)
                Else
                    .Cells(Row, .Columns("공상").Index).Value = jdR.Gongsang
                End If


                .Cells(Row, .Columns("Consult").Index).Value = ConsultNameSeek(jdR.ConGubun)
                .Cells(Row, .Columns("차트번호").Index).Value = jdR.Chart
                .Cells(Row, .Columns("퇴원일자").Index).Value = jdR.Teymd
                .Cells(Row, .Columns("사업").Index).Value = jdR.Saup
                If jdR.JrAddOrder = "1" Then .Cells(Row, .Columns("추가").Index).Value = True
                ' The flag array depends on the record's Hanbang setting. Indices 1 to 5, 7 and 8
                ' each tick one column, and index 6 is not read. Cells are only set to True here
                ' and are never reset to False.
                If jdR.Hanbang = False Then
                    If jdR.JrEtc22ArrY(1) = "1" Then .Cells(Row, .Columns("경과").Index).Value = True
                    If jdR.JrEtc22ArrY(2) = "1" Then .Cells(Row, .Columns("지시").Index).Value = True
                    If jdR.JrEtc22ArrY(3) = "1" Then .Cells(Row, .Columns("PRN").Index).Value = True
                    If jdR.JrEtc22ArrY(4) = "1" Then .Cells(Row, .Columns("인슐린").Index).Value = True
                    If jdR.JrEtc22ArrY(5) = "1" Then .Cells(Row, .Columns("Self").Index).Value = True
                    If jdR.JrEtc22ArrY(7) = "1" Then .Cells(Row, .Columns("DC").Index).Value = True
                    If jdR.JrEtc22ArrY(8) = "1" Then .Cells(Row, .Columns("변경").Index).Value = True
                Else
                    If jdR.JrEtc22ArrH(1) = "1" Then .Cells(Row, .Columns("경과").Index).Value = True
                    If jdR.JrEtc22ArrH(2) = "1" Then .Cells(Row, .Columns("지시").Index).Value = True
                    If jdR.JrEtc22ArrH(3) = "1" Then .Cells(Row, .Columns("PRN").Index).Value = True
                    If jdR.JrEtc22ArrH(4) = "1" Then .Cells(Row, .Columns("인슐린").Index).Value = True
                    If jdR.JrEtc22ArrH(5) = "1" Then .Cells(Row, .Columns("Self").Index).Value = True
                    If jdR.JrEtc22ArrH(7) = "1" Then .Cells(Row, .Columns("DC").Index).Value = True
                    If jdR.JrEtc22ArrH(8) = "1" Then .Cells(Row, .Columns("변경").Index).Value = True
                End If

                .Cells(Row, .Columns("보훈").Index).Value = jdR.Bohun


                ' "LIST" and "퇴원예정환자" both refresh the pickup/acting cells through the writer, and
                ' the second also fills the planned discharge date and time. Every other sheet
                ' fills only the "과세" column instead.
                Select Case sheetName
                    Case "LIST"
                        pickupWriter.UpdatePickupActing()
                    Case "퇴원예정환자"
                        pickupWriter.UpdatePickupActing()
                        .Cells(Row, .Columns("퇴원예정일").Index).Value = sFormat(jdR.jsdYmd, "0000-00-00")
                        .Cells(Row, .Columns("퇴원예정시간").Index).Value = sFormat(jdR.jsdTime, "00:00")
                    Case Else
                        .Cells(Row, .Columns("과세").Index).Value = jdR.Kwase
                End Select
            End With
        End With
    End Sub


    ''' <summary>
    ''' Rebuilds the "LIST" sheet for one date. Rows are cleared first, so an empty result leaves an
    ''' empty sheet and returns before SuspendLayout, which keeps the suspend and resume calls
    ''' paired. The last colour assigned to a cell wins, so the order of the colouring steps below
    ''' matters.
    ''' </summary>
    Public Sub EMRByEnty_PList(Ymd As String,
                               tJinchal As String,
                               station As String,
                               ward As String)

        With Me
            Dim sv As FarPoint.Win.Spread.SheetView = .sprList.Sheets("LIST")

            Dim sTabName As String = .Public_Main.sTab_Main.SelectedTab.Text

            Dim jdibRepo As New JdIbRepository(.CurrentUser, Ymd, tJinchal, Public_Main.Hanbang, PgName)

            ' The boolean argument is True only when the main form's selected tab is "전체내역".
            Dim GetModels As List(Of JdIbModel) = jdibRepo.GetModelsOf병동리스트(
                ._saupRecords, sTabName = "전체내역", station, ward)

            sv.RowCount = 0
            If GetModels.Count = 0 Then Exit Sub
            .sprList.SuspendLayout()

            Dim ColumnDict = GetColumnDict(sv)

            With sv
                Dim iRow As Integer = -1

                For Each GetModel As JdIbModel In GetModels
                    iRow += 1
                    ' Rows are added in blocks of 100 as needed, and the unused rows are trimmed
                    ' after the loop.
                    If .RowCount <= iRow Then .RowCount += 100

                    'P A 계약 병실 유형
                    ListSheetDisplay(GetModel, iRow, sv.SheetName, ColumnDict)
                    Select Case GetModel.Pickup
                        Case "1"
                            ' RTSP 신규환자 OR 담당환자 변경 : 주황
                            .Cells(iRow, ColumnDict("P")).BackColor = Color.FromArgb(253, 191, 130)
                            ' For pickup "1", the room cell is also coloured when setting 206 is
                            ' "Y" or NonYn is set. For pickup "2", only setting 206 counts.
                            If UCase(modCommon.WSREC.Setup206) = "Y" Or WSREC.NonYn Then
                                .Cells(iRow, ColumnDict("병실")).BackColor = Color.FromArgb(253, 191, 130)
                            End If

                        Case "2"
                            '요주의 환자 빨강
                            .Cells(iRow, ColumnDict("P")).BackColor = Color.FromArgb(255, 128, 128)
                            If UCase(modCommon.WSREC.Setup206) = "Y" Then
                                .Cells(iRow, ColumnDict("병실")).BackColor = Color.FromArgb(255, 128, 128)
                            End If
                    End Select
                    ' Acting colours are applied only to rows that have a pickup status of "1" or
                    ' "2".
                    Select Case GetModel.Pickup
                        Case "1", "2"
                            Select Case GetModel.Acting
                                Case "1"
                                    '간호행위 시행여부 - 안된상태
                                    .Cells(iRow, ColumnDict("A")).BackColor = Color.FromArgb(253, 191, 130)
                                Case "2"
                                    '간호행위 시행여부 - 된상태
                                    .Cells(iRow, ColumnDict("A")).BackColor = Color.FromArgb(255, 128, 128)
                            End Select
                    End Select

                    ' Columns 1 through 6 are shaded when the record was admitted on Ymd, or
                    ' discharged on Ymd. When both dates match, the admission colour is the one
                    ' used.
                    Select Case True
                        Case GetModel.AdmissionDate = Trim(Ymd)
                            .Cells(iRow, 1, iRow, 7 - 1).BackColor = Color.FromArgb(138, 212, 155)
                        Case GetModel.Teymd = Trim(Ymd)
                            .Cells(iRow, 1, iRow, 7 - 1).BackColor = Color.FromArgb(222, 201, 148)
                    End Select

                    Select Case GetModel.Jabo
                        Case "1", "2", "3"
                            .Cells(iRow, ColumnDict("수진자명"), iRow, ColumnDict("유형")).BackColor = Color.FromArgb(253, 129, 253)
                        Case "4"
                            .Cells(iRow, ColumnDict("수진자명"), iRow, ColumnDict("유형")).BackColor = Color.FromArgb(252, 194, 252)
                    End Select

                    ' Rows with a non-zero JrAuto or an outside order get blue text from the room
                    ' column through the clinic column.
                    Select Case True
                        Case GetModel.JrAuto <> 0 Or GetModel.TaOrder = "1"
                            .Cells(iRow, ColumnDict("병실"), iRow, ColumnDict("진료실")).ForeColor = Color.Blue
                    End Select

                    ' Consult code "4" gets the lighter shade, and any other non-empty code gets
                    ' the stronger one.
                    If GetModel.ConGubun <> "" Then
                        Select Case GetModel.ConGubun
                            Case "4"
                                .Cells(iRow, ColumnDict("보")).BackColor = Color.FromArgb(252, 194, 252)
                            Case Else
                                .Cells(iRow, ColumnDict("보")).BackColor = Color.FromArgb(253, 129, 253)
                        End Select
                    End If
                    SetInOrderDayColor(sv, iRow, GetModel, Ymd)

                    If GetModel.JrAddOrder = "1" Then
                        .Rows(iRow).BackColor = Color.Yellow
                    End If

                    ' This runs last in the loop, so a completed consult recolours the clinic text
                    ' after the earlier blue.
                    SetColorOfConsult(sv, iRow, GetModel.Consult)
                Next
                ' Trims the rows added in blocks of 100 down to the last row holding data.
                .RowCount = .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data) + 1
            End With

            ' Only these record tabs trigger the extra colouring step based on Ymd.
            Select Case sTabName
                Case "간호기록", "간호기록지", "Vital Sign",
                        "간호및처치", "임상관찰", "투약주사기록지",
                        "한방투약기록지", "I/O Sheet", "인슐린"
                    SetColor_BsDataExists(Ymd)
            End Select
            StayOverListLoad()

            .sprList.ResumeLayout()
        End With
    End Sub

    ''' <summary>
    ''' An empty consult value leaves the clinic cell's text colour unchanged.
    ''' </summary>
    Private Sub SetColorOfConsult(sv As FarPoint.Win.Spread.SheetView, row As Integer, consult As String)
        If Not consult = "" Then
            sv.Cells(row, sv.Columns("진료실").Index).ForeColor = BaseListR.기타.Consult완료색상
        End If
    End Sub

    ''' <summary>
    ''' Maps consult codes "1", "2", "4" and "9" to display names. Any other code, including an
    ''' empty one, yields an empty string.
    ''' </summary>
    Private Function ConsultNameSeek(ByVal Gubun As String)
        Select Case Gubun
            Case "1" : Return "타유형협진"
            Case "2" : Return "정신과협진"
            Case "4" : Return "양한방협진"
            Case "9" : Return "일반협진"
            Case Else : Return ""
        End Select
    End Function


    ''' <summary>
    ''' Builds a name-to-colour map from kt rows whose codes fall strictly between '6200' and '6300'
    ''' as strings. Each colour is parsed from the kt_username text by ColorFromArgb_Str.
    ''' Dictionary.Add throws if two trimmed names are the same.
    ''' </summary>
    Private Function Kt_WereDicSetting() As Dictionary(Of String, System.Drawing.Color)
        Kt_WereDicSetting = New Dictionary(Of String, System.Drawing.Color)

        Dim dt As DataTable

        Dim sql As String = " SELECT kt_myung, kt_username FROM kt "
        sql += " WHERE kt_code > '6200' "
        sql += " AND kt_code < '6300' "
        sql += " GROUP BY kt_myung "
        sql += " ORDER BY kt_code "

        dt = My_SELECT(DbConnection, sql, WSREC.DBDir)


        If dt.Rows.Count > 0 Then


            For Each dr As DataRow In dt.Rows
                Kt_WereDicSetting.Add(Trim(dr("kt_myung") & ""), ColorFromArgb_Str(Trim(dr("kt_username") & "")))
            Next

        End If

        dt.Dispose() : dt = Nothing

    End Function

    ''' <summary>
    ''' Joins the names with commas in a RichTextBox, colours each name found in DicKt, and returns
    ''' the RTF. An empty list returns an empty string.
    ''' </summary>
    Private Function Wj_WereRTF(ByVal ListwBunru As List(Of String),
                                ByVal DicKt As Dictionary(Of String, System.Drawing.Color)) As String
        Wj_WereRTF = ""

        Dim tInt As Integer = 0

        If ListwBunru.Count > 0 Then
            tInt = 0

            Dim TextBox1 As New System.Windows.Forms.RichTextBox

            TextBox1.Text = Join(ListwBunru.ToArray, ",")
            For Each strWere In ListwBunru
                If DicKt.Keys.Contains(strWere) Then
                    TextBox1.SelectionStart = tInt
                    TextBox1.SelectionLength = Len(strWere)
                    TextBox1.SelectionColor = DicKt(strWere)
                End If
                ' Each step skips the name plus its comma. For the names "AB" and "CDE", the text
                ' is "AB,CDE", and the selections are offset 0 with length 2, then offset 3 with
                ' length 3.
                tInt += Len(strWere) + 1
            Next
            Wj_WereRTF = TextBox1.Rtf

            TextBox1.Dispose() : TextBox1 = Nothing
        End If

    End Function

    ''' <summary>
    ''' Maps each doctor code to a name for doctors active on Ymd. A doctor counts as active when
    ''' the start date is on or before Ymd, and either no stop date is set or the stop date is on or
    ''' after Ymd. A null Ymd is treated as empty, and it is escaped before it goes into the SQL
    ''' text.
    ''' </summary>
    Private Function DoctorDicSetting(ByVal Ymd As String) As Dictionary(Of String, String)

        DoctorDicSetting = New Dictionary(Of String, String)

        Dim dt As DataTable

        Dim safeYmd As String = MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(Ymd, ""))

        Dim sql As String = " SELECT doctor_code, doctor_myung  FROM doctor "
        sql += " WHERE (( doctor_jungji = '' AND doctor_ymd <= '" & safeYmd & "' ) "
        sql += " OR ( doctor_jungji <> '' AND doctor_ymd <= '" & safeYmd & "' AND doctor_jungji >= '" & safeYmd & "' )) "
        ' Grouping yields one row per doctor code, so Add is not given the same raw code twice.
        sql += " GROUP BY doctor_code "
        sql += " ORDER BY doctor_code ASC, doctor_ymd DESC "

        dt = My_SELECT(DbConnection, sql, WSREC.DBDir)


        If dt.Rows.Count > 0 Then


            For Each dr As DataRow In dt.Rows
                DoctorDicSetting.Add(Trim(dr("doctor_code") & ""),
                                     Trim(dr("doctor_myung") & ""))

            Next

        End If


    End Function

    ''' <summary>
    ''' Returns an empty string when the code is blank or is not in the dictionary.
    ''' </summary>
    Private Function DocName(ByVal DicDoc As Dictionary(Of String, String), ByVal Jinchal As String)
        If Not Jinchal = "" Then
            If DicDoc.Keys.Contains(Jinchal) Then
                Return DicDoc(Jinchal)
            End If
        End If
        Return ""
    End Function

End Class
