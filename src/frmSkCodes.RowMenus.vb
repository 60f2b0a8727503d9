' Row context-menu handlers for the code grid on this user control. They delete selected rows
' after a permission check, clear the first sheet, move the active row to the top with a
' recalculated start date, and swap license fields through a component loaded by reflection.
' KcRead fills the second sheet from KcData. historySkInsert queries stored codes and appends each
' one to the first sheet through LookupSkCode. The combo close-up handler reacts according to
' which column of the first sheet was edited. Several handlers read Public_Main.JR into a local,
' change Jr12 and assign the whole record back.
Option Explicit On

Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports cspCalculateStructure.clsCalculateStructure
Imports System.Text
Imports DevExpress.XtraBars.FloatingBar
Imports System.Collections.Generic
Imports cspModComSpread
Imports cspModComSpread.modComSpread
Imports cspModCommon

Partial Public Class frmSkCodes
    Inherits System.Windows.Forms.UserControl

    Private Sub 줄지우기_Click(sender As Object, e As EventArgs) Handles 줄지우기.Click
        ' Only a user whose aDelete field trims to "1" may delete; anyone else gets a message and
        ' no row is touched.
        If Trim(Public_Main.mUsrR.aDelete) <> "1" Then
            Msg(Public_Main.mUsrR.Name & "님은 `삭제`권한이 없습니다.!!" & vbCrLf & vbCrLf & "권한관리자에게 문의하세요.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If
        Dim sh As SheetView = SkSpread.Sheets(0)
        If sh.RowCount = 0 Then Exit Sub

        ' When IsBlockedSpread returns True, every row selected in the active column is removed;
        ' otherwise only the active row is.
        If IsBlockedSpread(SkSpread, 0) = True Then
            Dim intSelectedRowList As New List(Of Integer)

            ' Rows are gathered in ascending order, and only selection in the active column
            ' counts.
            For row As Integer = 0 To sh.RowCount - 1
                If sh.IsSelected(row, sh.ActiveColumnIndex) = True Then
                    intSelectedRowList.Add(row)
                End If
            Next

            Dim intdeleteRowNo As Integer
            Dim intdeletedNo As Integer
            For i As Integer = 0 To intSelectedRowList.Count - 1
                ' The offset assumes each SkRemoveRow call shifts later rows up by one. Selected
                ' rows 2, 5 and 6 become removals at 2, 4 and 4, which hit the original rows 2, 5
                ' and 6.
                intdeleteRowNo = intSelectedRowList(i) - intdeletedNo
                SkRemoveRow(intdeleteRowNo)

                intdeletedNo = intdeletedNo + 1
            Next
        Else
            SkRemoveRow(sh.ActiveRowIndex)
        End If

        sh = Nothing

        ' LeaveRow runs after both the multi-row path and the single-row path.
        LeaveRow()

    End Sub

    Private Sub 모두지우기_Click(sender As Object, e As EventArgs) Handles 모두지우기.Click
        Dim Spr = SkSpread.Sheets(0)
        ' Dropping to zero rows and then restoring 100 leaves 100 empty rows.
        Spr.RowCount = 0
        Spr.RowCount = 100

        ' A Jr12 value of "2" is reset to "1", and the modified record is assigned back to
        ' Public_Main.JR.
        If Trim(Public_Main.JR.Jr12) = "2" Then
            Dim jr As jrRecord = Public_Main.JR
            jr.Jr12 = "1"
            Public_Main.JR = jr
        End If

    End Sub

    Private Sub 주상병으로이동_Click(sender As Object, e As EventArgs) Handles 주상병으로이동.Click
        Dim Lcl = New ColumnIndexLookup5
        Lcl.Sheet = SkSpread.Sheets(0)
        Dim hd As New ColHeaderTagFunc(Of String, Integer)(AddressOf Lcl.GetColumnIndex)

        Dim tYmd As String
        Dim gYmd As String

        tYmd = Format(Public_Main.Schedule, "yyyyMMdd")

        Dim aRow = Lcl.Sheet.ActiveRowIndex

        ' Inserting a blank row at 0 pushes the active row down by one, hence aRow + 1. CopyRange
        ' with dataOnly False copies that whole row into row 0, and the old copy is then removed.
        ' With an active row of 3, row 4 is copied to 0 and removed, and the former rows 0 to 2
        ' become 1 to 3.
        Lcl.Sheet.AddRows(0, 1)
        aRow = aRow + 1
        Lcl.Sheet.CopyRange(aRow, 0, 0, 0, 1, Lcl.Sheet.ColumnCount, False)
        Lcl.Sheet.RemoveRows(aRow, 1)

        gYmd = Replace(Lcl.Sheet.Cells(0, hd("개시일자")).Text, "-", "")

        ' When Weibgu is "2" and Setup176 is "Y" in any case, the start date is the schedule date;
        ' otherwise GaesilCheck derives it.
        If Trim(Public_Main.JR.Weibgu) = "2" And UCase(WSREC.Setup176) = "Y" Then
            gYmd = tYmd
        Else
            gYmd = GaesilCheck(tYmd)
        End If

        '진행중 다시 상병으로 이동시 2면 1로 바뀜. 관련 조건 된게 상병으로 이동 조건

        Lcl.Sheet.Cells(0, hd("개시일자")).Value = gYmd

        ' Same Jr12 reset as when the sheet is cleared, applied after the row has been moved.
        If Trim(Public_Main.JR.Jr12) = "2" Then
            Dim jr As jrRecord = Public_Main.JR
            jr.Jr12 = "1"
            Public_Main.JR = jr
        End If

    End Sub

    Private Sub 면허변경_Click(sender As Object, e As EventArgs) Handles 면허변경.Click
        Dim Lcl = New ColumnIndexLookup6
        Lcl.Sheet = SkSpread.Sheets(0)
        Dim hd As New ColHeaderTagFunc(Of String, Integer)(AddressOf Lcl.GetColumnIndex)

        Dim Yuhyung As String
        Dim gYmd As String
        Dim gycd As String
        Dim gyno As String

        Dim tJichu As String
        Dim tJikun As String

        ' All inputs come from the active row: the start date without dashes, the first two
        ' characters of the "진" cell and the first character of the license-kind cell.
        gYmd = Replace(Lcl.Sheet.Cells(Lcl.Sheet.ActiveRowIndex, hd("개시일자")).Text, "-", "")

        Yuhyung = Strings.Left(Trim(Lcl.Sheet.Cells(Lcl.Sheet.ActiveRowIndex, hd("진")).Value), 2)

        gycd = Strings.Left(Trim(Lcl.Sheet.Cells(Lcl.Sheet.ActiveRowIndex, hd("면허종류")).Value), 1)
        gyno = Trim(Lcl.Sheet.Cells(Lcl.Sheet.ActiveRowIndex, hd("면허번호")).Value)

        ' JinchalCheck2 is called only when the license number cell is blank, and always before
        ' the exchange call.
        If Trim(gyno) = "" Then
            Call JinchalCheck2(Yuhyung, gYmd, gycd, gyno, "", "")
        End If

        tJichu = ""
        tJikun = ""

        ' The component is loaded from cspExchange.dll and called late-bound. The two output
        ' strings start empty and reach the grid only when LicenseExchange returns a true value.
        Dim tobj As Object = DllReflection("cspExchange.dll", "ClsExchange")
        Dim ReturnValue = tobj.LicenseExchange(DbConnection, gYmd, gycd, gyno, tJichu, tJikun, Public_Main.mUsrR, Public_Main.Hanbang)

        If ReturnValue Then
            Lcl.Sheet.Cells(Lcl.Sheet.ActiveRowIndex, hd("면허종류")).Value = Trim(tJichu)
            Lcl.Sheet.Cells(Lcl.Sheet.ActiveRowIndex, hd("면허번호")).Value = Trim(tJikun)

        End If

    End Sub

    ''' <summary>
    ''' Returns a start date in yyyyMMdd form. A blank chart number yields Ymd unchanged.
    ''' </summary>
    Private Function GaesilCheck(ByVal Ymd As String) As String
        Dim rRead As DataTable
        Dim SQL As String
        Dim jr As jrRecord

        ' The dotted fields Chungymd and Ibymd below belong to Public_Main.IT cast to ittRecord.
        With CType(Public_Main.IT, ittRecord)
            jr = Public_Main.JR
            Select Case Trim(jr.Chart)
                Case ""
                    GaesilCheck = Ymd
                Case Else
                    '01일자
                    If Trim(jr.Weibgu) = "1" Then
                        ' When the first character of Setup42 is "Y" in any case, Chungymd is
                        ' used; otherwise Ibymd is used. Either one falls back to Ymd when blank.
                        If UCase(Strings.Left(Trim(WSREC.Setup42), 1)) = "Y" Then
                            If Trim(.Chungymd) = "" Then
                                GaesilCheck = Ymd
                            Else
                                GaesilCheck = .Chungymd
                            End If
                        Else
                            If Trim(.Ibymd) = "" Then
                                GaesilCheck = Ymd
                            Else
                                GaesilCheck = .Ibymd
                            End If
                        End If
                        '투약일자
                    Else
                        ' The monthly table name uses the first six characters of jr.Ymd, but the
                        ' returned value takes its year and month from the Ymd parameter.
                        SQL = " SELECT jr_dd FROM " & JRTABLE & Strings.Left(jr.Ymd, 6) & " "
                        SQL = SQL & " WHERE jr_saup = '" & SqlText(jr.Saup) & "' "
                        SQL = SQL & " AND jr_weibgu = '" & SqlText(jr.Weibgu) & "' "
                        SQL = SQL & " AND jr_chart = '" & SqlText(jr.Chart) & "' "
                        SQL = SQL & " AND jr_yuhyung = '" & SqlText(jr.Yuhyung) & "' "
                        ' Rows with jr_dc '1' are skipped, and ascending order with LIMIT 1 picks
                        ' the earliest remaining day.
                        SQL = SQL & " AND jr_dc <> '1' "
                        SQL = SQL & " ORDER BY jr_dd ASC "
                        SQL = SQL & " LIMIT 1 "

                        rRead = My_SELECT(DbConnection, SQL, DBNAME & jr.Saup)

                        If rRead.Rows.Count = 0 Then
                            GaesilCheck = Ymd
                        Else
                            ' If Ymd starts with YYYYMM and jr_dd is "07", the result is YYYYMM07.
                            GaesilCheck = Strings.Left(Ymd, 6) & Trim(rRead.Rows(0).Item("jr_dd") & "")
                        End If


                        rRead = Nothing
                    End If
            End Select
        End With
    End Function

    Public Sub KcRead()
        Dim Lcl = New KcDisplayContext
        Dim jr As jrRecord
        Dim sh As SheetView
        Dim kcDates As List(Of KcModel)
        Dim includeKcJinJindan As Boolean
        jr = Public_Main.JR

        sh = SkSpread.Sheets(1)

        ' Layout is suspended while the second sheet is reset to 100 empty rows and refilled.
        SkSpread.SuspendLayout()
        sh.RowCount = 0
        sh.RowCount = 100

        kcDates = KcData.GetDisplayList(jr.Chart)
        If kcDates.Count <> 0 Then
            KcData.View.SetSheetData(sh, kcDates, 1)
            ' The start bound is jr.Ymd minus 90 days. The flag becomes True when any list item
            ' satisfies Lcl.IsOnOrAfterStart.
            Lcl.StartYmd = getDate(jr.Ymd, DateTime.MinValue).AddDays(-90).ToString("yyyyMMdd")
            includeKcJinJindan = kcDates.FindIndex(AddressOf Lcl.IsOnOrAfterStart) > -1
        End If

        SkSpread.ResumeLayout()

        ' The second tab is selected only when JINSU is set, the flag is True, Weibgu is "2", Auto
        ' is 0 and Setup129 is "1".
        If Public_Main.JINSU And includeKcJinJindan And Trim(jr.Weibgu) = "2" And jr.Auto = 0 And Trim(WSREC.Setup129) = "1" Then
            tabMain.SelectedTabIndex = 1
        End If

    End Sub

    Public Sub historySkInsert(ByVal Saup As String, ByVal Weibgu As String, ByVal Chart As String, ByVal Yuhyung As String, ByVal Jinchal As String, ByVal Ymd As String, ByVal Chojae As String, Optional ByVal bohunGubun As String = "00",
                               Optional ByVal tHanbang As Boolean = False)
        Dim rRead As DataTable
        Dim SQL As String

        Dim With1 As jrRecord
        Dim Ddtable As String

        With1 = Public_Main.JR

        ' Only stored rows with dd_gubun 'C' are read, in dd_dup order. With an empty Chojae the
        ' query filters by chart and date alone; otherwise it also filters by Weibgu and Saup.
        Ddtable = DDTABLESeek(Chart, tHanbang)

        If Chojae = "" Then
            SQL = " SELECT dd_code, dd_myung FROM " & Ddtable & " "
            SQL = SQL & " WHERE dd_chart = '" & SqlText(Chart) & "' "
            SQL = SQL & " AND dd_ymd= '" & SqlText(Ymd) & "' "
            SQL = SQL & " AND dd_gubun = 'C' "

            ' The extra dd_jinchal filter applies when the patient setup for JR.Saup has kSetup10
            ' "M" or kSetup28 "Y", JR.Weibgu is "2" and Setup250 is "Y". This branch filters on
            ' JR.Jinchal rather than the Jinchal argument.
            If (UCase(Trim(PatientSetupRecords(With1.Saup).kSetup10)) = "M" Or UCase(Trim(PatientSetupRecords(With1.Saup).kSetup28)) = "Y") And Trim(With1.Weibgu) = "2" And Trim(WSREC.Setup250) = "Y" Then
                SQL = SQL & " AND dd_jinchal = '" & SqlText(With1.Jinchal) & "' "
                ' The dd_etc1 filter is added only for Yuhyung "04" or "05", with both setups
                ' enabled and a bohunGubun other than the default "00".
                If Trim(Weibgu) = "2" And UCase(WSREC.Setup122) = "Y" And UCase(WSREC.Setup189) = "Y" And (Trim(Yuhyung) = "04" Or Trim(Yuhyung) = "05") And Trim(bohunGubun) <> "00" Then
                    SQL = SQL & " AND dd_etc1 = '" & SqlText(bohunGubun) & "' "
                End If
            End If

            SQL = SQL & " ORDER BY dd_dup ASC"
        Else
            SQL = " SELECT * FROM " & Ddtable & " "
            SQL = SQL & " WHERE dd_chart = '" & SqlText(Chart) & "' "
            SQL = SQL & " AND dd_ymd= '" & SqlText(Ymd) & "' "
            SQL = SQL & " AND dd_weibgu= '" & SqlText(Weibgu) & "' "
            SQL = SQL & " AND dd_saup = '" & SqlText(Saup) & "' "

            ' Same conditions as the empty-Chojae branch, but this one filters on the Jinchal
            ' argument.
            If (UCase(Trim(PatientSetupRecords(With1.Saup).kSetup10)) = "M" Or UCase(Trim(PatientSetupRecords(With1.Saup).kSetup28)) = "Y") And Trim(With1.Weibgu) = "2" And Trim(WSREC.Setup250) = "Y" Then
                SQL = SQL & " AND dd_jinchal = '" & SqlText(Jinchal) & "' "
                If Trim(Weibgu) = "2" And UCase(WSREC.Setup122) = "Y" And UCase(WSREC.Setup189) = "Y" And (Trim(Yuhyung) = "04" Or Trim(Yuhyung) = "05") And Trim(bohunGubun) <> "00" Then
                    SQL = SQL & " AND dd_etc1 = '" & SqlText(bohunGubun) & "' "
                End If
            End If

            SQL = SQL & " AND dd_gubun = 'C' "
            SQL = SQL & " ORDER BY dd_dup ASC "
        End If


        rRead = My_SELECT(DbConnection, SQL, WSREC.DBDir)

        Dim FirstRow As Integer

        If rRead.Rows.Count > 0 Then
            With SkSpread.Sheets(0)
                ' Writing starts just below the last row holding data, so existing rows are kept
                ' and each stored code fills the next row along with its dd_myung name.
                FirstRow = .GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                For Each Row As DataRow In rRead.Rows
                    FirstRow = FirstRow + 1

                    Dim skCode As String = Trim(Row("dd_code") & "")
                    LookupSkCode(skCode, FirstRow, False, False, True, Trim(Row("dd_myung") & ""), "")
                Next
            End With
        End If
        rRead = Nothing
    End Sub

    Private Sub sprCBSk_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles SkSpread.ComboCloseUp
        ' Only edits on the first sheet are handled.
        If SkSpread.ActiveSheetIndex <> 0 Then Exit Sub

        Dim sh As SheetView = SkSpread.Sheets(0)
        Dim editor As GrapeCity.Win.Spread.InputMan.CellType.GcComboBoxEditingControl
        editor = clsSpread.GcComboCellController.GetGcComboBoxEditingControl(e)
        Dim skCode As String = Trim(sh.Cells(e.Row, sh.Columns("코드").Index).Value)

        ' One static TextCellType is shared by all calls, and the cell that just closed is
        ' switched to it.
        Static _textCellType As New FarPoint.Win.Spread.CellType.TextCellType()
        sh.Cells(e.Row, e.Column).CellType = _textCellType

        If editor IsNot Nothing OrElse skCode <> "" Then
            Select Case e.Column
                Case sh.Columns("명칭").Index
                    If editor IsNot Nothing Then
                        ' A StringBuilder selection is copied as text into "명칭2". Any other
                        ' selected value is treated as a code: LookupSkCode fills the row from it,
                        ' and the value is then put back into the editor.
                        If TypeOf DirectCast(editor, GrapeCity.Win.Spread.InputMan.CellType.GcComboBox).SelectedValue Is StringBuilder Then
                            Dim ll As StringBuilder = DirectCast(DirectCast(editor, GrapeCity.Win.Spread.InputMan.CellType.GcComboBox).SelectedValue, StringBuilder)
                            modComSpread.CellX(sh, e.Row, "명칭2").Value = ll.ToString
                        Else
                            Dim myVariable = DirectCast(editor, GrapeCity.Win.Spread.InputMan.CellType.GcComboBox).SelectedValue
                            LookupSkCode(myVariable, e.Row, False, False, False, DirectCast(editor, GrapeCity.Win.Spread.InputMan.CellType.GcComboBox).SelectedText, "")
                            DirectCast(editor, GrapeCity.Win.Spread.InputMan.CellType.GcComboBox).SelectedValue = myVariable
                        End If

                    End If

                    If KeyEnter_SelectDown = True Then
                        LastFocus()
                    End If

                Case sh.Columns("주").Index
                    ' When the "주" value starts with "1", a code missing from vcodeinsk ends the
                    ' handler before the special-symbol combo is set up and before any key is
                    ' sent.
                    If Trim(Strings.Left(Trim(sh.Cells(e.Row, sh.Columns("주").Index).Value), 1)) = "1" Then

                        If VcodeinSkBool(skCode) = False Then
                            Exit Sub
                        End If
                        skSpecialComboSet(e.Row, skCode)

                        sh.SetActiveCell(e.Row, sh.Columns("특정기호").Index)

                    End If

                    ' In AutoIt syntax "!{Down}" sends Alt+Down to the focused control. This key
                    ' is sent for every close-up in this column that is not stopped by the check
                    ' above.
                    AutoIt.AutoItX.Send("!{Down}", 0)

                Case sh.Columns("특정기호").Index
                    ' LeaveRow runs only when SkChange is True and the row has a code.
                    If SkChange = True Then
                        If Trim(sh.Cells(e.Row, sh.Columns("코드").Index).Value) <> "" Then
                            Call LeaveRow()
                        End If
                    End If
            End Select

            sh = Nothing
        End If

    End Sub

    Private Function VcodeinSkBool(ByVal skCode As String) As Boolean
        Dim SQL As String

        ' Dots are removed before the lookup, so "A01.2" is matched as "A012". Only rows with
        ' vis_gubun '0' count, and any match returns True.
        SQL = String.Format(" SELECT * FROM vcodeinsk WHERE vis_skcode = '{0}' AND vis_gubun = '0' ", SqlText(Replace(skCode, ".", "")))
        Dim vcodeinsk = My_SELECT(DbConnection, SQL, WSREC.DBDir)

        Dim result As Boolean

        If vcodeinsk.Rows.Count > 0 Then
            result = True
        Else
            result = False
        End If

        Return result

    End Function

    ''' <summary>
    ''' Appending "" turns Nothing into an empty string. Backslashes and single quotes are then
    ''' doubled for use inside quoted SQL literals, so a'b\c becomes a''b\\c.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        Return (value & "").Replace("\", "\\").Replace("'", "''")
    End Function

End Class
