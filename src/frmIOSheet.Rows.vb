' Handles row-level editing of intake/output data in two FarPoint grids: the current sheet sprIO
' and the history list sprIOHistory. A right-click on either grid opens ctmsDel and stores that
' grid in the menu's Tag, and the delete item passes the grid's active row to LineDelete.
' Double-clicking a history row either copies its nsIORecord into the first empty sprIO row or
' puts lblDay into edit mode for that record's date and calls IOSheetLoad. Scrolling the history
' grid to its last row calls IOSheetLoad_History with the last row's date tag. lblDay.Tag holds
' the edit date and is Nothing in same-day mode.
Imports ComPublic.clsSection.Fluid
Imports cspModCommon.modCommon
Imports DevExpress.XtraEditors
Imports Newtonsoft.Json

Partial Public Class frmIOSheet
    Inherits System.Windows.Forms.UserControl

    '1. 변수

    '2. 함수
#Region "   변수"

    ''' <summary>
    ''' Record kept in the Tag of column 0 of a history row; the double-click handler reads it back
    ''' from there and passes it to ioSpreadInsert.
    ''' </summary>
    Public Structure nsIORecord
        Dim Auto As Double
        Dim itAuto As Double
        Dim Ibymd As String
        Dim Ymd As String
        Dim Check As String
        Dim Saup As String
        Dim Chart As String
        Dim Yuhyung As String
        Dim Jinchal As String
        Dim bsCode As String
        Dim Suname As String
        Dim Nai As String
        Dim Sex As String
        Dim Jumin As String
        Dim ibTerm As Long
        Dim Shift As String
        Dim ioTime As String
        Dim Nurse As String
        Dim Batch As String
        Dim batchTime As String
        Dim in_Index As String
        Dim in_DietG As Double
        Dim in_DietCC As Double
        Dim in_DietCal As Double
        Dim in_Water As Double
        Dim in_Etc As String
        Dim in_EtcCc As Double
        Dim in_EtcCal As Double
        Dim in_FluidName As String
        Dim in_FluidTime As String
        Dim in_FluidCc As Double
        Dim in_Fluid As Double
        Dim in_TotalCc As Double
        Dim in_TotalCal As Double
        Dim in_Spare1 As Double
        Dim in_Spare2 As Double
        Dim in_Spare3 As Double
        Dim in_Spare4 As Double
        Dim in_Spare5 As Double
        Dim out_UrineFreq As Long
        Dim out_Urine As Double
        Dim out_Stool As Double
        Dim out_StoolNum As Double
        Dim out_Vomit As Double
        Dim out_Etc As Double
        Dim out_Total As Double
        Dim out_Spare1 As Double
        Dim out_Spare2 As Double
        Dim out_Spare3 As Double
        Dim out_Spare4 As Double
        Dim out_Spare5 As Double
        Dim Dc As String
        Dim inDate As String
        Dim Update As String
        Dim dcDate As String
        Dim inUser As String
        Dim upUser As String
        Dim dcUser As String
        Dim inSign As String
        Dim upSign As String
        Dim dcSign As String
        Dim inCert As String
        Dim upCert As String
        Dim dcCert As String
        Dim Etc1 As String
        Dim Etc2 As String
        Dim Etc3 As String
        Dim Etc4 As String
        Dim Etc5 As String
        Dim nHistory As Boolean
    End Structure

#End Region

    ''' <summary>
    ''' The database delete runs only when the row's Auto cell is above zero; otherwise only the
    ''' grid row is removed. When PopupMsg is True, answering No leaves both the database and the
    ''' grid untouched.
    ''' </summary>
    Private Sub LineDelete(Spread As FarPoint.Win.Spread.FpSpread, Row As Integer, Optional PopupMsg As Boolean = False)
        Dim sp As FarPoint.Win.Spread.SheetView = Spread.Sheets(0)

        Dim nAuto As Integer = CInt(returnDec(sp.Cells(Row, sp.Columns("Auto").Index).Value))
        Dim tsvYmd As String
        If nAuto > 0 Then
            tsvYmd = Trim(lblDay.Tag)
            ' The confirmation shows the edit date from lblDay.Tag, or WardRecord.Ymd when the
            ' label is in same-day mode.
            If tsvYmd = "" Then tsvYmd = WardRecord.Ymd
            If PopupMsg Then
                If Msg(WardRecord.Suname & "(" & WardRecord.Chart & ") 님의 " & Format(Val(tsvYmd), "0000년 00월 00일") & " 해당 줄 데이터를 삭제하시겠습니까?", _
                    MessageBoxButtons.YesNo, 1, "") = vbNo Then Exit Sub
            End If
            ' The delete by Auto key runs inside Transaction on DbConnection.
            Transaction(DbConnection, Sub() mDeleteByAuto(nAuto))
        End If

        Select Case Spread.Name

            Case sprIO.Name
                IOSheetLoad_History("", False)
            Case sprIOHistory.Name
                ' Before the history row is removed, its non-empty date, shift, time and writer
                ' values are copied to the row below, so the next row keeps them after the
                ' deletion. This is skipped when the deleted row is the last one.
                If sp.RowCount > Row + 1 Then
                    Dim tsvIbYmd As String = Trim(sp.Cells(Row, sp.Columns("일자").Index).Value)
                    Dim tsvGubun As String = Trim(sp.Cells(Row, sp.Columns("구분").Index).Value)
                    Dim tsvTime As String = Trim(sp.Cells(Row, sp.Columns("시간").Index).Value)
                    Dim tsvWriter As String = Trim(sp.Cells(Row, sp.Columns("작성자").Index).Value)
                    If tsvIbYmd <> "" Then
                        sp.Cells(Row + 1, sp.Columns("일자").Index).Value = tsvIbYmd
                    End If
                    If tsvGubun <> "" Then
                        sp.Cells(Row + 1, sp.Columns("구분").Index).Value = tsvGubun
                    End If
                    If tsvTime <> "" Then
                        sp.Cells(Row + 1, sp.Columns("시간").Index).Value = tsvTime
                    End If
                    If tsvWriter <> "" Then
                        sp.Cells(Row + 1, sp.Columns("작성자").Index).Value = tsvWriter
                    End If
                End If
                IOSheetLoad(True)
        End Select

        ' The grid row is removed after the load call for either grid, and also when Auto was
        ' zero.
        sp.RemoveRows(Row, 1)
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        mSearch()
    End Sub

    ''' <summary>
    ''' An empty Gubun sets same-day mode ("당일"), with a blue gradient and Tag cleared. Any other
    ''' value sets edit mode ("수정"), turns the label green and stores Ymd in Tag, which LineDelete
    ''' then uses as the date.
    ''' </summary>
    Private Sub lblUpdate(Optional ByVal Gubun As String = "", Optional ByVal Ymd As String = "")


        If Gubun = "" Then
            lblDay.Text = "당" & vbCrLf & "일"
            lblDay.BackgroundStyle.BackColor = Color.FromArgb(55, 100, 160)
            lblDay.BackgroundStyle.BackColor2 = Color.FromArgb(191, 219, 255)
            lblDay.Tag = Nothing
        Else
            lblDay.Text = "수" & vbCrLf & "정"
            lblDay.BackgroundStyle.BackColor = Color.Green
            lblDay.BackgroundStyle.BackColor2 = Color.Green
            lblDay.Tag = Ymd

        End If

    End Sub
    Private Sub sprIOHistory_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprIOHistory.CellDoubleClick

        Dim sp As FarPoint.Win.Spread.SheetView = sprIOHistory.Sheets(0)

        If sp.RowCount = 0 Then Exit Sub
        ' Only rows whose column-0 Tag holds an nsIORecord can be repeated or edited.
        If TypeOf sp.Cells(sp.ActiveRowIndex, 0).Tag Is nsIORecord Then

        Else
            Exit Sub
        End If

        Dim tsvRec As nsIORecord = sp.Cells(sp.ActiveRowIndex, 0).Tag

        ' ioTime is read as HHMM, so "0930" is shown as 09시 30분. Button 1 repeats the entry,
        ' button 2 edits that date, and anything else cancels.
        Select Case MyMsg(Format(Val(tsvRec.Ymd), "0000년 00월 00일") & " " & Strings.Left(tsvRec.ioTime, 2) & "시 " & Mid(tsvRec.ioTime, 3, 2) & "분의 정보를 반복 " & vbCrLf & " 또는 " & vbCrLf & Format(Val(tsvRec.Ymd), "0000년 00월 00일") & "의 정보를 수정하겠습니까?", _
                        "반복", "수정", "취소", 1, "예 시 상 사 (주)")
            Case 1
                ' The record is reloaded by its Auto key before copying, and the copy stops if
                ' that read fails.
                If Not nsIOSheetReadFromAuto(tsvRec.Auto, tsvRec, "", "", "", "", False) Then
                    Exit Sub
                End If

                Dim sp2 As FarPoint.Win.Spread.SheetView = sprIO.Sheets(0)
                ' Get_EmptyRow returns -1 when every sprIO row already has data, and nothing is
                ' inserted in that case.
                Dim Row As Integer = Get_EmptyRow()
                If Row = -1 Then Exit Sub

                sp2.Cells(Row, sp2.Columns("구분").Index).Value = tsvRec.Shift
                ' Converts HHMM to HH:MM; for example "0930" becomes "09:30".
                sp2.Cells(Row, sp2.Columns("시간").Index).Value = Strings.Left(tsvRec.ioTime, 2) & ":" & Mid(tsvRec.ioTime, 3, 2)

                sp2.Cells(Row, sp2.Columns("종류").Index).Value = tsvRec.in_Index


                ' Setting Auto to 0 makes the copied row count as unsaved, so LineDelete would
                ' only remove it from the grid rather than deleting the source record.
                tsvRec.Auto = 0
                tsvRec.nHistory = True
                ioSpreadInsert(sprIO.Sheets(0), Row, tsvRec, False)
                ' Scrolls so that the row above the inserted one is at the top of the viewport.
                sprIO.SetViewportTopRow(0, Row - 1)

                sp2.SetActiveCell(Row, sp2.Columns("Dietg").Index)

            Case 2
                lblUpdate("1", tsvRec.Ymd)

                IOSheetLoad(False)
            Case Else

                Exit Sub
        End Select

    End Sub

    ''' <summary>
    ''' Scans rows from the top and returns the first row whose cells from Dietg through Etc all
    ''' trim to "", ignoring the Totalcc, Totalkcal and Total columns. For example, if row 0 has
    ''' Dietg "200" and row 1 has only Totalcc filled, it returns 1. It assumes Dietg through Etc
    ''' form a contiguous column range.
    ''' </summary>
    Private Function Get_EmptyRow() As Integer
        Dim sp As FarPoint.Win.Spread.SheetView = sprIO.Sheets(0)
        Dim i As Integer
        Dim j As Integer

        Dim chk As Boolean

        For i = 0 To sp.RowCount - 1
            chk = False

            For j = sp.Columns("Dietg").Index To sp.Columns("Etc").Index
                Select Case j
                    Case sp.Columns("Totalcc").Index, sp.Columns("Totalkcal").Index, sp.Columns("Total").Index

                    Case Else
                        If Trim(sp.Cells(i, j).Value) <> "" Then
                            chk = True
                        End If
                End Select
            Next

            If chk = False Then
                Return i
            End If

        Next

        Return -1
    End Function

    ''' <summary>
    ''' Clears the same column range that Get_EmptyRow checks and keeps the total columns, so a
    ''' cleared row is then found as empty there.
    ''' </summary>
    Private Sub SprIO_DataClear(Row As Integer)
        Dim sp As FarPoint.Win.Spread.SheetView = sprIO.Sheets(0)
        Dim i As Integer
        For i = sp.Columns("Dietg").Index To sp.Columns("Etc").Index
            Select Case i
                Case sp.Columns("Totalcc").Index, sp.Columns("Totalkcal").Index, sp.Columns("Total").Index
                Case Else
                    sp.Cells(Row, i).Value = Nothing
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Shared by both grids. It acts only on right-clicks in body cells while InputPanel is
    ''' visible.
    ''' </summary>
    Private Sub sprIO_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprIO.CellClick, sprIOHistory.CellClick
        If e.ColumnHeader Then Exit Sub
        If e.Button <> MouseButtons.Right Then Exit Sub
        Dim cs As FarPoint.Win.Spread.FpSpread = sender
        If InputPanel.Visible = False Then Exit Sub
        ' Moving the active cell to the clicked cell makes the delete item act on the row that was
        ' right-clicked.
        If e.Row > -1 And e.Column > -1 Then cs.Sheets(0).SetActiveCell(e.Row, e.Column)

        ' 줄삭제_Click reads this Tag to know which grid to delete from.
        ctmsDel.Tag = sender
        ctmsDel.Show(Windows.Forms.Cursor.Position)

        ' These column indexes always come from sprIO's sheet, so for history clicks a register
        ' item appears whenever the clicked column index matches that sprIO column.
        If e.Column = sprIO.Sheets(0).Columns("Etc내용").Index Then
            cmsBtn_Etc내용등록.Visible = True
        Else
            cmsBtn_Etc내용등록.Visible = False
        End If

        If e.Column = sprIO.Sheets(0).Columns("Fluid종류").Index Then
            cmsBtn_Fulid종류등록.Visible = True
        Else
            cmsBtn_Fulid종류등록.Visible = False
        End If

        If e.Column = sprIO.Sheets(0).Columns("Diet종류").Index Then
            Diet종류등록ToolStripMenuItem.Visible = True
        Else
            Diet종류등록ToolStripMenuItem.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Deletes the active row of the grid stored by the right-click handler, asking for
    ''' confirmation first.
    ''' </summary>
    Private Sub 줄삭제_Click(sender As Object, e As EventArgs) Handles 줄삭제.Click
        Dim cs As FarPoint.Win.Spread.FpSpread = ctmsDel.Tag

        LineDelete(cs, cs.Sheets(0).ActiveRowIndex, True)

    End Sub

    Private Sub sprIOHistory_TopChange(sender As Object, e As FarPoint.Win.Spread.TopChangeEventArgs) Handles sprIOHistory.TopChange
        Dim lastRow As Integer = sprIOHistory.GetViewportBottomRow(0)

        Dim sp As FarPoint.Win.Spread.SheetView = sprIOHistory.Sheets(0)


        If sp.RowCount < 1 Then Exit Sub
        ' More history loads only when the viewport's bottom row index is the last row.
        If lastRow <> sprIOHistory.Sheets(0).RowCount - 1 Then
            Exit Sub
        End If


        ' The date is taken from the Tag of the last row's 일자 cell, not its displayed value. It is
        ' passed with True, while LineDelete calls IOSheetLoad_History with an empty date and
        ' False.
        Dim tsvYmd As String = Trim(sp.Cells(sp.RowCount - 1, sp.Columns("일자").Index).Tag)

        IOSheetLoad_History(tsvYmd, True)
    End Sub
End Class
