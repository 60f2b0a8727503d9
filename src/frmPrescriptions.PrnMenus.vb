' Handles the prescription control's PRN menu, Verbal Order and sheet-switch events. PRN commands
' first pick their target rows, from a block selection, the active row or rows sharing a date.
' They then pass each row to a deletion routine or to a per-row delegate wrapped in TRowAction or
' RowUpdateAction. Verbal Order confirmation checks the doctor ID, signature and certificate in
' that order, stamps the checked rows in month-named tables and reloads the list. A sheet change
' toggles the top panel and reloads data for the new sheet through SheetDataDisplay.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports System.Drawing.Printing
Imports cspModCommon.modCommon
Imports cspModComRecord.ChartCommonRecord
Imports cspModComSpread
Imports cspVarSetup
Imports cspControls
Imports cspCalculateStructure
Imports cspRefInterface.PublicInterface
Imports MySql
Imports System.Runtime.CompilerServices
Imports cspModels
Imports MySql.Data.MySqlClient

Partial Public Class frmPrescriptions
    Inherits System.Windows.Forms.UserControl
    Implements IByEntrySettingsObserver, IHCheop

    ''' <summary>
    ''' Fills the 혈 columns of the active 진료내역 row from the tab-separated list that hyulAdd returns
    ''' for the row's 코드. Each entry is written as its looked-up name and the entry joined by a bar,
    ''' into column 혈(i+1+sIndex). With sIndex 2 and three entries, columns 혈3 to 혈5 are filled.
    ''' Entries with no matching column are skipped, and nothing changes when the lookup fails or
    ''' returns blank.
    ''' </summary>
    Private Sub InputHyul(Optional ByVal sIndex As Integer = 0)
        With PrescriptionSpread.Sheets("진료내역")
            Dim row As Integer = .ActiveRowIndex
            Dim Code As String = Trim(CellX(PrescriptionSpread.Sheets("진료내역"), row, "코드").Value)
            Dim Hyul As String = ""
            Dim seekOK As Boolean = DllReflection("cspSeek.dll", "clsSeek").hyulAdd(WSREC, DbConnection, Code, Hyul)
            If seekOK AndAlso Trim(Hyul) <> "" Then
                Dim HA As String() = Split(Hyul, vbTab)
                Dim sp As SheetView = PrescriptionSpread.Sheets(0)
                For i As Integer = 0 To UBound(HA)
                    Dim Name As String = hyulNameSeek(HA(i)) & "     |     " & HA(i)
                    Dim col As Column = .Columns(String.Format("혈{0}", i + 1 + sIndex))
                    If col IsNot Nothing Then
                        CellX(PrescriptionSpread.Sheets("진료내역"), row, col.Index).Value = Name
                    End If
                Next
            End If
        End With
    End Sub
    ''' <summary>
    ''' Collects rows from the active row down to the last data row whose 날짜 matches the active
    ''' row's 일자. Dashes are removed first, so 2019-01-05 and 20190105 compare equal. Rows above the
    ''' active row are never included, and a blank 일자 yields an empty sequence.
    ''' </summary>
    Private Function GetPrnEqualYmdRows(sv As SheetView) As IEnumerable(Of Integer)
        Dim curRow As Integer = sv.ActiveRowIndex
        Dim strYmd As String = Trim(Replace(CellX(sv, curRow, "일자").Text, "-", ""))

        If strYmd = "" Then Return Enumerable.Empty(Of Integer)()

        Dim lrs As List(Of Integer) = New List(Of Integer)
        For r As Integer = curRow To sv.GetLastNonEmptyRow(NonEmptyItemFlag.Data)
            Dim _ymd As String = Trim(Replace(CellX(sv, r, "날짜").Text, "-", ""))
            If strYmd = _ymd Then
                lrs.Add(r)
            End If
        Next

        Return lrs
    End Function


    ''' <summary>
    ''' 현재 선택 Prn 처방 기준의 일자 해당 Prn 처방 모두 삭제 처리 
    ''' </summary>
    Private Sub PRN일자삭제_Click(sender As Object, e As EventArgs) Handles PRN일자삭제.Click
        Dim sv As SheetView = PrescriptionSpread.ActiveSheet
        Dim rows = GetPrnEqualYmdRows(sv)
        DeletePrnRows(sv.SheetName, rows)
    End Sub

    ''' <summary>
    ''' 현재 Prn 처방 및 선택 블록 한번에 삭제 처리 
    ''' </summary>
    Private Sub PRN삭제_Click(sender As Object, e As EventArgs) Handles PRN삭제.Click
        ' With a block selection every blocked row is deleted in one call; otherwise only the
        ' active row is deleted.
        With New PrnRowDeleteContext
            .Sheet = PrescriptionSpread.ActiveSheet

            If IsBlockedSpread(PrescriptionSpread, PrescriptionSpread.ActiveSheetIndex) Then
                Dim rows As List(Of Integer) = Get_BlockedRowList(PrescriptionSpread.ActiveSheet)
                DeletePrnRows(.Sheet.SheetName, rows)
            Else
                DeletePrnRow(.Sheet.SheetName, .Sheet.ActiveRowIndex)
            End If

        End With
    End Sub

    ''' <summary>
    ''' 현재 선택 Prn 처방의 종료일자 일괄 변경 처리 
    ''' </summary>
    Private Sub 종료일자변경_Click(sender As Object, e As EventArgs) Handles PRN종료일자변경.Click
        Dim rowContext As New RowActionContext(Nothing)
        rowContext.Sheet = PrescriptionSpread.ActiveSheet

        With New EndDateChangeContext(Nothing)
            .SheetHolder = rowContext
            ' The input is normalized by dropping dashes, taking its numeric value and
            ' reformatting it, so 2019-01-05 becomes 20190105 and then 2019-01-05 again. Blank or
            ' cancelled input gives 0000-00-00, which fails the IsDate check below and exits
            ' before any row is touched.
            .EndDateText = Trim(Replace(InputBox("날짜를 입력해주세요." & vbCrLf & " 예) 2019-01-05 또는 20190105", "종료일자 변경"), "-", ""))
            .EndDateText = Format(Val(.EndDateText), "0000-00-00")

            If IsDate(.EndDateText) = False Then
                Msg("날짜 형식이 올바르지 않습니다.")
                Exit Sub
            End If
            ' SetEndDate runs once per target row: for each blocked row when a block is selected,
            ' otherwise for the active row alone.
            With New TRowAction(Of Integer)(AddressOf .SetEndDate)

                If IsBlockedSpread(PrescriptionSpread, PrescriptionSpread.ActiveSheetIndex) Then
                    Dim rows As List(Of Integer) = Get_BlockedRowList(PrescriptionSpread.ActiveSheet)
                    For i As Integer = 0 To rows.Count - 1
                        Dim r As Integer = rows(i)
                        .Invoke(r)
                    Next
                Else
                    .Invoke(rowContext.Sheet.ActiveRowIndex)
                End If
            End With
        End With
    End Sub


    ''' <summary>
    ''' PRN 다음날 코드 복사 반복 처리 
    ''' </summary>
    Private Sub PRN코드반복_Click(sender As Object, e As EventArgs) Handles PRN코드반복.Click
        Dim repeatContext As New CodeRepeatContext(Nothing)
        repeatContext.Owner = Me
        repeatContext.Sheet = PrescriptionSpread.ActiveSheet

        ' A non-blank tag on the menu item switches to date mode. Every row whose 날짜 equals the
        ' tag is dispatched, the block selection is ignored, and the sub exits.
        Dim oldYmd As String = Trim(PRN코드반복.Tag)
        Dim newYmd As String = Format(Public_Main.Schedule, "yyyyMMdd")

        With New RowUpdateAction(Of Integer)(AddressOf repeatContext.DispatchPrnInput)

            If (oldYmd <> "") Then
                Dim rows As List(Of Integer) = New List(Of Integer)

                For r As Integer = 0 To (repeatContext.Sheet.RowCount) - 1
                    Dim _ymd As String = Trim(repeatContext.Sheet.Cells(r, repeatContext.Sheet.Columns("날짜").Index).Value)

                    If (oldYmd = _ymd) Then rows.Add(r)
                Next

                ' All matching rows are gathered before any dispatch runs, so the set is fixed by
                ' the sheet's state at the start.
                For Each r As Integer In rows
                    .Invoke(r)
                Next

                Exit Sub
            End If

            If IsBlockedSpread(PrescriptionSpread, PrescriptionSpread.ActiveSheetIndex) Then
                Dim rows As List(Of Integer) = Get_BlockedRowList(PrescriptionSpread.ActiveSheet)
                For i As Integer = 0 To rows.Count - 1
                    Dim r As Integer = rows(i)
                    .Invoke(r)
                Next
            Else
                .Invoke(repeatContext.Sheet.ActiveRowIndex)
            End If
        End With
    End Sub

    Private Sub 버발오더확인_Click(sender As Object, e As EventArgs) Handles 버발오더확인.Click
        ' Confirmation is limited to users with a doctor ID. The signature check and then the
        ' certificate check follow, and any failure exits before a database write.
        If Trim(Public_Main.PJINCHAL) = "" Then
            Msg("의사아이디인 경우만 확인할수 있습니다.!!")
            Exit Sub
        End If

        Dim sSql As String

        Dim sEMRSignFile As String = ""
        ' EMRSIGN 1 requests a signature through EMRSignRequest. EMRSIGN 2 uses the stored
        ' automatic signature and requires it to be set. Other values skip the signature check.
        Select Case Public_Main.EMRSIGN
            Case 1
                If modDataSeek.EMRSignRequest(_currentUser, sEMRSignFile, "버발오더확인", Me.CurrentRecord.Ymd, Public_Main.PJINCHAL, Public_Main.EMRSignAuto, Public_Main.EMRDocSignAuto) = False Then
                    Msg("사인을 하셔야 저장 할 수 있습니다.!!")
                    Exit Sub
                End If
            Case 2
                sEMRSignFile = Public_Main.EMRSignFile

                If Val(Public_Main.EMRSignAuto) = 0 Then
                    Msg("사인을 하셔야 확인 할 수 있습니다.!!")
                    Exit Sub
                End If
        End Select

        ' certIndex 1 calls clsCert.Login here, while 2 requires a login done earlier. Other
        ' values skip the check.
        Select Case _currentUser.certIndex
            Case 1
                _currentUser.certYes = cspModCommon.clsCert.Login(_currentUser, False, True)
                If _currentUser.certYes = False Then
                    Msg("인증서 로그인을 하지 않으면 확인 할 수 없습니다.!!")
                    Exit Sub
                End If
            Case 2
                If _currentUser.certYes = False Then
                    Msg("인증서 로그인을 하지 않으면 확인 할 수 없습니다.!!")
                    Exit Sub
                End If
        End Select

        With PrescriptionSpread.Sheets("Verbal Order")
            For r As Integer = 0 To .GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                ' Only checked rows whose first cell carries a jyRecord with a nonzero Auto key
                ' are confirmed.
                If .Cells(r, 0).Value = False Then Continue For
                If Not TypeOf .Cells(r, 0).Tag Is clsCalculateStructure.jyRecord Then Continue For

                Dim jyt As clsCalculateStructure.jyRecord = .Cells(r, 0).Tag
                If jyt.Auto = 0 Then
                    Continue For
                End If

                ' Tables are split by month, named from the prefix plus the first six characters
                ' of Ymd, so Ymd 20190105 targets the 201901 table.
                Dim jyTableName As String = JYTABLE & Strings.Left(Me.CurrentRecord.Ymd, 6)

                sSql = " UPDATE " & jyTableName & " SET "
                sSql = sSql & " jy_docdate = DATE_FORMAT(now(),'%Y%m%d%H%i%s'), "
                sSql = sSql & " jy_docsign = '" & MySqlHelper.EscapeString(Public_Main.EMRDocSignAuto & "") & "', "
                sSql = sSql & " jy_docuser = '" & MySqlHelper.EscapeString(_currentUser.ID & "") & "' "
                sSql = sSql & " WHERE jy_auto = " & jyt.Auto & " "
                Call My_EXECUTE(DbConnection, sSql, DBNAME & Me.CurrentRecord.Saup)

                Dim syTableName As String = SYTABLE & Strings.Left(Me.CurrentRecord.Ymd, 6)

                ' The sy rows are matched through sy_jyauto to the same jy_auto key, so both
                ' records receive the same doctor stamp.
                sSql = " UPDATE " & syTableName & " SET "
                sSql = sSql & " sy_docdate = DATE_FORMAT(now(),'%Y%m%d%H%i%s'), "
                sSql = sSql & " sy_docsign = '" & MySqlHelper.EscapeString(Public_Main.EMRDocSignAuto & "") & "', "
                sSql = sSql & " sy_docuser = '" & MySqlHelper.EscapeString(_currentUser.ID & "") & "' "
                sSql = sSql & " WHERE sy_jyauto = " & jyt.Auto & " "

                Call My_EXECUTE(DbConnection, sSql, DBNAME & Me.CurrentRecord.Saup)

            Next
        End With
        ' Reloads the Verbal Order sheet for the record's date once every checked row has been
        ' written.
        Me.VerbalOrder(CurrentRecord.Ymd)
    End Sub

    Private Sub 버발전체선택_Click(sender As Object, e As EventArgs) Handles 버발전체선택.Click, 버발전체취소.Click
        ' Both buttons share this handler. The sender's name decides whether every row's check
        ' cell is set or cleared.
        Dim blCheckState As Boolean = IIf(sender.Name = 버발전체선택.Name, True, False)

        With PrescriptionSpread.Sheets("Verbal Order")
            For ar As Integer = 0 To .RowCount - 1
                .Cells(ar, 0).Value = blCheckState
            Next
        End With
    End Sub

    Private Sub sprCb_ActiveSheetChanged(sender As Object, e As EventArgs) Handles PrescriptionSpread.ActiveSheetChanged
        Dim sSheetName As String = PrescriptionSpread.ActiveSheet.SheetName
        If sSheetName = "전체내역" Then
            pnlTop.Visible = True
        Else
            pnlTop.Visible = False
        End If
        ' Data is loaded only after form load. With no chart selected, the sheet reverts to
        ' SelectSheetName and nothing is loaded.
        If FormLoadChk Then
            If Trim(CurrentRecord.Chart) = "" Then
                PrescriptionSpread.ActiveSheet = PrescriptionSpread.Sheets(SelectSheetName)
                Exit Sub
            End If
            SheetDataDisplay()
        End If
    End Sub

    Private Sub SheetDataDisplay()
        ' Code-entry sheets reload their codes through hCodeSeek keyed by sheet name, and PRN and
        ' insulin sheets only move focus. List sheets reload for the current date, and any other
        ' sheet does nothing.
        Select Case PrescriptionSpread.ActiveSheet.SheetName
            Case "처치및수술", "검사", "방사선", "한방투약처방"
                hCodeSeek(PrescriptionSpread.ActiveSheet.SheetName)
            Case "한방시술료"
                hCodeSeek(PrescriptionSpread.ActiveSheet.SheetName)
            Case "한방검사료"
                hCodeSeek(PrescriptionSpread.ActiveSheet.SheetName)
            Case "투석"
                hCodeSeek(PrescriptionSpread.ActiveSheet.SheetName)
            Case "PRN", "인슐린처방"
                LastFocus(Nothing, False)
            Case "Acting"
                actingRead(CurrentRecord.Ymd)
            Case "Verbal Order"
                VerbalOrder(CurrentRecord.Ymd)
            Case "DC 처방"
                DCList(CurrentRecord.Ymd)
            Case "타과오더"
                otherJinryoList()
            Case Else
        End Select
    End Sub

End Class
