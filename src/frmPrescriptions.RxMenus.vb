' Handles the context-menu actions on the "진료내역" sheet of the prescription spread. Most handlers
' read the active row or the block-selected rows, prompt for or validate a value, and write it
' back into a column found by its tag name. Several actions go through UpdateToPrescription, which
' runs a per-row lambda only on rows whose jyRecord has a code and then calls LeaveRow once so
' that CurrentRecord takes in the edits. Other handlers open dialogs (the consultation form, the
' repeat DLL, the name-entry form, InputBox) and copy what they return into cells. Row_JyRead
' reloads one row from the monthly table by jy_auto, then either removes the row or redraws it.
Imports ComPublic.GetInsuranceTypeModule
Imports cspAI.Models
Imports cspAI.Service
Imports cspCalculateStructure.clsCalculateStructure
Imports cspCalculateStructure.clsCalculateStructure.edtRecord
Imports cspCalculateStructure.clsCalculateStructure.ittRecord
Imports cspCalculateStructure.clsCalculateStructure.jrRecord
Imports cspCalculateStructure.clsCalculateStructure.jyRecord
Imports cspCalculateStructure.clsCalculateStructure.kibonRecord
Imports cspCalculateStructure.clsCalculateStructure.yakgsRecord
Imports cspModCommon
Imports cspModCommon.modCommon
Imports cspModCommon.modCommon.XXXXParseType
Imports cspModComSpread.modComSpread
Imports cspModels.Info
Imports cspVarSetup.clsVarSetup
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports Microsoft.VisualBasic.FileIO.FileSystem

Partial Public Class frmPrescriptions
    Inherits UserControl
    Implements IByEntrySettingsObserver
    Implements IHCheop


    Private Sub 처방참고사항입력_Click(sender As Object, e As EventArgs) Handles 처방참고사항입력.Click
        With PrescriptionSpread.Sheets("진료내역")

            ' Col is a lambda that turns a column tag into its index, so the reads below don't
            ' repeat .Columns(tag).Index.
            Dim Col As ColumnIndexLookup(Of String, Integer) = Function(tag As String) .Columns(tag).Index
            Dim ROW As Integer = .ActiveRowIndex
            Dim Yscode As String = Trim(.Cells(ROW, Col("코드")).Value)
            ' A row with no code is an empty line, so there is nothing to annotate.
            If Yscode = "" Then Exit Sub

            Dim ysmyung As String = Trim(.Cells(ROW, Col("명칭")).Value)
            Dim dUP As Integer = NumericV(.Cells(ROW, Col("Dup")), 0)
            Dim Chamgo As String = Trim(.Cells(ROW, Col("참고분류")).Value)
            Dim jIOL As Integer = NumericV(.Cells(ROW, Col("순번")), 0)

            ' The consultation form is switched to its second tab before its fields are filled.
            ' txt_JyDup receives the 순번 column value.
            With Me.frmConsultation
                .tab_Main.SelectedTabIndex = 1 '투약지시
                .Tab_Display(1)

                CType(.txt_Yscode, TextBox).Text = Yscode
                CType(.txt_JyDup, TextBox).Text = jIOL
                CType(.txt_Ysmyung, TextBox).Text = ysmyung
                ' The category is selected only when the cell has one, so an empty 참고분류 leaves the
                ' combo's current selection as it is.
                If Chamgo <> "" Then CType(.com_Chamgo, ListControl).SelectedValue = Chamgo

                .Visible = True
            End With
        End With
    End Sub

    Private Sub 처방의뢰일자변경_Click(sender As Object, e As EventArgs) Handles 처방의뢰일자변경.Click
        With PrescriptionSpread.Sheets("진료내역")
            Dim UYMD As String = Trim(.Cells(.ActiveRowIndex, .Columns("위탁일자").Index).Value)
            ' The prompt is prefilled with the row's current 위탁일자, so the user can edit it rather
            ' than retype it.
            Dim tUYMD As String = InputBox("변경할 의뢰일자를 입력하세요(숫자만입력).!!", "의뢰일자변경", UYMD)
            If Trim(tUYMD) = "" Then Exit Sub

            ' Val keeps the leading digits and the "0000-00-00" format inserts dashes, so an
            ' eight-digit yyyyMMdd entry becomes yyyy-MM-dd before IsDate checks it. Shorter
            ' entries are zero-padded on the left.
            If IsDate(Format(Val(tUYMD), "0000-00-00")) = False Then
                Msg("의뢰일자 입력이 잘 못되었습니다.!!")
                Exit Sub
            End If

            ' The cell gets the trimmed text as typed, not the dashed form used for the check.
            .Cells(.ActiveRowIndex, .Columns("위탁일자").Index).Value = Trim(tUYMD)
        End With
    End Sub

    Private Sub 처방타상병진료_Click(sender As Object, e As EventArgs) Handles 처방타상병진료.Click
        ' "1" is written into 의보코드 on each selected row with a code, and the cancel handler below
        ' writes "0".
        OtherSetting("1")
    End Sub

    Private Sub 처방타상병진료_상해외인_Click(sender As Object, e As EventArgs) Handles 처방타상병진료_상해외인.Click
        ' A dictionary of codes from frmSkCodes. When it is empty there is nothing to choose, so
        ' the handler stops.
        Dim list = frmSkCodes.GetDictOfSanghaeOfOther
        If list.Count = 0 Then Exit Sub

        ' A cancelled choice gives Nothing. Otherwise the chosen code itself, not "1", is written
        ' into 의보코드.
        Dim code = myDialog.ShowList(list, "상해외인 코드를 선택하세요.")
        If code = Nothing Then Exit Sub

        OtherSetting(code)
    End Sub
    Private Sub 처방타상병진료취소_Click(sender As Object, e As EventArgs) Handles 처방타상병진료취소.Click
        OtherSetting("0")
    End Sub
    Private Sub 처방재입원등록_Click(sender As Object, e As EventArgs) Handles 처방재입원등록.Click
        ' The re-admission flag goes into 기록1, "1" to set it and "0" to clear it.
        UpdateReInToPrescription("1")
    End Sub

    Private Sub 처방재입원등록취소_Click(sender As Object, e As EventArgs) Handles 처방재입원등록취소.Click
        UpdateReInToPrescription("0")
    End Sub

    Private Sub SendDisease(items As List(Of SendItem))
        For Each item In items
            ' Each item is appended just below the last data row of the disease sheet. The row is
            ' recomputed on every pass, so consecutive items land on successive rows. DupChk is
            ' passed as True.
            frmSkCodes.CBSK(New CBSKDto With
            {
                .Code = item.Code,
                .DupChk = True,
                .Row = frmSkCodes.SkSpread.Sheets(0).GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
            })

        Next
    End Sub
    ''' <summary>
    ''' Shared by the flag actions: the caller supplies only the cell write, and this method handles
    ''' row selection, skipping and committing.
    ''' </summary>
    Private Sub UpdateToPrescription(action As Action(Of SheetView, Integer))
        Dim sheet As SheetView = PrescriptionSpread.Sheets("진료내역")
        Dim rows = GetSelectionRowList(sheet)
        Dim hasData As Boolean = False

        For Each row In rows
            Dim jy As jyRecord = GetJyByRow(row)
            ' Rows whose jyRecord has no code are skipped, so blank lines in a selection are never
            ' written.
            If jy.ysCode = "" Then Continue For
            If hasData = False Then hasData = True

            action(sheet, row)
        Next

        ' LeaveRow runs once after the loop and only if some row was changed, so a selection of
        ' empty rows leaves CurrentRecord untouched.
        If hasData Then Call LeaveRow(CurrentRecord, False, False)
    End Sub
    Private Sub UpdateReInToPrescription(value As String)
        UpdateToPrescription(Sub(sheet As SheetView, row As Integer) sheet.Cells(row, sheet.Columns("기록1").Index).Value = value)
    End Sub
    Private Sub OtherSetting(value As String)
        UpdateToPrescription(Sub(sheet As SheetView, row As Integer) sheet.Cells(row, sheet.Columns("의보코드").Index).Value = value)
    End Sub

    Private Sub 처방방사선판독입력_Click(sender As Object, e As EventArgs) Handles 처방방사선판독입력.Click
        Dim objComPublic As New clsComPublic
        ' The current record's fields and the item record's Bscode are passed as the context for
        ' the reading entry. The last two arguments are empty strings.
        objComPublic.PandokShow(_currentUser, CurrentRecord.Saup, CurrentRecord.Weibgu, CurrentRecord.Chart, CurrentRecord.Yuhyung, CurrentRecord.Ymd, _itemRecord.Bscode, CurrentRecord.Jinchal, "", "")
    End Sub

    Private Sub 처방반복방법선택_Click(sender As Object, e As EventArgs) Handles 처방반복방법선택.Click
        ' hubal is the default span for the repeat dialog. It comes from Setup103 for outpatients
        ' and Setup116 for inpatients, is capped at 31, and falls back to 7 when the setting isn't
        ' numeric. Example: Setup103 "45" gives 31.
        Dim hubal As Integer
        If Trim(CurrentRecord.Weibgu) = "1" Then
            '외래
            If IsNumeric(WSREC.Setup103) Then
                hubal = CInt(WSREC.Setup103)
                If hubal > 31 Then hubal = 31
            Else
                hubal = 7
            End If
        Else
            '입원
            If IsNumeric(WSREC.Setup116) Then
                hubal = CInt(WSREC.Setup116)
                If hubal > 31 Then hubal = 31
            Else
                hubal = 7
            End If
        End If


        With PrescriptionSpread.Sheets("진료내역")
            Dim Row As Integer = .ActiveRowIndex
            Dim nTot As Integer = NumericV(.Cells(Row, .Columns("총").Index), 1)
            Dim Ysocde As String = Trim(.Cells(Row, .Columns("코드").Index).Value)
            If Ysocde = "" Then Exit Sub

            Dim Ysmyung As String = Trim(.Cells(Row, .Columns("명칭").Index).Value)
            Dim sbantbogk As String = Trim(.Cells(Row, .Columns("반복").Index).Value)
            Dim nBANTBO As String = Trim(.Cells(Row, .Columns("반복방법").Index).Value)
            Dim sBantboY As String = Trim(.Cells(Row, .Columns("반복일자").Index).Value)
            Dim jYmd As String = Replace(Trim(.Cells(Row, .Columns("OrderDay").Index).Value), "-", "")
            Dim AutoDis As Integer = NumericV(.Cells(Row, .Columns("Auto").Index), 0)

            ' objBase is True when the first character of the G cell is "8".
            Dim objBase As Boolean = If(Strings.Left(.CellX(Row, "G").Value, 1) = "8", True, False)

            ' A non-Nothing result from ChongtoCheck is a message that blocks the repeat setting.
            Dim chongTo As String = ChongtoCheck(Row, 2)
            If chongTo <> Nothing Then
                Msg(chongTo)
                Exit Sub
            End If

            ' The repeat component is loaded by reflection, so InRepeat below is a late-bound
            ' call.
            Dim objInRepeat As Object = DllReflection("cspInRepeat.dll", "clsInRepeat")
            ' A row that already has a total above 1 uses that total as the span instead of the
            ' setting.
            If nTot > 1 Then
                hubal = nTot
            End If

            If objInRepeat.InRepeat(DbConnection, WSREC, CurrentRecord.Ymd, hubal, sbantbogk, nBANTBO, sBantboY, objBase) Then

                ' sBantboY holds tab-separated flags, and nTot becomes the 1-based position of the
                ' last "1". Example: "1", "0", "1", "0" gives 3. With no "1", nTot stays 0 and 총
                ' is not overwritten.
                Dim sANS() As String = Split(sBantboY, Chr(9))
                nTot = 0
                For ii As Integer = 0 To UBound(sANS)
                    If sANS(ii) = "1" Then
                        nTot = ii + 1
                    End If
                Next

                ' With a block selection, every blocked row gets the same repeat values with no
                ' check for an empty code. Row is reused as the loop variable.
                If IsBlockedSpread(PrescriptionSpread, 0) Then
                    Dim rows = Get_BlockedRowList(PrescriptionSpread.Sheets("진료내역"))
                    For i As Integer = 0 To rows.Count - 1
                        Row = rows(i)
                        .Cells(Row, .Columns("반복").Index).Value = Trim(sbantbogk)
                        .Cells(Row, .Columns("반복방법").Index).Value = Trim(nBANTBO)
                        .Cells(Row, .Columns("반복일자").Index).Value = Trim(sBantboY)
                        If nTot > 0 Then
                            .Cells(Row, .Columns("총").Index).Value = nTot
                        End If
                    Next
                Else
                    .Cells(Row, .Columns("반복").Index).Value = Trim(sbantbogk)
                    .Cells(Row, .Columns("반복방법").Index).Value = Trim(nBANTBO)
                    .Cells(Row, .Columns("반복일자").Index).Value = Trim(sBantboY)
                    If nTot > 0 Then
                        .Cells(Row, .Columns("총").Index).Value = nTot
                    End If
                End If
            End If
        End With
    End Sub

    Private Sub Row_JyRead(Row As Integer, jyAuto As Integer)
        Dim JyjiT As String
        Dim strSQL As String
        Dim myData As DataTable
        Dim objCode As jyRecord
        Dim dRow As DataRow

        ' The table name is JyJiTable followed by the yyyyMM part of the visit date, so the lookup
        ' only searches that month's table.
        JyjiT = JyJiTable & Mid(CurrentRecord.Ymd, 1, 6)

        strSQL = " SELECT * FROM " & JyjiT & " "
        strSQL = strSQL & " WHERE jy_auto = " & jyAuto

        myData = My_SELECT(DbConnection, strSQL, DBNAME & CurrentRecord.Saup)
        If myData.Rows.Count > 0 Then
            dRow = myData.Rows(0)

            objCode = JyRecordSet(dRow, CurrentRecord.Chart, CurrentRecord.Yuhyung, CurrentRecord.Ymd, Hanbang, EmrInsuranceCode, CurrentRecord.Weibgu, False, Public_Main.SCHONGTO)
            With PrescriptionSpread.Sheets("진료내역")
                ' A row whose record is discontinued ("1") is removed, which shifts the rows below
                ' it up by one.
                If objCode.DC = "1" Then
                    .RemoveRows(Row, 1)
                Else
                    ' For 한방 items with 항 "03" and 목 "40", the cheop data is loaded into cdR
                    ' before the row is redrawn, so CbDisplay can show it.
                    If Hanbang AndAlso objCode.hCode = "03" And objCode.mCode = "40" Then
                        objCode.cdR = CheopDataRead(CurrentRecord.Auto, objCode.Auto, CurrentRecord.Ymd, CurrentRecord.Saup)
                    End If

                    ' The whole row is cleared, data and formatting, before CbDisplay redraws it
                    ' from objCode, so no stale cells remain.
                    .ClearRange(Row, 0, 1, .ColumnCount, False)
                    Call CbDisplay(_currentUser, PrescriptionSpread, "진료내역", Hanbang, CurrentRecord.Weibgu, PGNAME, JINSU, EmrInsuranceCode, KBYS, CurrentRecord, SETUPGROUPTREE, Row, objCode, True, "N")
                End If
            End With


        End If

        ' When jy_auto matches no row, the spread is left unchanged and only the table is
        ' released.
        myData.Dispose()
    End Sub

    Private Sub 처방면허번호변경_Click(sender As Object, e As EventArgs) Handles 처방면허번호변경.Click
        LicenseConv()
    End Sub

    '처방퇴원약설정/설정취소
    Private Sub 처방퇴원약설정_Click(sender As Object, e As EventArgs) Handles 처방퇴원약설정.Click, 처방퇴원약설정취소.Click
        ' The set and cancel menu items share this handler, and the sender's name picks "1" or
        ' "0".
        Dim action As String = IIf(sender.Name = 처방퇴원약설정.Name, "1", "0")

        With PrescriptionSpread.Sheets("진료내역")
            Dim itemAction = Sub(row As Integer)
                             End Sub

            ' With a block selection, each blocked row that has a code gets itemAction. Otherwise
            ' only the active row does, and an empty code there ends the handler.
            If IsBlockedSpread(PrescriptionSpread, 0) Then
                Dim rows = Get_BlockedRowList(PrescriptionSpread.Sheets("진료내역"))
                For i As Integer = 0 To rows.Count - 1
                    Dim row = rows(i)
                    If Trim(.Cells(row, .Columns("코드").Index).Value) = "" Then Continue For
                    itemAction(row)
                Next
            Else
                Dim row = .ActiveRowIndex
                If Trim(.Cells(row, .Columns("코드").Index).Value) = "" Then Exit Sub
                itemAction(row)
            End If
        End With


    End Sub

    '응급실 입력/설정취소
    Private Sub 처방응급실입력_Click(sender As Object, e As EventArgs) Handles 처방응급실입력.Click, 처방응급실입력취소.Click
        Dim action As String = IIf(sender.Name = 처방응급실입력.Name, "1", "0")

        With PrescriptionSpread.Sheets("진료내역")
            Dim itemAction = Sub(row As Integer)
                             End Sub

            If IsBlockedSpread(PrescriptionSpread, 0) Then
                Dim rows = Get_BlockedRowList(PrescriptionSpread.Sheets("진료내역"))
                For i As Integer = 0 To rows.Count - 1
                    Dim row = rows(i)
                    If Trim(.Cells(row, .Columns("코드").Index).Value) = "" Then Continue For
                    itemAction(row)
                Next
            Else
                Dim row = .ActiveRowIndex
                If Trim(.Cells(row, .Columns("코드").Index).Value) = "" Then Exit Sub
                itemAction(row)
            End If
        End With


    End Sub

    '수술실or투석실입력/입력취소
    Private Sub 처방수술실입력_Click(sender As Object, e As EventArgs) Handles 처방수술실입력.Click, 처방수술실or투석실입력취소.Click, 처방투석실입력.Click, 처방투석실입력취소.Click
        Dim settingType As String = ""

        Select Case sender.Name
            Case 처방수술실입력.Name
                settingType = "op"
            Case 처방투석실입력.Name
                ' The 투석실 action needs KtCode "20" in the base data. Without it a toast is shown
                ' and nothing is changed. Both cancel items leave settingType as "".
                If Not ExsitsKtCode("20") Then
                    ToastNotification.Show(PrescriptionSpread, "기초자료 투석실이 등록되지 않았습니다..!!", eToastPosition.MiddleCenter)
                    Exit Sub
                End If
                settingType = "di"
        End Select


        With PrescriptionSpread.Sheets("진료내역")
            Dim itemAction = Sub(row As Integer)
                             End Sub

            If IsBlockedSpread(PrescriptionSpread, 0) Then
                Dim rows = Get_BlockedRowList(PrescriptionSpread.Sheets("진료내역"))
                For i As Integer = 0 To rows.Count - 1
                    Dim row = rows(i)
                    If Trim(.Cells(row, .Columns("코드").Index).Value) = "" Then Continue For
                    itemAction(row)
                Next
            Else
                Dim row = .ActiveRowIndex
                If Trim(.Cells(row, .Columns("코드").Index).Value) = "" Then Exit Sub
                itemAction(row)
            End If
        End With

    End Sub

    '검체채취일자등록
    Private Sub 처방검체채취일자등록_Click(sender As Object, e As EventArgs) Handles 처방검체채취일자등록.Click
        With PrescriptionSpread.Sheets("진료내역")
            Dim cell = .CellX(.ActiveRowIndex, "검체채취일자")
            Dim yCode As String = .CellX(.ActiveRowIndex, "전산코드").Value
            Dim text As String = cell.Value
            ' An empty cell defaults the prompt to the visit date.
            If text = "" Then text = CurrentRecord.Ymd

            Dim edtName As String = GetText검체채취일자(yCode)
            Dim newText As String = InputBox($"{edtName}를 입력하세요.{vbCrLf} 예) 20220101 또는 2022-01-01", $"{edtName} 등록", text)

            Dim date_ As Date
            ' Text that IsDate accepts is converted directly. Anything else is stripped to digits
            ' and parsed by getDate.
            If IsDate(newText) Then
                date_ = CDate(newText)
            Else
                date_ = getDate(GetOnlyNumber(newText))
            End If

            ' A result equal to the default Date clears the cell and warns. Otherwise the date is
            ' stored as yyyyMMdd.
            If date_ = Nothing Then
                cell.Value = Nothing
                Msg("검체일자가 등록되지 않았습니다.!!")
            Else
                cell.Value = date_.ToString("yyyyMMdd")
            End If
        End With
    End Sub

    ''' <summary>
    ''' Gives the label for the date prompt. The three listed codes get a different label, and a
    ''' Nothing code falls through the ?. operator to Case Else.
    ''' </summary>
    Private Function GetText검체채취일자(yCode As String) As Object
        Select Case yCode?.ToUpper()
            Case "AH146", "AH148", "AH079"
                Return "격리해제일자"
            Case Else
                Return "검체채취일자"
        End Select
    End Function

    Private Sub 처방준용명칭등록_Click(sender As Object, e As EventArgs) Handles 처방준용명칭등록.Click
        With PrescriptionSpread.Sheets("진료내역")
            Dim row = .ActiveRowIndex
            Dim JunyongMyung As String = Trim(.Cells(row, .Columns("준용명칭").Index).Value)
            Dim hCode As String = Trim(.CellX(.ActiveRowIndex, "항").Value)
            Dim mCode As String = Trim(.CellX(.ActiveRowIndex, "목").Value)
            ' The date that decides which entry form to use comes from Public_Main.Schedule, not
            ' from the record's visit date.
            Dim CalYmd As String = Format(Public_Main.Schedule, "yyyyMMdd")

            Dim results = junyongInputShow(CalYmd, hCode, mCode, JunyongMyung)

            .Cells(row, .Columns("준용명칭").Index).Value = results
            ' When a name is set, the first cell of the row turns DarkCyan as a marker. An empty
            ' result resets it to the default Color.
            .Cells(row, 0).BackColor = If(results <> "", Color.DarkCyan, New Color())
        End With
    End Sub

    Private Function junyongInputShow(Ymd As String, hCode As String, mCode As String, JunyongMyung As String) As String
        Dim results As String = ""
        ' Plain string comparison works here because yyyyMMdd strings sort in date order. Only 항목
        ' "0452" on or after the cutoff opens the dedicated form; every other case uses a plain
        ' InputBox.
        If Ymd >= "20240421" Then
            '20240421 시행에 따른 준용명칭 입력
            '다발성 경미외상 [hCode, mCode] =["04","52"]:[항,목]시 보험청구에 필요
            If hCode & mCode = "0452" Then
                Dim frmName = New frmJunYongName With {
                        .JunyongMyung = JunyongMyung,
                        .ID = _currentUser.ID,
                        .CalYmd = Ymd
                        }
                frmName.ShowDialog()
                ' The name is read back from the form after ShowDialog returns, whatever the
                ' dialog result was.
                results = frmName.JunyongMyung
            Else
                results = Trim(InputBox("청구시 필요한 준용명칭을 입력하세요.", "준용명칭 입력", results))
            End If
        Else
            results = Trim(InputBox("청구시 필요한 준용명칭을 입력하세요.", "준용명칭 입력", results))
        End If

        Return results
    End Function

    ''' <summary>
    ''' Maps the active column to a point index: 혈2 gives 1, 혈3 gives 2, and any other column gives
    ''' 0.
    ''' </summary>
    Private Function GetHyulIndex() As Integer
        Dim result As Integer = 0
        With PrescriptionSpread.Sheets("진료내역")
            Dim activeColIndex As Integer = .ActiveColumnIndex
            If activeColIndex = .Columns("혈2").Index Then '혈2클릭시
                result = 1
            ElseIf activeColIndex = .Columns("혈3").Index Then '혈3클릭시
                result = 2
            End If
        End With
        Return result
    End Function
    Private Sub 처방경혈선택추가_Click(sender As Object, e As EventArgs) Handles 처방경혈선택추가.Click
        InputHyul()
    End Sub

    Private Sub 처방경혈선택추가2_Click(sender As Object, e As EventArgs) Handles 처방경혈선택추가2.Click
        Dim hyulIndex As Integer = GetHyulIndex()
        ' The index reflects whichever 혈 column was active when the menu was opened.
        InputHyul(hyulIndex)
    End Sub
End Class
