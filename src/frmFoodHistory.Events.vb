' Handles the events of the food-history grid form. Sheet 0 holds one detail row per besiklist
' record and sheet 1 holds per-name statistics. Toggling a meal or therapy check writes it back to
' besiklist, reloads that row with DisplayRows and rebuilds sheet 1 with MakeSum. The shared
' dataLoading flag is set whenever code changes a check cell itself, so the ButtonClicked event
' that the change raises is ignored. Search, print, Excel export, double-click editing and scroll
' loading share the Symd/Eymd range and the fUsrR user record.
Imports cspModCommon
Imports cspModComSpread
Imports FarPoint.Win.Spread

Partial Public Class frmFoodHistory
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' One besiklist record kept as flat strings, with prev* fields holding earlier values beside
    ''' the current ones and the y*, yup* and ydc* groups kept as separate fields.
    ''' </summary>
    Public Structure blRecord
        Public blAuto As Double ' Auto_increment
        Public prevChk As String ' 아침식사: 0 미처리 1 식사 3 없슴
        Public Chk As String ' 아침식사: 0 미처리 1 식사 3 없슴
        Public Gubun As String ' 0 : 보완식 1: 식이 2: 부식  3: 특식
        Public Name As String ' 명칭
        Public bGubun As String ' 0 : 보완식 1: 식이 2: 부식  3: 특식
        Public bName As String ' 명칭
        Public Calory As String ' 칼로리
        Public inUser As String ' 입력자
        Public caUser As String ' 취소자
        Public Memo As String ' 메모
        Public Cancel As String ' 취소
        Public oTime As String ' 입력시간
        Public Changed As String ' 변경여부
        Public prevGubun As String
        Public prevName As String
        Public prevBGubun As String
        Public prevBName As String
        Public prevCalory As String
        Public prevMemo As String
        Public prevChange As String
        Public yCheck As String
        Public yMemo As String
        Public yUser As String
        Public yDate As String
        Public yupUser As String
        Public yupDate As String
        Public yDc As String
        Public ydcUser As String
        Public ydcDate As String

        ''' <summary>
        ''' A Structure cannot define its own parameterless constructor, so this resets the record
        ''' by hand. blAuto = Nothing becomes 0 for a Double, and the string fields become empty.
        ''' </summary>
        Public Sub Initialize()
            Me.blAuto = Nothing ' Auto_increment
            Me.prevChk = ""
            Me.Chk = "" ' 아침식사: 0 미처리 1 식사 3 없슴
            Me.Gubun = "" ' 0 : 보완식 1: 식이 2: 부식  3: 특식
            Me.Name = "" ' 명칭
            Me.bGubun = "" ' 0 : 보완식 1: 식이 2: 부식  3: 특식
            Me.bName = "" ' 명칭
            Me.Calory = "" ' 칼로리
            Me.inUser = "" ' 입력자
            Me.caUser = "" ' 취소자
            Me.Memo = "" ' 메모
            Me.Cancel = "" ' 취소
            Me.oTime = "" ' 입력시간
            Me.Changed = ""
            Me.prevGubun = ""
            Me.prevName = ""
            Me.prevBGubun = ""
            Me.prevBName = ""
            Me.prevCalory = ""
            Me.prevMemo = ""
            Me.prevChange = ""

            Me.yCheck = ""
            Me.yMemo = ""
            Me.yUser = ""
            Me.yDate = ""

            Me.yupUser = ""
            Me.yupDate = ""

            Me.yDc = ""
            Me.ydcUser = ""
        End Sub

    End Structure

    ''' <summary>
    ''' Validates a toggled check cell, asks for confirmation, saves the new state to besiklist,
    ''' refreshes the row and rebuilds the statistics sheet. Any refused toggle is undone in the
    ''' grid.
    ''' </summary>
    Private Sub sprFoodHistory_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles sprFoodHistory.ButtonClicked
        ' Code below reverts cells with dataLoading set, and the event those reverts raise must
        ' not validate or save again.
        If dataLoading Then Return
        ' The column Tag identifies the check column. A column with no Tag gives Nothing, which
        ' matches none of the five names and returns.
        Dim colName As String = CurrentSheetView.Columns(e.Column).Tag?.ToString()
        Dim isTherapy = colName = "치료C"

        If colName <> "아침C" AndAlso colName <> "점심C" AndAlso
           colName <> "저녁C" AndAlso colName <> "기타C" AndAlso colName <> "치료C" Then
            Return
        End If

        Dim iCol As Long = e.Column

        With sprFoodHistory.Sheets(0)
            ' The hidden blAuto column holds the record key. Val of an empty cell gives 0, so rows
            ' without a saved record are skipped.
            Dim blAuto = Val(CellX(CurrentSheetView, e.Row, "blAuto").Value)

            If blAuto = 0 Then Return

            Dim checked = "0"

            ' The cell already holds its new state when the event fires, so checked is the
            ' requested value. Each revert below writes the opposite of it.
            If .Cells(e.Row, iCol).Value = True Then
                checked = "1"
            End If

            ' The first two characters of the tag name the meal, e.g. "점심C" gives "점심".
            ' ConvertTextToKind turns that into the key used to read gubun and bgubun for that
            ' meal.
            Dim whenKey = Strings.Left(CStr(.Columns(e.Column).Tag), 2)
            Dim blItemTag = CType(.Cells(e.Row, 0).Tag, BesikListModel)
            Dim whenText = ConvertTextToKind(whenKey)
            Dim gub As String
            Dim bGub As String

            ' Only users whose Part is "9" may change history. For example, another user ticks a
            ' box, so checked is "1" and the cell is set back to False.
            If Trim(fUsrR.Part) <> "9" Then
                modCommon.Msg("식이과거내역에서 수정할 권한이 없습니다.!!")

                dataLoading = True

                If Trim(checked) = "1" Then
                    .Cells(e.Row, iCol).Value = False
                Else
                    .Cells(e.Row, iCol).Value = True
                End If

                dataLoading = False

                Return
            End If

            If isTherapy Then
                ' A therapy check is kept only when IsTherapyExists accepts the row's model.
                ' Otherwise the cell is cleared.
                If Not IsTherapyExists(blItemTag) Then
                    dataLoading = True

                    .Cells(e.Row, iCol).Value = False

                    dataLoading = False

                    Return
                End If
            Else
                gub = blItemTag.gubun(whenText)
                bGub = blItemTag.bgubun(whenText)

                ' Ticking a meal that has neither a gubun nor a bgubun for that time is refused.
                ' Unticking passes this test.
                If Trim(checked) = 1 And Trim(gub) = "" And Trim(bGub) = "" Then
                    dataLoading = True

                    .Cells(e.Row, iCol).Value = False

                    dataLoading = False

                    Return
                End If
            End If

            Dim ysucMemo As String = Nothing

            ' Answering No restores the previous state. ysucMemo is handed to MessageOnSave and
            ' later written to bl_ymemo for the therapy column.
            If MessageOnSave(isTherapy, checked, ysucMemo) = Windows.Forms.DialogResult.No Then
                dataLoading = True

                If checked = "1" Then
                    .Cells(e.Row, iCol).Value = False
                Else
                    .Cells(e.Row, iCol).Value = True
                End If

                dataLoading = False

                Return
            End If

            ' Each meal column maps to its own column prefix in besiklist (b, l, d, k). Each sets
            ' its chk value, updating user and a database-side timestamp in yyyyMMddHHmmss form,
            ' which is 14 digits.
            Dim sql = " UPDATE besiklist Set "
            Select Case colName
                Case "아침C"
                    sql &= vbCrLf & " bl_b_chk = '" & checked & "' "
                    sql &= vbCrLf & " ,bl_b_upuser = '" & SqlStr(fUsrR.ID) & "' "
                    sql &= vbCrLf & " ,bl_b_update =DATE_FORMAT(now(),'%Y%m%d%H%i%s')"
                Case "점심C"
                    sql &= vbCrLf & " bl_l_chk = '" & checked & "' "
                    sql &= vbCrLf & " ,bl_l_upuser = '" & SqlStr(fUsrR.ID) & "' "
                    sql &= vbCrLf & " ,bl_l_update = DATE_FORMAT(now(),'%Y%m%d%H%i%s')"
                Case "저녁C"
                    sql &= vbCrLf & " bl_d_chk = '" & checked & "' "
                    sql &= vbCrLf & " ,bl_d_upuser = '" & SqlStr(fUsrR.ID) & "' "
                    sql &= vbCrLf & " ,bl_d_update =DATE_FORMAT(now(),'%Y%m%d%H%i%s')"
                Case "기타C"
                    sql &= vbCrLf & " bl_k_chk = '" & checked & "' "
                    sql &= vbCrLf & " ,bl_k_upuser = '" & SqlStr(fUsrR.ID) & "' "
                    sql &= vbCrLf & " ,bl_k_update =DATE_FORMAT(now(),'%Y%m%d%H%i%s')"
                Case "치료C"
                    sql &= vbCrLf & " bl_ycheck = '" & checked & "' "
                    ' Unchecking therapy stores an empty user, so bl_yuser names a user only while
                    ' the check is on.
                    sql &= vbCrLf & " ,bl_yuser = '" & If(checked = "1", SqlStr(fUsrR.ID), "") & "' "
                    sql &= vbCrLf & " ,bl_ydate = DATE_FORMAT(now(),'%Y%m%d%H%i%s')"
                    sql &= vbCrLf & String.Format(" ,bl_ymemo = '{0}'", SqlStr(ysucMemo))
            End Select

            ' bl_auto is the row key, so exactly the record shown on this grid row is updated.
            sql &= vbCrLf & " WHERE bl_auto = " & blAuto & " "

            DpExecute(modCommon.DbConnection, sql, Nothing, "cs2002")

            ' The log entry uses the same bl_auto condition as the update, so it records the row
            ' just written.
            CsLog.Save(WSREC.DBDir, "besiklist", SaveLogKind.plan, fUsrR.ID, String.Format(
                       "AND bl_auto = {0}", blAuto
                       ))

            ' Reloads the row from the database, so the grid shows what was stored rather than the
            ' clicked state.
            Call DisplayRows(blAuto, e.Row)
        End With

        ' Sheet 1 is derived from sheet 0's check cells and name tags, so it is rebuilt after each
        ' saved change.
        Call MakeSum()

    End Sub

    ''' <summary>
    ''' The selection panel is disabled during the load so another search cannot start. Symd and
    ''' Eymd keep the range as yyyyMMdd strings, which printing reads back later.
    ''' </summary>
    Private Sub cmdFind_Click(sender As Object, e As EventArgs) Handles cmdFind.Click
        panSelect.Enabled = False

        Symd = Format(dtpSymd.Value, "yyyyMMdd")
        Eymd = Format(dtpEymd.Value, "yyyyMMdd")

        Call FoodLoad(False)

        panSelect.Enabled = True
    End Sub


    '배식시간(kt 2701~2704) 보기
    Private Sub cmdTime_Click(sender As Object, e As EventArgs) Handles cmdTime.Click
        ' Shows one line per entry returned by FoodTimeSeek, formatted as the kind's text name, a
        ' colon and its value.
        Msg(String.Join(vbCrLf, FoodTimeSeek().Select(Function(t) $"{ConvertKindToText(t.Key)} : {t.Value}")), MessageBoxButtons.OK, 1, cmdTime.Text)
    End Sub

    Private Sub cmdPrint_Click(sender As Object, e As EventArgs) Handles cmdPrint.Click
        ' Asks before printing, then checks the print right, so a user without aPrint = "1" still
        ' sees the question first.
        If modCommon.Msg("식이과거내역을 출력하시겠습니까?", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then Exit Sub

        Dim pinfo As New PrintInfo
        Dim PMar As New PrintMargin
        Dim headerHeight As String = ""
        Dim headerDesc As String = ""
        Dim topHeader As String = ""
        Dim inDate As String = ""
        Dim PartName As String = ""
        Dim oFont As String = ""
        Dim bFont As String = ""
        Dim nowDate As String = ""

        Dim dateS As Date = StrToDate(Symd)
        Dim dateE As Date = StrToDate(Eymd)
        Dim sheet = sprFoodHistory.ActiveSheetIndex

        If Trim(fUsrR.aPrint) <> "1" Then
            modCommon.Msg(fUsrR.Name & "님은 `인쇄`권한이 없습니다.!!" & vbCrLf & vbCrLf & "권한관리자에게 문의하세요.!!")
            Exit Sub
        End If

        nowDate = Format(Date.Now, "yyyy-MM-dd")
        PartName = Format(dateS, "yyyy년 MM월 dd일") & " ~ " & Format(dateE, "yyyy년 MM월 dd일")

        topHeader = If(sheet = 0, "식이과거내역", "식이과거내역(통계)")
        ' Second header line, combining chart number, patient name, admission date and the
        ' searched period from Symd/Eymd.
        headerHeight = "차트번호 : " & Chart & "     수진자명 : " & Suname & "     입원일자 : " & inDate & "     기간 : " & PartName

        ' Two header fonts, 16pt and 10pt, are defined here and selected in the header text by /f1
        ' and /f2. /l, /c and /r align the parts, and /n breaks the line.
        bFont = "/fn""돋움""/fz""16""/fb1/fi0/fu1/fk0/fs1"
        oFont = "/fn""돋움""/fz""10""/fb1/fi0/fu0/fk0/fs2"

        headerDesc = bFont & "/f1/c" & topHeader & "/n/n"
        topHeader = oFont & "/f2/l출력일자 : " & nowDate & "/c" & headerHeight & "/rPage: /p///pc/n"

        With pinfo
            .PrintType = FarPoint.Win.Spread.PrintType.All '전체출력
            .Orientation = PrintOrientation.Landscape
            .ShowRowHeader = PrintHeader.Hide
            .UseSmartPrint = True
            .ShowGrid = True
            .ShowShadows = False
            .Header = headerDesc & topHeader
            .Margin = PMar
            .Centering = Centering.Horizontal
        End With

        With PMar
            .Left = 10
            .Right = 10
            .Top = 10
            .Bottom = 20
        End With

        ' The scale rule lets the print shrink from full size down to 0.3 in 0.001 steps so a
        ' sheet fits one page wide. The 1000 pages tall leaves height practically unlimited.
        pinfo.SmartPrintRules.Add(New FarPoint.Win.Spread.ScaleRule(ResetOption.All, 1, 0.3, 0.001))
        pinfo.SmartPrintPagesWide = 1
        pinfo.SmartPrintPagesTall = 1000

        pinfo.UseSmartPrint = True

        ' Prints the active sheet, either the detail list (0) or statistics (1). The title was
        ' chosen from the same index.
        sprFoodHistory.Sheets(sheet).PrintInfo = pinfo

        sprFoodHistory.PrintSheet(sheet)

    End Sub

    Private Sub cmdExcel_Click(sender As Object, e As EventArgs) Handles cmdExcel.Click
        Call SaveExcel("식이과거내역", sprFoodHistory, True)
    End Sub

    ''' <summary>
    ''' A single shared bold font is reused for every total row instead of creating one per cell.
    ''' </summary>
    Private Shared ReadOnly sumRowFont As New Font("굴림", 10, System.Drawing.FontStyle.Bold)

    ''' <summary>
    ''' Flattens sheet 0 into a table with four rows per grid row, one per meal, holding the check
    ''' state and the 식이 and 보호자 tags. Sheet 1 then gets one row per distinct non-empty name plus a
    ''' final "계" total row, with processed and unprocessed counts per meal and overall.
    ''' </summary>
    Private Sub MakeSum()
        sprFoodHistory.Sheets(1).RowCount = 0

        Dim pivotTable = New DataTable()

        Dim allNames = New List(Of String)()

        pivotTable.Columns.Add("When", GetType(String))
        pivotTable.Columns.Add("Chk", GetType(String))
        pivotTable.Columns.Add("식이", GetType(String))
        pivotTable.Columns.Add("보호자", GetType(String))

        Dim whenes = New String() {"아침", "점심", "저녁", "기타"}
        Dim chks = New String() {"아침C", "점심C", "저녁C", "기타C"}
        Dim best = New String() {"아침식이", "점심식이", "저녁식이", "기타식이"}
        Dim persons = New String() {"아침보호자", "점심보호자", "저녁보호자", "기타보호자"}

        With sprFoodHistory.Sheets(0)
            Dim max = .GetLastNonEmptyRow(NonEmptyItemFlag.Data)

            For row = 0 To max
                For i = 0 To 3
                    Dim whenText = whenes(i)
                    Dim boolText = .Cells(row, .Columns(chks(i)).Index).Value
                    ' An empty check cell gives Nothing, which CBool turns into False, so it
                    ' counts as "0" (미처리).
                    Dim chk = If(CBool(boolText), "1", "0")
                    ' Names come from the cell Tags, not the displayed text. Empty tags still
                    ' produce a pivot row but are kept out of allNames.
                    Dim values = {
                        Trim(CStr(.Cells(row, .Columns(best(i)).Index).Tag)),
                        Trim(CStr(.Cells(row, .Columns(persons(i)).Index).Tag))
                    }

                    For Each v In values
                        If v <> "" Then
                            If Not allNames.Contains(v) Then
                                allNames.Add(v)
                            End If
                        End If
                    Next

                    Dim brow As DataRow = pivotTable.NewRow()

                    brow("When") = whenText
                    brow("Chk") = chk
                    brow("식이") = values(0)
                    brow("보호자") = values(1)

                    pivotTable.Rows.Add(brow)
                Next
            Next
        End With

        If allNames.Count > 0 Then
            With sprFoodHistory.Sheets(1)
                ' One row per name plus one. Index allNames.Count is the total row handled in the
                ' loop below.
                sprFoodHistory.Sheets(1).RowCount = allNames.Count + 1

                For row = 0 To allNames.Count Step +1

                    Dim time1 = 0
                    Dim time1NotDone = 0
                    Dim time2 = 0
                    Dim time2NotDone = 0

                    ' A local lambda shadowing ToString shows zero as a blank cell, e.g. 0 gives
                    ' "" and 3 gives "3".
                    Dim ToString = Function(Count As Integer) CStr(If(Count = 0, "", Count))

                    ' j picks the meal and k the state: 0 is "미처리" and 1 is "처리", matching the Chk
                    ' values "0" and "1". The target column name is built from meal, person and
                    ' state, e.g. "점심보호자처리".
                    For j = 0 To 3
                        For k = 0 To 1
                            Dim persons2 = {"식이", "보호자"}

                            For a = 0 To persons2.Length - 1
                                Dim person As String = persons2(a)
                                Dim whenText = whenes(j)
                                Dim doneText = If(k = 0, "미처리", "처리")
                                Dim whoText = ""
                                Dim sel As DataRow()

                                If row = allNames.Count Then
                                    whoText = "계"
                                    ' The total row counts every non-empty name. A name row
                                    ' matches its own name, with single quotes doubled so the
                                    ' DataTable filter stays valid.
                                    sel = pivotTable.Select("When = '" & whenText & "' AND Chk = '" & CStr(k) & "' AND " & person & " <> '' ")
                                Else
                                    whoText = allNames(row)
                                    sel = pivotTable.Select("When = '" & whenText & "' AND Chk = '" & CStr(k) & "' AND " & person & " = '" & allNames(row).Replace("'", "''") & "' ")
                                End If

                                ' Counts also accumulate across all four meals. For example, a
                                ' name with 식이 processed once at breakfast and twice at dinner
                                ' gets 3 in 합계식이처리.
                                Dim cnt = sel.Length
                                If person = "식이" Then
                                    If doneText = "처리" Then time1 += cnt
                                    If doneText = "미처리" Then time1NotDone += cnt
                                End If
                                If person = "보호자" Then
                                    If doneText = "처리" Then time2 += cnt
                                    If doneText = "미처리" Then time2NotDone += cnt
                                End If

                                .Cells(row, .Columns("명칭").Index).Value = whoText
                                .Cells(row, .Columns(whenText & person & doneText).Index).Value = ToString(cnt)

                                ' Marks the total row with the bold font and a grey background.
                                If row = allNames.Count Then
                                    .Cells(row, 0, row, .ColumnCount - 1).Font = sumRowFont
                                    .Cells(row, 0, row, .ColumnCount - 1).BackColor = Color.LightGray
                                End If
                            Next
                        Next

                        .Cells(row, .Columns("합계식이처리").Index).Value = ToString(time1)
                        .Cells(row, .Columns("합계식이미처리").Index).Value = ToString(time1NotDone)
                        .Cells(row, .Columns("합계보호자처리").Index).Value = ToString(time2)
                        .Cells(row, .Columns("합계보호자미처리").Index).Value = ToString(time2NotDone)
                    Next
                Next
            End With
        End If
    End Sub

    ''' <summary>
    ''' Part "9" users can double-click a detail row to open the frmFoodChange form from
    ''' ComPublic.dll for that record. The row is reloaded after the dialog closes.
    ''' </summary>
    Private Sub sprFoodHistory_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprFoodHistory.CellDoubleClick
        If fUsrR.Part <> "9" Then Return

        If Not e.ColumnHeader AndAlso sprFoodHistory.ActiveSheetIndex = 0 Then
            With sprFoodHistory.Sheets(0)
                Dim blAuto As Long = CLng(Val(.Cells(e.Row, .Columns("blAuto").Index).Value))
                If blAuto > 0 Then
                    Dim f As Form = modCommon.DllRef("ComPublic.dll", "frmFoodChange", fUsrR, blAuto)
                    f.ShowDialog()
                    f.Dispose()
                    Call DisplayRows(blAuto, e.Row)
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Reads the single record for blAuto and builds a BesikCodeData.Display for that record's
    ''' date. It repaints the given grid row in place. If the record is not found, the row is left
    ''' as it is.
    ''' </summary>
    Private Sub DisplayRows(blAuto As Long, row As Integer)
        Dim model = BesikListData.GetModel("*", String.Format(
            "AND bl_auto = {0}", blAuto
        ))

        If model.hasData Then
            Dim display = New BesikCodeData.Display(model.ymd)

            Call SetSpreadFoodListFromModel(display, model, row)
        End If
    End Sub

    ''' <summary>
    ''' Scrolling until the viewport's bottom row reaches the last row calls FoodLoad(True). A sheet
    ''' with no rows is skipped.
    ''' </summary>
    Private Sub sprFoodHistory_TopChange(sender As Object, e As TopChangeEventArgs) Handles sprFoodHistory.TopChange
        Dim sheet As SheetView = sprFoodHistory.ActiveSheet

        If sheet.RowCount = 0 Then Return

        Dim bottomRow = sprFoodHistory.GetViewportBottomRow(0)

        If bottomRow >= sheet.RowCount - 1 Then
            Call FoodLoad(True)
        End If
    End Sub

    Private Sub chkDispCode_CheckedChanged(sender As Object, e As EventArgs) Handles chkDispCode.CheckedChanged
        ' Re-applies which code columns are visible to match the checkbox.
        Call VisibleCodesInSpread()
    End Sub

    Private Sub sprFoodHistory_CellClick(sender As Object, e As CellClickEventArgs) Handles sprFoodHistory.CellClick
    End Sub
End Class
