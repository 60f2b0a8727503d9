' Event handlers for the nurse-record control: they flag records as important, repeat selected
' lines, edit the content grid from the keyboard, stretch grid columns to fill the width, reload
' history for a chosen past date, and open other record histories through clsComPublic.
' FormLoadChk gates the resize, sheet-change and writer-selection handlers, so they do nothing
' until it is True. OptionIndex chooses between History1 and History whenever a date or writer is
' picked. CurrentRecord supplies the patient fields passed to the history loaders and to FymdSeek.
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ToolBar
Imports pelnodexModCommon
Imports pelnodexModComSpread
Imports pelnodexModels.Cs2002
Imports FarPoint.Win
Imports GrapeCity.Win.Calendar
Imports System.Data.SqlTypes
Imports DevExpress.Utils.DataDrivenDefinitions
Imports FarPoint.Excel
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports DevComponents.DotNetBar.Controls
Imports GrapeCity.Win.Editors
Imports System.Data
Imports FarPoint.Win.Chart
Imports DevExpress.Utils.Extensions
Imports Newtonsoft.Json.Linq

Partial Public Class frmNurseRecords
    Inherits System.Windows.Forms.UserControl


    ''' <summary>
    ''' Both the set and cancel buttons use this handler. The sender's name decides whether ns_etc4
    ''' is written as "1" or cleared to an empty string, and only the record in the active row of
    ''' sprNurseRecord1 is affected.
    ''' </summary>
    Private Sub 중요기록체크1_Click(sender As Object, e As EventArgs) Handles 중요기록체크1.Click, 중요기록체크취소1.Click
        Dim Gubun = "1"
        If sender.Name = 중요기록체크1.Name Then
            Gubun = "1"
        Else
            Gubun = ""
        End If

        Dim sht = sprNurseRecord1.Sheets(0)
        If sht.RowCount = 0 Then Exit Sub
        ' If the column-0 tag of the active row is not a NursingRecord, the handler stops before
        ' the ownership check and before any update.
        If Not TypeOf (sht.Cells(sht.ActiveRowIndex, 0).Tag) Is NursingRecord Then Exit Sub


        Dim Ns = DirectCast(sht.Cells(sht.ActiveRowIndex, sht.Columns("일자").Index).Tag, NursingRecord)

        ' A record entered by another user is refused with a message, and nothing is written to
        ' the database.
        If Not NurseCheck(Ns.USERNAME) Then
            Msg("다른 사용자가 입력한 간호기록은 수정할 수 없습니다.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        Important_Update(Ns.Auto, Gubun)
        sht = Nothing
    End Sub
    ''' <summary>
    ''' The flag is written to the database first and then shown in the grid. Every row whose
    ''' NursingRecord.Auto equals nsAuto has its 시간 cell repainted.
    ''' </summary>
    Private Sub Important_Update(nsAuto As Double, Gubun As String)

        Dim iSql = " UPDATE " & NursingTable & " SET "
        iSql += " ns_etc4 = '" & Gubun & "' "
        iSql += " WHERE ns_auto = " & nsAuto
        My_EXECUTE(DbConnection, iSql, WSREC.DBDir)

        Dim sht = sprNurseRecord1.Sheets(0)

        For i As Integer = 0 To sht.RowCount - 1

            If TypeOf (sht.Cells(i, 0).Tag) IsNot NursingRecord Then Continue For

            Dim Ns = DirectCast(sht.Cells(i, sht.Columns("일자").Index).Tag, NursingRecord)
            If Not Ns.Auto = nsAuto Then Continue For

            Dim TimeCell = sht.Cells(i, sht.Columns("시간").Index)

            Dim sColor = Color.FromArgb(255, 128, 128)
            If Not Gubun = "1" Then
                ' Color is a structure, so Nothing gives Color.Empty, which returns the cell to
                ' its default background when the flag is cleared.
                sColor = Nothing
            End If
            TimeCell.BackColor = sColor

        Next

        sht = Nothing

    End Sub

    ''' <summary>
    ''' With a block selection, each row selected in the active column passes its 간호내용 text, with
    ''' trailing spaces removed, to LineRepeat_Neyong1 in top-to-bottom order. Without a block
    ''' selection, only the active row is repeated.
    ''' </summary>
    Private Sub 선택반복1_Click(sender As Object, e As EventArgs) Handles 선택반복1.Click

        Dim List = New List(Of String)

        Dim sht = Me.sprNurseRecord1.Sheets(0)

        If IsBlockedSpread(sprNurseRecord1, 0) Then

            For i As Integer = 0 To sht.RowCount - 1
                If sht.IsSelected(i, sht.ActiveColumnIndex) Then
                    Dim Neyong As String = sht.Cells(i, sht.Columns("간호내용").Index).Value
                    LineRepeat_Neyong1(RTrim(Neyong))
                End If
            Next

        Else
            Dim Neyong As String = sht.Cells(sht.ActiveRowIndex, sht.Columns("간호내용").Index).Value
            LineRepeat_Neyong1(RTrim(Neyong))

        End If

        sht = Nothing

    End Sub

    Private Sub 선택반복2_Click(sender As Object, e As EventArgs) Handles 선택반복2.Click
        ' The row indexes come from the Tag of 선택반복 as a List(Of Integer). Each index is repeated
        ' through nsRepeat, but only when spread0 is not Nothing.
        Dim RowList = DirectCast(선택반복.Tag, List(Of Integer))
        If spread0 IsNot Nothing Then
            For Each Row In RowList
                nsRepeat(Row)
            Next
        End If

    End Sub
    ''' <summary>
    ''' Enter moves down one row to the 내용 column and adds 10 rows when the end is reached. For
    ''' example, with 20 rows and the cursor on row 19, RSl is 20, so RowCount becomes 30 and row 20
    ''' becomes active.
    ''' </summary>
    Private Sub sprNeyong1_DialogKey(sender As Object, e As DialogKeyEventArgs) Handles sprNeyong1.DialogKey
        Dim sprNeyong1_Sheet1 = sprNeyong1.Sheets(0)

        Select Case e.KeyCode
            Case Keys.Enter
                Dim RSl As Integer
                RSl = sprNeyong1_Sheet1.ActiveRowIndex + 1
                If RSl >= sprNeyong1_Sheet1.RowCount Then
                    sprNeyong1_Sheet1.RowCount = sprNeyong1_Sheet1.RowCount + 10
                End If
                sprNeyong1_Sheet1.SetActiveCell(RSl, sprNeyong1_Sheet1.Columns("내용").Index)

            Case Keys.Delete '행삭제
                With sprNeyong1_Sheet1
                    If .RowCount = 0 Then Exit Sub
                    .RemoveRows(.ActiveRowIndex, 1)
                    ' One row is appended after each deletion, so the total row count stays the
                    ' same.
                    .RowCount = .RowCount + 1
                End With
            Case Keys.Insert  '-> 삽입
                Dim iRow = sprNeyong1_Sheet1.ActiveRowIndex
                ' With no active row, the new blank row is inserted at the top.
                If iRow = -1 Then iRow = 0
                sprNeyong1_Sheet1.AddRows(iRow, 1)

            Case Keys.F9 '-> 간호단위,진단,수술 등록의 한영변환
                Dim Gubun = "07"
                ' The active cell's text is normalised by NumFormat and looked up under group
                ' "07". A non-empty name from the lookup is inserted at the active row through
                ' LineDataAdd.
                Dim cKoEng = NumFormat(CStr(sprNeyong1_Sheet1.Cells(sprNeyong1_Sheet1.ActiveRowIndex, sprNeyong1_Sheet1.ActiveColumnIndex).Value))
                Dim Struct = clsKicho.GetCCStruct(Gubun, cKoEng, "00")
                If Not Struct.Myung = "" Then LineDataAdd(Struct.Myung, sprNeyong1_Sheet1.ActiveRowIndex)

        End Select

        sprNeyong1_Sheet1 = Nothing
    End Sub

    ''' <summary>
    ''' 간호내용 takes whatever width is left after the row header, 일자, 시간, 담당 and the vertical
    ''' scrollbar. For example, a width of 800 minus a 17 scrollbar gives 783; with fixed columns
    ''' totalling 260, 간호내용 becomes 523.
    ''' </summary>
    Private Sub sprNurseRecord1_Resize(sender As Object, e As EventArgs) Handles sprNurseRecord1.Resize

        If Not FormLoadChk Then Exit Sub

        Dim Sht = sprNurseRecord1.Sheets(0)

        Dim ColSize = CInt(Sht.RowHeader.Columns(0).Width + Sht.Columns("일자").Width + Sht.Columns("시간").Width + Sht.Columns("담당").Width)
        Dim FpSize = sprNurseRecord1.Width - sprNurseRecord1.VerticalScrollBar.Size.Width

        ' When the fixed columns already fill the control, the widths are left unchanged, so no
        ' column gets a zero or negative width.
        If FpSize <= ColSize Then Exit Sub

        Sht.Columns("간호내용").Width = FpSize - ColSize

        Sht = Nothing


    End Sub

    ''' <summary>
    ''' Works like the nurse-record resize, except that only the row header is fixed and 내용 takes
    ''' the rest of the width.
    ''' </summary>
    Private Sub sprNeyong1_Resize(sender As Object, e As EventArgs) Handles sprNeyong1.Resize
        If Not FormLoadChk Then Exit Sub

        Dim Sht = sprNeyong1.Sheets(0)

        Dim ColSize = CInt(Sht.RowHeader.Columns(0).Width)
        Dim FpSize = sprNeyong1.Width - sprNeyong1.VerticalScrollBar.Size.Width

        If FpSize <= ColSize Then Exit Sub

        Sht.Columns("내용").Width = FpSize - ColSize

        Sht = Nothing
    End Sub

    ''' <summary>
    ''' The single 과거일자 column fills the whole width, less the vertical scrollbar.
    ''' </summary>
    Private Sub sprHisYmd1_Resize(sender As Object, e As EventArgs) Handles sprHisYmd1.Resize
        If Not FormLoadChk Then Exit Sub

        Dim Sht = sprHisYmd1.Sheets(0)

        Dim FpSize = sprHisYmd1.Width - sprHisYmd1.VerticalScrollBar.Size.Width

        If FpSize <= 0 Then Exit Sub

        Sht.Columns("과거일자").Width = FpSize

        Sht = Nothing
    End Sub

    ''' <summary>
    ''' A Row of -1 means the active row, which is the keyboard path; a click passes its own row.
    ''' The date is read from the cell's Tag, trimmed, and not from the displayed text.
    ''' </summary>
    Private Sub HisYmdSelect(Row As Integer)
        Dim sht = sprHisYmd1.Sheets(0)

        If sht.RowCount = 0 Then Exit Sub

        If Row = -1 Then Row = sht.ActiveRowIndex

        Dim LnDate = Trim(sht.Cells(Row, sht.Columns("과거일자").Index).Tag)

        If OptionIndex = 1 Then
            History1(LnDate, False, True, False)
        Else
            ' HisYmdClicked is set only on the History path, before the call.
            HisYmdClicked = True
            History(LnDate, False, False)
        End If

        sht = Nothing
    End Sub
    Private Sub sprHisYmd1_KeyDown(sender As Object, e As KeyEventArgs) Handles sprHisYmd1.KeyDown

        If e.KeyCode = Keys.Enter Then
            HisYmdSelect(-1)
        End If

    End Sub

    ''' <summary>
    ''' Header clicks are ignored. When Public_Main exists, the date is selected without raising
    ''' PanelClicked. On the "병동등록" page, chkNRImportant is first unchecked. PanelClicked is raised
    ''' only when Public_Main is Nothing, and then before the selection.
    ''' </summary>
    Private Sub sprHisYmd1_CellClick(sender As Object, e As CellClickEventArgs) Handles sprHisYmd1.CellClick
        If e.ColumnHeader Then Exit Sub

        If Not Public_Main Is Nothing Then
            If Microsoft.VisualBasic.Left(Public_Main.Text, 6) = "외래스테이션" Then
                HisYmdSelect(e.Row)
                Exit Sub
            ElseIf Public_Main.pgname = "병동등록" Then
                Public_Main.chkNRImportant.Checked = False
            End If

            HisYmdSelect(e.Row)
            Exit Sub

        End If


        RaiseEvent PanelClicked()

        HisYmdSelect(e.Row)

    End Sub


    Private Sub btnDelete1_Click(sender As Object, e As EventArgs) Handles btnDelete1.Click
        ' mDelete runs inside Transaction on DbConnection rather than being called directly.
        Transaction(DbConnection, AddressOf mDelete)
    End Sub

    Private Sub sprNurseRecord_ActiveSheetChanged(sender As Object, e As EventArgs) Handles sprNurseRecord.ActiveSheetChanged
        If Not FormLoadChk Then Exit Sub
        ' After loading, switching to the "당일내역" sheet calls LastFocus.
        If sprNurseRecord.ActiveSheet.SheetName = "당일내역" Then
            LastFocus()
        End If
    End Sub

    Private Sub sprNurseRecord1_KeyDown(sender As Object, e As KeyEventArgs) Handles sprNurseRecord1.KeyDown
        ' Ctrl+F opens the search; the Boolean And evaluates both sides.
        If e.Control And e.KeyCode = Keys.F Then
            NurseRecordSearch()
        End If
    End Sub

    ''' <summary>
    ''' Both buttons load records with the opposite Weibgu value: "1" becomes "2", and any other
    ''' value becomes "1". An empty admission date is looked up through FymdSeek only when the
    ''' resulting value is "1".
    ''' </summary>
    Private Sub btnWeHistory_Click(sender As Object, e As EventArgs) Handles btnWeHistory1.Click, btnWeHistory.Click
        Dim N As New clsComPublic

        Dim WeiBgu = If(CurrentRecord.Weibgu = "1", "2", "1")
        Dim IbYmd = Trim(CurrentRecord.Ibymd)

        If WeiBgu = "1" And IbYmd = "" Then
            IbYmd = FymdSeek(CurrentRecord.Chart, CurrentRecord.Ymd)
        End If

        N.NurseRecordLoad(CurrentUser, CurrentRecord.Saup, WeiBgu, CurrentRecord.Chart, CurrentRecord.Suname, CurrentRecord.Yuhyung, CurrentRecord.Ymd, CurrentRecord.Jinchal, IbYmd)

    End Sub

    ''' <summary>
    ''' Weibgu is always "1" here. Unlike the other history button, it also hands the first sheet of
    ''' sprNurseRecord to the loader through Spread0 before loading.
    ''' </summary>
    Private Sub btnIbHistory_Click(sender As Object, e As EventArgs) Handles btnIbHistory.Click
        Dim N As New clsComPublic

        Dim IbYmd = Trim(CurrentRecord.Ibymd)
        If IbYmd = "" Then IbYmd = FymdSeek(CurrentRecord.Chart, CurrentRecord.Ymd)

        N.Spread0 = sprNurseRecord.Sheets(0)
        N.NurseRecordLoad(CurrentUser, CurrentRecord.Saup, "1", CurrentRecord.Chart, CurrentRecord.Suname, CurrentRecord.Yuhyung, CurrentRecord.Ymd, CurrentRecord.Jinchal, IbYmd)

    End Sub

    ''' <summary>
    ''' Returns the trimmed it_fymd from the chart's rows whose it_ibymd is not later than Ymd and
    ''' whose it_dc is not "1", taking the largest it_fymd. It returns Nothing when no row matches.
    ''' The dates are compared as strings, so Ymd must use the same sortable format as it_ibymd.
    ''' </summary>
    Private Function FymdSeek(Chart As String, Ymd As String) As String
        Dim DtTmp As DataTable
        Dim SqlTmp As String
        Dim RtnValue As String = Nothing

        SqlTmp = " SELECT it_fymd FROM it"
        SqlTmp += " WHERE it_chart = '" & EscapeSqlText(Chart) & "' "
        SqlTmp += " AND it_ibymd <= '" & EscapeSqlText(Ymd) & "' "
        SqlTmp += " AND it_dc <> '1' "
        SqlTmp += " ORDER BY it_fymd DESC "
        DtTmp = My_SELECT(DbConnection, SqlTmp, WSREC.DBDir)
        With DtTmp
            If .Rows.Count > 0 Then
                RtnValue = Trim(.Rows(0)("it_fymd") & "")
            End If
            .Dispose()
        End With
        DtTmp = Nothing

        FymdSeek = RtnValue

    End Function

    ''' <summary>
    ''' Doubles backslashes and single quotes so the value can sit inside a quoted SQL literal. For
    ''' example, O'Neil becomes O''Neil and a\b becomes a\\b. Nothing is returned unchanged.
    ''' </summary>
    Private Function EscapeSqlText(Value As String) As String
        If Value Is Nothing Then Return Value
        Return Value.Replace("\", "\\").Replace("'", "''")
    End Function


    Private Sub dtiTime1_ButtonCustomClick(sender As Object, e As EventArgs) Handles dtiTime1.ButtonCustomClick

        Dim N As New clsComPublic

        ' The quick-time picker returns the chosen time string through this callback, which writes
        ' it into dtiTime1.
        Dim CallBack As New Action(Of String)(AddressOf QuickTimeSetting1)
        N.Get_QuickTime("간호기록시간", CallBack, New Point)

    End Sub

    ''' <summary>
    ''' Input that is not a date is ignored. A time such as "09:30" is joined to today's date,
    ''' written to the active row's 시간 cell on 당일내역, and the cursor then moves to 간호문제.
    ''' </summary>
    Private Sub QuickTimeSetting(Time As String)

        If Not IsDate(Time) Then Exit Sub
        Dim sht = sprNurseRecord.Sheets("당일내역")

        sht.Cells(sht.ActiveRowIndex, sht.Columns("시간").Index).Value = CDate(Format(Date.Now, "yyyy-MM-dd") & " " & Time)
        sht.SetActiveCell(sht.ActiveRowIndex, sht.Columns("간호문제").Index)

        sht = Nothing

    End Sub
    Private Sub QuickTimeSetting1(Time As String)

        ' As in QuickTimeSetting, today's date is combined with the picked time, but the result
        ' goes into dtiTime1 instead of the grid.
        If Not IsDate(Time) Then Exit Sub

        dtiTime1.Value = CDate(Format(Date.Now, "yyyy-MM-dd") & " " & Time)

    End Sub
    ''' <summary>
    ''' Tips appear only on the 과거내역 sheet, for the 간호문제 and 간호활동 cells, and prefer a non-empty Tag
    ''' over the cell value. Tips for every other column are switched off.
    ''' </summary>
    Private Sub sprNurseRecord_TextTipFetch(sender As Object, e As TextTipFetchEventArgs) Handles sprNurseRecord.TextTipFetch

        If sprNurseRecord.ActiveSheet.SheetName <> "과거내역" Then Exit Sub
        If e.ColumnHeader Then Exit Sub

        Dim sht = sprNurseRecord.Sheets("과거내역")
        Select Case e.Column
            Case sht.Columns("간호문제").Index, sht.Columns("간호활동").Index
                If sht.Cells(e.Row, e.Column).Tag <> "" Then
                    e.TipText = sht.Cells(e.Row, e.Column).Tag
                Else
                    e.TipText = sht.Cells(e.Row, e.Column).Value
                End If
                e.ShowTip = True
            Case Else
                e.ShowTip = False
        End Select

    End Sub

    ''' <summary>
    ''' Same as 선택반복2_Click, but without the spread0 check.
    ''' </summary>
    Private Sub 선택반복_Click(sender As Object, e As EventArgs) Handles 선택반복.Click
        Dim RowList = DirectCast(선택반복.Tag, List(Of Integer))

        For Each Row In RowList
            nsRepeat(Row)
        Next

    End Sub

    Private Sub cmbWriter_Enter(sender As Object, e As EventArgs) Handles cmbWriter.Enter
        ' FormLoadChk is False while the combo is refilled, so SelectedIndexChanged and the other
        ' gated handlers ignore the changes made during repopulation.
        FormLoadChk = False
        AddComboBoxOfNurse()
        FormLoadChk = True
    End Sub

    ''' <summary>
    ''' Choosing another writer reloads the current record date with the loader that matches
    ''' OptionIndex.
    ''' </summary>
    Private Sub cmbWriter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbWriter.SelectedIndexChanged
        If Not FormLoadChk Then Exit Sub
        Select Case OptionIndex
            Case 1
                History1(CurrentRecord.Ymd, False, False, False)
            Case Else
                History(CurrentRecord.Ymd, False, False)
        End Select
    End Sub

    Public Sub InitializeAndTriggerEvent(Optional dateValue As String = "")
        ' dateValue가 지정되지 않았다면 빈 문자열로; 그렇지 않으면 주어진 값으로 mtxtPastYmd.Text 설정
        Me.mtxtPastYmd.Text = dateValue

        ' KeyDown 이벤트 핸들러 수동 호출
        Dim e As New KeyEventArgs(Keys.Enter)
        mtxtPastYmd_KeyDown(Me.mtxtPastYmd, e)
    End Sub

    Public Sub KardexPastDoubleClickEvent(Optional DateValue As String = "", Optional TimeValue As String = "")


    End Sub

    ''' <summary>
    ''' A value-type bundle of patient and visit fields, all held as strings.
    ''' </summary>
    Public Structure GanhoRecord
        Public Saup As String
        Public Weibgu As String
        Public Chart As String
        Public Suname As String
        Public Ibymd As String
        Public bsCode As String
        Public Ymd As String
        Public Yuhyung As String
        Public Jinchal As String
        Public Jumin As String
        Public Sex As String
        Public Nai As String
        Public Teymd As String
        Public Fymd As String
    End Structure

    Public Delegate Sub PanelClickedEventHandler()

    ''' <summary>
    ''' Its Auto and nsAuto are Double, matching the nsAuto key type used by Important_Update.
    ''' </summary>
    Private Structure nsDRGRecord
        Public Auto As Double
        Public nsAuto As Double
        Public Ymd As String
        Public Chart As String
        Public Suname As String
        Public Sex As String
        Public Nai As String
        Public bsCode As String
        Public Code As String
        Public Neyong As String
        Public Chk As String
        Public Value As String
        Public Bigo As String
        Public Dc As String
        Public inDate As String
        Public Update As String
        Public dcDate As String
        Public inUser As String
        Public upUser As String
        Public dcUser As String
        Public inSign As String
        Public upSign As String
        Public dcSign As String
        Public inCert As String
        Public upCert As String
        Public dcCert As String
        Public COMNAME As String
        Public Etc1 As String
        Public Etc2 As String
        Public Etc3 As String
        Public Etc4 As String
        Public Etc5 As String
    End Structure

    ''' <summary>
    ''' Takes a start date, an end date and a keyword list.
    ''' </summary>
    Private Delegate Sub nsDelegate(sDt As Date, eDt As Date, ListKeyword As List(Of String))
End Class
