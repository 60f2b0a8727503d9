' A partial user control that edits a progress note in the rich text box txtProgress and connects
' it to the history grid sprHis. Formatting buttons, color pickers and font controls change only
' the current selection's font or color. The edit menu items send keystrokes instead, so they act
' on whichever control has keyboard focus. In the history grid, a click or double-click on a row
' whose column-2 tag is "1" loads that stored record for editing and keeps its prog_auto in
' lblSelected.Tag through SelectRemember; other rows have their text copied into the editor.
' FormLoadChk is shared by many handlers: while it is False, they ignore changes that the code
' makes itself.
Imports cspModCommon
Imports cspModCommon.modCommon

Partial Public Class frmDoctorRecords

    Inherits System.Windows.Forms.UserControl
    Implements IDoctorRecord
    Implements IProgressNoteObserver


    ''' <summary>
    ''' Kicho 파일에 있음...
    ''' </summary>
    Private Sub btnSymp_Click(sender As Object, e As EventArgs) Handles btnSymp.Click
        Dim a As String
        ' BatchCcAdd is called on clsKicho, which is loaded by reflection from cspKicho.dll; a
        ' blank or whitespace-only result leaves the note unchanged.
        a = DllReflection("cspKicho.dll", "clsKicho").BatchCcAdd(WSREC, DbConnection, "01", Public_Main.mUsrR, Public_Main.PJINCHAL)

        If Trim(a) <> "" Then
            ' An empty note takes the returned text as it is; otherwise the text is appended on a
            ' new line so the existing text is kept.
            If Trim(txtProgress.Text) = "" Then
                txtProgress.Text = a
            Else
                txtProgress.Text &= vbCrLf & a
            End If
        End If
    End Sub


    'chkAll
    Private Sub chkAll_CheckedChanged(sender As Object, e As EventArgs) Handles chkAll.CheckedChanged
        If FormLoadChk = False Then Exit Sub
        Dim MsgText As String = IIf(ProgGubun = "A", "경과기록", "의사지시기록")
        ' While a load is still running, the checkbox is flipped back; FormLoadChk is dropped
        ' around the revert so that setting Checked does not run this handler again.
        If ProgIng Then
            Msg(MsgText & "이 로딩 중입니다. 잠시만 기다리세요", MessageBoxButtons.OK, 1, "")
            FormLoadChk = False
            chkAll.Checked = IIf(chkAll.Checked, False, True)
            FormLoadChk = True
            Exit Sub
        End If
        ' The setting is saved before the reload, and the controls stay disabled while
        ' ProgressRead rebuilds the history.
        AllLoadSettingSave()
        ControlEanbled(False)

        ProgressRead(Public_Main.JR, Public_Main.IT, Public_Main.JR.Ymd, False, False, False)
        ControlEanbled(True)
    End Sub


    ''' <summary>
    ''' With progAuto = 0 there is no stored record selected: the label is hidden, delete is
    ''' disabled and the date picker can be changed. A nonzero id shows lblTxt, enables delete and
    ''' fixes the date to the record's date. lblSelected.Tag always holds the id, so btnCancel's
    ''' SelectRemember("", 0) clears the selection.
    ''' </summary>
    Private Sub SelectRemember(lblTxt As String, progAuto As Integer)
        If progAuto = 0 Then
            lblSelected.Visible = False
            btnDelete.Enabled = False
            lblSelected.Text = ""
        Else
            lblSelected.Visible = True
            btnDelete.Enabled = True
            lblSelected.Text = lblTxt
        End If
        lblSelected.Tag = progAuto

        If progAuto = 0 Then
            dtiYmd.Enabled = True
        Else
            dtiYmd.Enabled = False
        End If
    End Sub


    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        With CType(Public_Main.JR, cspCalculateStructure.clsCalculateStructure.jrRecord)
            txtProgress.Text = ""
            _loadingText = ""

            chkImportant.Checked = False

            ' An eight-digit yyyyMMdd value formats to yyyy-MM-dd, which IsDate accepts; any other
            ' value falls back to today.
            If IsDate(Format(Val(.Ymd), "0000-00-00")) = True Then
                dtiYmd.Value = CDate(Format(Val(.Ymd), "0000-00-00"))
            Else
                dtiYmd.Value = Date.Now
            End If

            dtiTime.Value = Date.Now

            SelectRemember("", 0)

            ' After the editor is reset, the history is reloaded and the saved font is applied
            ' again.
            ProgressRead(Public_Main.JR, Public_Main.IT, Public_Main.JR.Ymd, False, False, False)
            FontSettingLoad()
        End With
    End Sub

    'mnuCancel
    Private Sub mnuCancel_Click(sender As Object, e As EventArgs) Handles mnuCancel.Click
        ' AutoIt sends the key chord to the window that has focus, so these menu items never call
        ' txtProgress directly.
        AutoIt.AutoItX.Send("^{Z}")
    End Sub
    'mnuCopy
    Private Sub mnuCopy_Click(sender As Object, e As EventArgs) Handles mnuCopy.Click
        AutoIt.AutoItX.Send("^{C}")
    End Sub
    'mnuCut
    Private Sub mnuCut_Click(sender As Object, e As EventArgs) Handles mnuCut.Click
        AutoIt.AutoItX.Send("^{X}")
    End Sub

    'mnuPaste
    Private Sub mnuPaste_Click(sender As Object, e As EventArgs) Handles mnuPaste.Click
        Try
            ' This rewrites the clipboard with only its RTF content, so the paste inserts
            ' formatted text. When there is no RTF, GetText returns an empty string and SetText
            ' rejects it; the empty Catch then lets the paste go ahead with the clipboard as it
            ' was.
            Clipboard.SetText(Clipboard.GetText(TextDataFormat.Rtf), TextDataFormat.Rtf)
        Catch ex As Exception
        End Try
        AutoIt.AutoItX.Send("^{V}")
    End Sub
    'mnuDel
    Private Sub mnuDel_Click(sender As Object, e As EventArgs) Handles mnuDel.Click
        AutoIt.AutoItX.Send("{Del}")
    End Sub


    'btnBold
    'btnItalic
    'btnUnderline
    'btnStrike
    Private Sub btnBold_Click(sender As Object, e As EventArgs) Handles btnBold.Click,
                                                                        btnItalic.Click,
                                                                        btnUnderline.Click,
                                                                        btnStrike.Click

        ' SelectionFont is Nothing when the selection mixes fonts, so the box's own font is used
        ' as the base.
        Dim oldFont = txtProgress.SelectionFont
        If oldFont Is Nothing Then oldFont = txtProgress.Font

        Dim newFont As FontStyle
        Dim rst As Boolean = False

        ' Each button selects one style flag, and rst records whether the base font already has
        ' that flag.
        Select Case sender.Name
            Case btnBold.Name
                newFont = FontStyle.Bold
                If oldFont.Bold = True Then rst = True
            Case btnItalic.Name
                newFont = FontStyle.Italic
                If oldFont.Italic = True Then rst = True
            Case btnUnderline.Name
                newFont = FontStyle.Underline
                If oldFont.Underline = True Then rst = True
            Case btnStrike.Name
                newFont = FontStyle.Strikeout
                If oldFont.Strikeout = True Then rst = True
        End Select

        ' This toggles the flag: if it is set, And Not clears it, otherwise Or adds it. For
        ' example, a Bold|Italic selection with Bold clicked becomes Italic only.
        If oldFont IsNot Nothing AndAlso rst = True Then
            txtProgress.SelectionFont = New Font(oldFont, oldFont.Style And Not newFont)
        Else
            txtProgress.SelectionFont = New Font(oldFont, oldFont.Style Or newFont)
        End If

    End Sub


    ''' <summary>
    ''' The text-color and back-color pickers share this method, and isBackColor decides which
    ''' selection property receives the picked color.
    ''' </summary>
    Private Sub SetSelectionColors(ByVal cp As DevComponents.DotNetBar.ColorPickerDropDown, _
           ByVal isBackColor As Boolean)
        If FormLoadChk = False Then Exit Sub
        If isBackColor Then
            txtProgress.SelectionBackColor = cp.SelectedColor
        Else
            txtProgress.SelectionColor = cp.SelectedColor
        End If
    End Sub

    Private Sub btnTextColor_SelectedColorChanged(sender As Object, e As EventArgs) Handles btnTextColor.SelectedColorChanged
        SetSelectionColors(CType(sender, DevComponents.DotNetBar.ColorPickerDropDown), False)
    End Sub

    Private Sub cpBackColor_SelectedColorChanged(sender As Object, e As EventArgs) Handles cpBackColor.SelectedColorChanged
        SetSelectionColors(CType(sender, DevComponents.DotNetBar.ColorPickerDropDown), True)
    End Sub


    Private Sub iiFontSize_ValueChanged(sender As Object, e As EventArgs) Handles iiFontSize.ValueChanged
        If FormLoadChk = False Then Exit Sub
        Dim oldFont = txtProgress.SelectionFont
        If oldFont Is Nothing Then oldFont = txtProgress.Font
        ' The new font is built from the family and size only, so the selection takes a regular
        ' style.
        Dim newFont As New Font(oldFont.FontFamily, CSng(iiFontSize.Value))
        txtProgress.SelectionFont = newFont
    End Sub

    Private Sub cmbFontStyle_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFontStyle.SelectedIndexChanged
        If FormLoadChk = False Then Exit Sub
        If Trim(cmbFontStyle.SelectedItem.ToString) = "" Then
        End If

        Try
            Dim oldFont = txtProgress.SelectionFont
            If oldFont Is Nothing Then oldFont = txtProgress.Font
            ' As with the size box, only the name and current size are used; any exception from
            ' building the font is swallowed and the selection stays as it was.
            Dim newFont As New Font(cmbFontStyle.SelectedItem.ToString, oldFont.Size)
            txtProgress.SelectionFont = newFont
        Catch
        End Try
    End Sub

    'sprHis 과거내역 키다운
    Private Sub sprHis_KeyDown(sender As Object, e As KeyEventArgs) Handles sprHis.KeyDown
        ' Only the first sheet responds; Ctrl+F starts a keyword search that reports back through
        ' HistoryLoad_Keyword.
        If sprHis.ActiveSheetIndex <> 0 Then Exit Sub

        If e.Control = True AndAlso e.KeyCode = Keys.F Then
            clsKeyword.Search(modEMRWardRecord.Gan.Ymd, sprHis, New docDelegate(AddressOf HistoryLoad_Keyword), Nothing)
        ElseIf e.KeyCode = Keys.Enter Then

            With sprHis.ActiveSheet
                If .RowCount = 0 Then Exit Sub
                ' Rows whose column-2 tag is "1" stay locked; for other rows, Enter on the 작성일자
                ' column unlocks that cell for editing.
                If IIf(Trim(.Cells(.ActiveRowIndex, 2).Tag) = "1", True, False) = True Then Exit Sub
                If .ActiveColumnIndex = .Columns("작성일자").Index Then
                    .Cells(.ActiveRowIndex, .ActiveColumnIndex).Locked = False
                End If
            End With

        End If
    End Sub

    'sprHis
    'sprHis_CellClick
    Private Sub sprHis_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprHis.CellClick
        ' Header clicks and the other sheets are ignored.
        If sprHis.ActiveSheetIndex <> 0 OrElse e.ColumnHeader = True Then Exit Sub

        With sprHis.ActiveSheet
            If .RowCount = 0 Then Exit Sub

            ' The clicked cell is made active first, because ProgressImportantSet later updates
            ' the row at ActiveRowIndex.
            .SetActiveCell(e.Row, e.Column)
            If IIf(Trim(.Cells(e.Row, 2).Tag) = "1", True, False) = True Then
                If e.Button = MouseButtons.Right Then

                    ' A right-click on a saved record (auto > 0) puts its model into
                    ' mnuImportant.Tag for the menu handlers; the change-history item is shown
                    ' only when mUsrR.Part is "9".
                    If TypeOf .Cells(e.Row, 1).Tag Is ProgressNoteModel Then
                        Dim p = CType(.Cells(e.Row, 1).Tag, ProgressNoteModel)

                        If p.auto > 0 Then
                            변경이력확인.Visible = Public_Main.mUsrR.Part = "9"
                            mnuImportant.Tag = p
                            mnuImportant.Show(Cursor.Position)
                        End If
                    End If
                End If

            Else

                ' On other rows, a left-click locks the date cell, and a right-click unlocks it
                ' and sends Enter.
                If e.Column = .Columns("작성일자").Index Then
                    Select Case e.Button
                        Case MouseButtons.Left
                            .Cells(e.Row, e.Column).Locked = True
                        Case MouseButtons.Right
                            .Cells(e.Row, e.Column).Locked = False
                            AutoIt.AutoItX.Send("{enter}")
                    End Select
                End If

            End If
        End With

    End Sub

    'sprHis 수정이력확인
    Private Sub 수정이력확인ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 변경이력확인.Click
        Dim ls As List(Of ProgressNoteModel) = frmProgressNoteLog.GetPnList(mnuImportant.Tag)
        ' A list with fewer than two entries is reported as having no change history, so the log
        ' form opens only when there is a change to show.
        If ls.Count < 2 Then
            Msg("변경 이력이 없습니다.", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If
        Dim n = New frmProgressNoteLog()
        n.ListLoad(ls)
        n.ShowDialog()
        n.Dispose()
    End Sub

    'sprHis 중요기록
    Private Sub 중요기록체크_Click(sender As Object, e As EventArgs) Handles 중요기록체크.Click
        ProgressImportantSet("1")
    End Sub
    'sprHis 중요기록 취소
    Private Sub 중요기록체크취소_Click(sender As Object, e As EventArgs) Handles 중요기록체크취소.Click
        ProgressImportantSet("0")
    End Sub
    ''' <summary>
    ''' Gubun is written into prog_etc3 for the record held in mnuImportant.Tag; it reaches this
    ''' method only as "1" or "0" from the two menu handlers.
    ''' </summary>
    Private Sub ProgressImportantSet(Gubun As String)
        Dim p = CType(mnuImportant.Tag, ProgressNoteModel)
        Dim pId = p.auto
        Dim Sql = " UPDATE progressnote SET prog_etc3 = '" & Gubun & "' WHERE prog_auto = " & pId

        My_EXECUTE(DbConnection, Sql, WSREC.DBDir)
        With sprHis.Sheets(0)
            ' The cached model and the row color on the active row are updated to match: "1" gives
            ' LightSalmon and any other value gives LightSteelBlue.
            If TypeOf (.Cells(.ActiveRowIndex, 1).Tag) Is ProgressNoteModel Then
                p = CType(.Cells(.ActiveRowIndex, 1).Tag, ProgressNoteModel)
                p.etc3 = Gubun
                .Cells(.ActiveRowIndex, 1).Tag = p
                .Cells(.ActiveRowIndex, .Columns("작성일자").Index).BackColor = IIf(p.etc3 = "1", Color.LightSalmon, Color.LightSteelBlue)
            End If
        End With
    End Sub

    'sprHis
    'sprHis_CellDoubleClick
    Private Sub sprHis_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprHis.CellDoubleClick

        With sprHis.ActiveSheet
            ' Nothing happens on an empty sheet or when tJinchalCheck is False.
            If .RowCount = 0 Or Not tJinchalCheck Then Exit Sub
            ' The editor's current text and RTF are captured before anything is replaced, so they
            ' can be put back around the loaded text.
            Dim txtT As String = txtProgress.Text
            Dim txtR As String = txtProgress.Rtf

            Select Case sprHis.ActiveSheetIndex
                Case 0
                    If TypeOf .Cells(e.Row, e.Column).CellType Is FarPoint.Win.Spread.CellType.CheckBoxCellType Then Exit Sub
                    If TypeOf .Cells(e.Row, 1).Tag Is ProgressNoteModel Then
                        Dim p As ProgressNoteModel = CType(.Cells(e.Row, 1).Tag, ProgressNoteModel)
                        Dim j As String = Format(dtiYmd.Value, "yyyyMMdd")


                        ' A saved record can be loaded only when CheckID passes for its author.
                        ' The editor's old content is discarded, and the date, time, importance
                        ' flag and selection label are filled from the record.
                        If IIf(Trim(.Cells(e.Row, 2).Tag) = "1", True, False) = True Then
                            Dim t As Date

                            If CheckID(p.username, False) = False Then Exit Sub

                            txtT = ""
                            txtR = ""

                            Try
                                ' The time goes through Format(Val, "00:00"), so a stored 930
                                ' becomes 09:30; a value that fails to parse leaves the pickers
                                ' unchanged.
                                t = CDate(Format(Val(p.ymd), "0000-00-00") & " " & Format((Val(p.time)), "00:00"))
                                dtiYmd.Value = t
                                dtiTime.Value = t

                                chkImportant.Checked = p.etc3 = "1"
                                SelectRemember(Format(t, "yyyy년 MM월 dd일 HH시 mm분 데이터가 선택됨."), p.auto)

                            Catch

                            End Try

                        Else
                            ' A row from another source cannot be copied when its date equals the
                            ' date in the picker.
                            If p.ymd = j Then
                                Msg("동일일자의 내역은 반복이 안됩니다.!!", MessageBoxButtons.OK, 1, "")
                                Exit Sub
                            End If
                        End If

                        ' With chkSetFont checked, the plain text is rendered in the chosen font
                        ' through a temporary box, and the earlier content is reinserted at the
                        ' current selection. Exit Sub then skips the stored-RTF path.
                        If chkSetFont.Checked = True Then
                            Using rtfF As New DevComponents.DotNetBar.Controls.RichTextBoxEx() With {.Font = New System.Drawing.Font(cmbFontStyle.Text, CSng(iiFontSize.Value))}
                                rtfF.Text = p.progress
                                txtProgress.Rtf = rtfF.Rtf
                                If Trim(txtT) <> "" Then txtProgress.SelectedRtf = txtR
                            End Using
                            Exit Sub
                        End If

                        ' Stored RTF is used when there is any; if assigning it throws, the plain
                        ' text is appended after the old text instead.
                        If p.rtf <> "" Then
                            Try
                                txtProgress.Rtf = p.rtf
                                If Trim(txtT) <> "" Then txtProgress.SelectedRtf = txtR
                            Catch
                                txtProgress.Text = txtT & vbCrLf & p.progress
                            End Try
                        Else
                            txtProgress.Text = txtT & vbCrLf & p.progress
                        End If
                    End If

                ' Sheets 1 and 2 hold CcNode rows; their Myung text is rendered in the chosen
                ' font, the same way as on the font-override path.
                Case 1, 2
                    Dim ptn = .Rows(e.Row).Tag
                    If Not TypeOf (ptn) Is CcNode Then Exit Sub
                    Using rtfF As New DevComponents.DotNetBar.Controls.RichTextBoxEx() With {.Font = New System.Drawing.Font(cmbFontStyle.Text, CSng(iiFontSize.Value))}
                        rtfF.Text = CType(ptn, CcNode).Myung
                        txtProgress.Rtf = rtfF.Rtf
                        If Trim(txtT) <> "" Then txtProgress.SelectedRtf = txtR
                    End Using

            End Select
        End With

    End Sub

    '히스토리 스프레드 리사이징
    Private Sub sprHis_Resize(sender As Object, e As EventArgs) Handles sprHis.Resize
        If FormLoadChk = False Then Exit Sub
        With sprHis.Sheets(0)
            Dim pntW As Integer = sprHis.Width
            Dim planW As Integer

            ' The scroll bar, C and 작성일자 widths are fixed, and what remains minus 5 goes to 작성자.
            ' For example, a grid 400 wide with 250 fixed gives 145; a result of zero or less
            ' keeps the old width.
            planW = CInt(CType(sprHis.VerticalScrollBar, FarPoint.Win.Spread.FpScrollBar).Size.Width _
                    + .Columns("C").Width _
                    + .Columns("작성일자").Width)
            If pntW - planW - 5 > 0 Then
                .Columns("작성자").Width = pntW - planW - 5
            End If

        End With
    End Sub


    Private Sub txtProgress_KeyDown(sender As Object, e As KeyEventArgs) Handles txtProgress.KeyDown
        ' Ctrl+V applies the same RTF-only clipboard rewrite as the menu, and the key press still
        ' goes on to perform the normal paste.
        If e.Control = True And e.KeyCode = Keys.V Then
            Try
                Clipboard.SetText(Clipboard.GetText(TextDataFormat.Rtf), TextDataFormat.Rtf)
            Catch
            End Try
        ElseIf e.KeyCode = ccHotkey Then
            Dim selPos As Integer
            Dim strTxt1 As String
            Dim strTxt2 As String
            Dim strTxt As String
            Dim arr() As String
            Dim ubd As Integer
            Dim chkTxt As String
            Dim ccM As String

            selPos = txtProgress.SelectionStart
            ' The hotkey expands the word just before the caret; at position 0 there is nothing to
            ' expand.
            If selPos <= 0 Then Exit Sub

            strTxt1 = Mid(txtProgress.Text, 1, selPos)
            strTxt2 = Mid(txtProgress.Text, selPos + 1)

            strTxt = strTxt1
            ' CR is removed and LF becomes a space before the split, so the last element is the
            ' word before the caret. For example, "abc def" with the caret at the end gives "def".
            arr = Split(Replace(Replace(strTxt1, vbCr, ""), vbLf, " "), " ")
            ubd = UBound(arr)
            chkTxt = arr(ubd)
            ' ProgGubun "B" searches code group "04", and every other value searches "03".
            ccM = ccSeek(IIf(ProgGubun = "B", "04", "03"), chkTxt, False)

            ' On a match, the word is replaced and the caret moves to the end of the inserted
            ' text; the content is reassigned through Text, so it becomes plain text.
            If chkTxt.Length > 0 AndAlso ccM <> "" Then
                strTxt = Mid(strTxt, 1, strTxt.Length - chkTxt.Length)
                txtProgress.Text = strTxt & ccM & strTxt2
                txtProgress.SelectionStart = (strTxt & ccM).Length
            End If
        End If
    End Sub

    Private Sub sprHis_TextTipFetch(sender As Object, e As FarPoint.Win.Spread.TextTipFetchEventArgs) Handles sprHis.TextTipFetch
        ' Tips appear only on the 과거내역 sheet and only for spanned cells; the tip shows the 작성일자
        ' text of that row.
        If sprHis.ActiveSheet IsNot sprHis.Sheets("과거내역") Then Exit Sub
        With sprHis.Sheets("과거내역")
            If .RowCount = 0 Then Exit Sub
            If .GetSpanCell(e.Row, e.Column) IsNot Nothing Then
                e.ShowTip = True
                e.WrapText = True
                e.TipWidth = 500
                e.TipText = Trim(.Cells(e.Row, .Columns("작성일자").Index).Text)
            Else
                e.ShowTip = False
            End If
        End With
    End Sub

    Private Sub btnFont_Click(sender As Object, e As EventArgs) Handles btnFont.Click
        Dim fd = New FontDialog()
        ' The dialog opens with the saved font; on OK, the font is saved to settings and applied
        ' through FontSettingLoad.
        fd.Font = mySet.DoctorRecord_FontSetting
        Dim result = fd.ShowDialog()
        If result = System.Windows.Forms.DialogResult.OK Then
            mySet.DoctorRecord_FontSetting = fd.Font
            mySet.Save()
            Msg("저장되었습니다.", MessageBoxButtons.OK, 1, "")
            FontSettingLoad()
        End If
    End Sub

    Private Sub ImeSettingLoad()
        ' The IME mode stored in the settings is applied to the editor.
        SetImeMode(mySet.DoctorRecord_ImeMode, False)
    End Sub

End Class
