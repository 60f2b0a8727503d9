' Loads, checks and edits the code rows of this control's spread, which has three sheets: sheet 0
' holds code rows, sheet 1 gets its header from KcData.View, and sheet 2 lists NmsgdisRepository
' records. mSearch reads rows for Public_Main.JR through Jinryo_JsRead, may fall back to an
' earlier date found by prevYmdSeek, and can then switch to tab 2 and fill sheet 2. Cell edits on
' sheet 0 set the shared SkChange flag. The leave events read that flag, normalise the 과 cell and
' call LeaveRow, which passes the row to skLeaveRow to delete a duplicate row. Several branches
' depend on WSREC setup strings.
Imports cspCalculateStructure.clsCalculateStructure
Imports cspModCommon
Imports cspModComSpread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread
Imports MySql.Data.MySqlClient

Partial Public Class frmSkCodes
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Sets com_Mansung to 2 only when at least one sheet 0 row has 만성 equal to "2" and Jr10 trims
    ''' to "0". In every other case, including an empty sheet, the combo keeps its current value.
    ''' </summary>
    Private Sub MansungCheck(ByVal Jr10 As String)

        Dim Res As Integer = 0
        ' Resolves a column index from the given header key. Because the loop calls it for each
        ' row, the lookup is repeated on every row.
        Dim sprSearch = Function(ColHeaderTag As String) Me.SkSpread.Sheets(0).Columns(ColHeaderTag).Index


        With Me.SkSpread.Sheets(0)
            For Row As Integer = 0 To .RowCount - 1
                If Trim(.Cells(Row, sprSearch("만성")).Value) = "2" Then
                    Res = 2
                    Exit For
                End If
            Next
        End With

        If Res = 2 And Trim(Jr10) = "0" Then
            Me.Public_Main.com_Mansung.SelectedValue = Res
        End If
    End Sub


    ''' <summary>
    ''' Builds one key from code, start date and special code, with no separator, and compares it
    ''' with the same key built for each row. It returns True on the first match and False for an
    ''' empty sheet. Dots are stripped only from the row's code, so a caller must pass oskCode
    ''' without dots: "J209" matches a row holding "j20.9", but "J20.9" never matches.
    ''' </summary>
    Private Function skSpreadExist(ByVal oskCode As String, ByVal oSkymd As String, ByVal oSpecialcode As String) As Boolean
        skSpreadExist = False
        Dim sprSearch = Function(ColHeaderTag As String) Me.SkSpread.Sheets(0).Columns(ColHeaderTag).Index

        With Me.SkSpread.Sheets(0)
            For Row As Integer = 0 To .RowCount - 1
                Dim Code As String = Replace(Trim(.Cells(Row, sprSearch("코드")).Value), ".", "")
                ' Uses the cell's display text rather than its value, so removing the dashes gives
                ' the same digit string that callers pass in oSkymd.
                Dim Ymd As String = Replace(.Cells(Row, sprSearch("개시일자")).Text, "-", "")
                Dim spCode As String = Trim(.Cells(Row, sprSearch("특정기호")).Value)

                Dim oSkric As String = UCase(oskCode) & oSkymd & UCase(oSpecialcode)
                Dim sp1SkRic As String = UCase(Code) & Ymd & UCase(spCode)

                If Trim(oSkric) = Trim(sp1SkRic) Then
                    skSpreadExist = True
                    Exit For
                End If
            Next
        End With
    End Function

    ''' <summary>
    ''' Always returns to tab 0 before loading. If the first Jinryo_JsRead for the visit date
    ''' returns False, a retry from an earlier date is allowed only when the right Setup43 flag is
    ''' "Y": character 1 for Weibgu "2" and character 3 for Weibgu "1". The screen name must also
    ''' not be 병동등록.
    ''' </summary>
    Public Sub mSearch(ByVal ymd As String)


        Dim prevYmd As String = ""
        Dim JR As New jrRecord

        JR = Me.Public_Main.JR

        '최초 수진자 데이타가 로드시에는 Index :0 을 해 줍니다.
        Me.tabMain.SelectedTabIndex = 0

        If Jinryo_JsRead(JR.Saup, JR.Weibgu, JR.Chart, JR.Yuhyung, JR.Jinchal, JR.Ymd, "", False, 0) = False Then
            If (Trim(JR.Weibgu) = "2" And UCase(Mid(cspModCommon.modCommon.WSREC.Setup43, 1, 1)) = "Y") Or
                (Trim(JR.Weibgu) = "1" And UCase(Mid(cspModCommon.modCommon.WSREC.Setup43, 3, 1)) = "Y") Then
                If CStr(Me.Public_Main.PGNAME) <> "병동등록" Then
                    ' The Else branch applies only to Weibgu "1", because the condition above
                    ' admits only "1" or "2". Weibgu "2" passes WJ.Mansung and an empty it10,
                    ' while "1" passes it10 and an empty Mansung.
                    If Trim(JR.Weibgu) = "2" Then '외래이 경우 관리코드에서 적용 여부(하지만 진료 구분 코드로 적용되고 있었음)

                        If UCase(cspModCommon.modCommon.WSREC.Setup176) = "Y" Then
                            prevYmd = prevYmdSeek(JR.Saup, JR.Weibgu, JR.Chart, JR.Yuhyung, JR.Ymd, "", Me.Public_Main.HanBang, Me.Public_Main.WJ.Mansung)
                        Else
                            prevYmd = prevYmdSeek(JR.Saup, JR.Weibgu, JR.Chart, JR.Yuhyung, JR.Ymd, "", Me.Public_Main.HanBang, Me.Public_Main.WJ.Mansung)
                        End If

                    Else
                        prevYmd = prevYmdSeek(JR.Saup, JR.Weibgu, JR.Chart, JR.Yuhyung, JR.Ymd, Me.Public_Main.it.it10, Me.Public_Main.HanBang, "")
                    End If
                    ' The retry reads from prevYmd with the current date as the second date and
                    ' True as the flag. No retry happens when prevYmdSeek returns only blanks.
                    If Trim(prevYmd) <> "" Then Jinryo_JsRead(JR.Saup, JR.Weibgu, JR.Chart, JR.Yuhyung, JR.Jinchal, prevYmd, JR.Ymd, True, 0)

                End If
            End If
        End If

        ' Opens the record tab only for Weibgu "2", a non-auto record, Setup129 "0", and existing
        ' records for this Jumin and date. Plain And evaluates every operand, so the repository
        ' lookup always runs.
        If NmsgdisRepository.Exists(JR.Jumin, JR.Ymd) _
            And Trim(JR.Weibgu) = "2" _
            And JR.Auto = False _
            And Trim(cspModCommon.modCommon.WSREC.Setup129) = "0" Then
            Me.tabMain.SelectedTabIndex = 2
            nMsgdisLoad(JR)
        End If

    End Sub

    ''' <summary>
    ''' Sheet 2 is cleared only when Jumin is numeric and Suname is not blank. If that check fails,
    ''' the rows from the previous patient stay on the sheet. If the list is empty, the sheet is
    ''' left with zero rows.
    ''' </summary>
    Private Sub nMsgdisLoad(ByVal JR As jrRecord)
        If IsNumeric(JR.Jumin) = True And Trim(JR.Suname) <> "" Then
            Me.SkSpread.Sheets(2).RowCount = 0
            Dim list As List(Of NmsgdisModel) = NmsgdisRepository.GetList(JR.Jumin)

            If list.Count = 0 Then Exit Sub


            With Me.SkSpread.Sheets(2)
                Dim Row As Integer = -1
                ' Sorts by Symd with the newest first, then by Index, then by Eymd ascending.
                For Each rcode As NmsgdisModel In list.OrderByDescending(Function(s) s.Symd).ThenBy(Function(s) s.Index).ThenBy(Function(s) s.Eymd)
                    Row = Row + 1
                    If Row >= .RowCount Then
                        .RowCount = .RowCount + 100
                    End If

                    .Cells(Row, .Columns("구분").Index).ForeColor = Color.Blue
                    .Cells(Row, .Columns("구분").Index).Value = CsText.GetNmsgDisIndex(rcode.Index, rcode.Specialkiho)
                    ' Val turns the digit string into a number, and the format inserts dashes:
                    ' "12345678" becomes "1234-56-78". Appending "" turns Nothing into an empty
                    ' string before Val.
                    .Cells(Row, .Columns("등록일자").Index).Value = Format(Val(rcode.Symd & ""), "0000-00-00")
                    .Cells(Row, .Columns("종료일자").Index).Value = Format(Val(rcode.Eymd), "0000-00-00")
                    ' This is a string comparison, which orders correctly only for equal-length
                    ' digit strings. An end date on or before the visit date shows red; a later
                    ' end date shows blue.
                    If rcode.Eymd <= Trim(JR.Ymd) Then
                        .Cells(Row, .Columns("종료일자").Index).ForeColor = Color.Red
                    Else
                        .Cells(Row, .Columns("종료일자").Index).ForeColor = Color.Blue
                    End If
                    .Cells(Row, .Columns("특정").Index).Value = rcode.Specialkiho
                    .Cells(Row, .Columns("공상").Index).Value = rcode.Gongsang
                    .Cells(Row, .Columns("등록번호").Index).Value = rcode.Number
                    .Cells(Row, .Columns("상병기호1").Index).Value = rcode.Skcode1
                    .Cells(Row, .Columns("상병기호2").Index).Value = rcode.Skcode2

                Next
                .RowCount = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1

            End With


        End If
    End Sub
    ''' <summary>
    ''' Setting RowCount to 0 first discards existing cell contents. Each sheet then comes back as
    ''' 100 empty rows.
    ''' </summary>
    Public Sub mCancel()
        Me.tabMain.SelectedTabIndex = 0

        For i As Integer = 0 To Me.SkSpread.Sheets.Count - 1
            Me.SkSpread.Sheets(i).RowCount = 0
            Me.SkSpread.Sheets(i).RowCount = 100
        Next

    End Sub

    ''' <summary>
    ''' In batch-order mode, both tabs and six columns of sheet 0 are hidden. The sheet 1 header is
    ''' set in every mode.
    ''' </summary>
    Public Sub Environment_Setting()
        If IsBatchOrder = True Then
            Me.tabiKicho.Visible = False
            Me.tabiNmsg.Visible = False
            With Me.SkSpread.Sheets(0)
                For Each ColHeaderText As String In New String() {"개시일자", "만성", "진", "면허종류", "면허번호", "jrAuto"}
                    .Columns(ColHeaderText).Visible = False
                Next
            End With
        End If
        KcData.View.SetColumnHeader(Me.SkSpread.Sheets(1))

    End Sub

    ''' <summary>
    ''' Compares the licence number on row 0 with the licence of the doctor whose code is in 진. The
    ''' doctor row must have started on or before row 0's start date and must not be stopped by
    ''' then, which means a blank doctor_jungji or one later than the start date. The newest such
    ''' row is used. If no row is found, nothing happens. If the numbers differ, the user may
    ''' overwrite the cell with the stored number.
    ''' </summary>
    Public Sub DocLicenceDifrCheck()
        Dim docLicence As String = ""
        Dim dbLicence As String = ""

        With Me.SkSpread.Sheets(0)
            docLicence = .CellX(0, "면허번호").Value
            Dim Jr2 As String = Replace(.CellX(0, "개시일자").Value, "-", "")
            Dim Jr9 As String = .CellX(0, "진").Value
            ' Each value is passed through MySqlHelper.EscapeString before it is placed inside the
            ' quoted literals. Appending "" turns Nothing into an empty string.
            Dim sqlStr As String = String.Format(" SELECT doctor_meonheo FROM doctor 
             WHERE doctor_ymd <= '{0}' AND 
             (doctor_jungji > '{1}' OR doctor_jungji = '') 
             AND doctor_code = '{2}' ORDER BY doctor_ymd desc ", MySqlHelper.EscapeString(Jr2 & ""), MySqlHelper.EscapeString(Jr2 & ""), MySqlHelper.EscapeString(Jr9 & ""))

            Dim dt As DataTable = modCommon.My_SELECT(cspModCommon.modCommon.DbConnection, sqlStr, cspModCommon.modCommon.WSREC.DBDir)
            If dt.Rows.Count <> 0 Then
                dbLicence = Trim(dt.Rows(0)("doctor_meonheo") & "")

                If dbLicence <> docLicence Then
                    If modCommon.Msg("주상병 면허번호와 입력의사의 면허번호가 일치하지 않습니다." & vbCrLf & vbCrLf & "수정하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.Yes Then
                        .CellX(0, "면허번호").Value = dbLicence
                    End If
                End If
            End If

        End With
    End Sub

    ''' <summary>
    ''' Every edit on sheet 0 first clears SkChange, so the flag reflects only the column of the
    ''' latest edit. Edits on other sheets leave the flag unchanged.
    ''' </summary>
    Private Sub sprCBSk_EditChange(sender As Object, e As EditorNotifyEventArgs) Handles SkSpread.EditChange
        Dim sprSearch = Function(ColHeaderTag As String) Me.SkSpread.Sheets(0).Columns(ColHeaderTag).Index

        If Me.SkSpread.ActiveSheetIndex = 0 Then
            SkChange = False
            With Me.SkSpread.Sheets(0)
                Select Case e.Column
                    Case sprSearch("과"), sprSearch("개시일자"), sprSearch("특정기호")
                        SkChange = True
                End Select

            End With
        End If

    End Sub


    ''' <summary>
    ''' Does nothing when no chart is loaded or another sheet is active.
    ''' </summary>
    Private Sub sprCBSk_LeaveCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.LeaveCellEventArgs) Handles SkSpread.LeaveCell
        Dim tSchedule As String = Format(Me.Public_Main.Schedule, "yyyyMMdd")
        Dim oChart As String = Trim(Me.Public_Main.JR.Chart)

        Dim sprSearch = Function(ColHeaderTag As String) Me.SkSpread.Sheets(0).Columns(ColHeaderTag).Index
        With Me.SkSpread.Sheets(0)

            If oChart = "" Or Me.SkSpread.ActiveSheetIndex <> 0 Then
                Exit Sub
            End If

            Select Case e.Column
                Case sprSearch("과")
                    If SkChange = True Then
                        ' Keeps the first two characters only if they are numeric, padded to two
                        ' digits: "7" becomes "07" and "123" becomes "12", while "ab" clears the
                        ' cell.
                        If IsNumeric(Strings.Left(.Cells(e.Row, sprSearch("과")).Value, 2)) Then
                            .Cells(e.Row, sprSearch("과")).Value = Format(Val(Strings.Left(.Cells(e.Row, sprSearch("과")).Value, 2)), "00")
                        Else
                            .Cells(e.Row, sprSearch("과")).Value = Nothing
                        End If
                        SkChange = False
                    End If

                ' Calls LeaveRow without a row, so the active row is checked. SkChange is not
                ' cleared on this path.
                Case sprSearch("특정기호")
                    If SkChange = True Then
                        If Trim(.Cells(e.Row, sprSearch("코드")).Value) <> "" Then LeaveRow()
                    End If
            End Select

            ' When the cursor moves to another row, the row being left is checked for duplicates.
            ' An edit in 개시일자 is handled only through this path.
            If e.Row <> e.NewRow Then LeaveRow(e.Row)

        End With

    End Sub

    Private Sub sprCBSk_Leave(sender As Object, e As EventArgs) Handles SkSpread.Leave
        Call LeaveRow()
    End Sub

    ''' <summary>
    ''' With the default of -1, the active row is used. A row needs both a code and a start date
    ''' before it is checked. Only the first character of 상 and the first four characters of 특정기호
    ''' take part.
    ''' </summary>
    Private Sub LeaveRow(Optional row As Integer = -1)

        If Me.SkSpread.ActiveSheetIndex = 0 Then
            With Me.SkSpread.Sheets(0)
                If row = -1 Then row = .ActiveRowIndex
                If row = -1 Then Exit Sub
                Dim code As String = UCase(Trim(.Cells(row, .Columns("코드").Index).Value))
                Dim ymd As String = Replace(.Cells(row, .Columns("개시일자").Index).Text, "-", "")

                If code <> "" And ymd <> "" Then
                    Dim oSanghae As String = Strings.Left(Trim(.Cells(row, .Columns("상").Index).Value), 1)
                    Dim oSpecialCode As String = Strings.Left(Trim(.Cells(row, .Columns("특정기호").Index).Value), 4)
                    skLeaveRow(code, row, ymd, oSpecialCode, oSanghae)
                End If

            End With
        End If


    End Sub

    Public Sub RemoveDuplicatedCodes()
        With Me.SkSpread.Sheets(0)
            ' Runs from the bottom up. skLeaveRow deletes the given row or a row below it, so the
            ' rows still to be visited keep their indices.
            For Row As Integer = .RowCount - 1 To 0 Step -1
                LeaveRow(Row)
            Next
        End With
    End Sub


    ''' <summary>
    ''' A row is a duplicate when another non-empty row has the same code, special code, 상 character
    ''' and Val of Etc6. Setup72 "Y" allows duplicates, and the method returns without checking. For
    ''' Weibgu "2", both rows must also share a start date. For Weibgu "1", any match counts. When
    ''' Etc6 is "1", rows with different start dates are skipped whatever the Weibgu.
    ''' </summary>
    Private Sub skLeaveRow(ByVal Code As String, ByVal Row As Integer, ByVal Ymd As String, ByVal spCode As String, ByVal oSanghae As String)
        Dim JR As jrRecord = Me.Public_Main.JR
        Dim JS As jsRecord = Me.GetJsRecord(Row, JR, JR.Auto)
        Dim oSkCode As String = Replace(Code, ".", "")
        ' Val turns an empty Etc6 into 0, so the key ends in "0".
        Dim oSkric As String = oSkCode & spCode & oSanghae & Val(JS.Etc6)

        If Trim(oSkric) = "" Then
            Exit Sub
        End If

        Dim oSearch1 As Boolean = (JR.Weibgu = "2")
        Dim oSearch2 As Boolean = (JR.Weibgu = "1")

        If UCase(Trim(cspModCommon.modCommon.WSREC.Setup72)) = "Y" Then '같은날 중복 입력 가능
            Exit Sub
        End If

        With Me.SkSpread.Sheets(0)
            Dim res As Boolean = False
            Dim nRow As Integer = 0
            Dim NewRow As Integer
            For NewRow = 0 To .GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                Dim JS1 As jsRecord = Me.GetJsRecord(NewRow, JR, JR.Auto)
                Dim islak As Boolean
                Dim ireceDup As Boolean
                Dim checkRow As String

                If JS1.skCode <> "" Then
                    If Row <> NewRow Then
                        checkRow = JS1.skCode & JS1.SpecialCode & JS1.Sanghae & Val(JS1.Etc6)
                        islak = (Trim(oSkric) = Trim(checkRow))
                        If oSkCode = JS1.skCode And islak Then  '코드, 상병기호, 특정, 영문상병기호 가 같은 경우 
                            ireceDup = (JS1.Symd = Ymd)

                            If JS.Etc6 = "1" Then    '영문상병기호 체크
                                If ireceDup = False Then    '개시일자가 다른경우 skip
                                    Continue For
                                End If
                            End If

                            If oSearch1 = True Then
                                If ireceDup = True Then res = True
                            End If

                            If oSearch2 = True Then
                                res = True
                            End If

                            If res Then nRow = NewRow : Exit For
                        End If
                    End If
                End If
            Next

            If res Then
                Code = ""
                ' Deletes the later of the two matching rows. If row 1 duplicates row 3, row 3 is
                ' removed whether the check started from row 1 or from row 3.
                nRow = If(Row <= nRow, nRow, Row)
                .RemoveRows(nRow, 1)
            End If
        End With

    End Sub


End Class
