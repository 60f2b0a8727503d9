' Handles the consultation form's grid and button events. Double-clicking a row in sprCode,
' sprCham0, sprCham1 or sprChamgo copies that row's "참고사항" text into mTxt_chamgo, replacing it or,
' for the JX999 and MX999 categories, appending it on a new line. Right-clicks open context menus
' through mbarChamgo, and the Delete key removes the active row of sprCham0 or sprCham1 and lowers
' Public_Main.JR.Jr12 from "2" to "1". Showing the form reloads data through JcRead and recomputes
' isReIbwon, which gates the re-admission buttons and ReInCheckBox.
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports pelnodexDrawPrint
Imports pelnodexModComSpread
Imports pelnodexModCommon.CommFunction
Imports DevComponents.DotNetBar.Controls
Imports DevExpress.XtraEditors
Imports FarPoint.Win.Spread
Imports DevComponents.DotNetBar


Partial Public Class frmConsultation
    Inherits DevComponents.DotNetBar.OfficeForm

    '************************************************************************************************************
    Private Sub ChangeCertValue()
        ' Jr12 changes only when it is exactly "2"; the edited record is then assigned back to
        ' Public_Main.JR.
        Dim jr As jrRecord = Public_Main.JR
        If jr.Jr12 = "2" Then jr.Jr12 = "1"
        Public_Main.JR = jr
    End Sub
    '************************************************************************************************************
    Public Sub mCancel()
        ' Empties the three note grids by setting their row counts to zero; sprCode and com_Chamgo
        ' are left as they are.
        mTxt_chamgo.Text = ""
        txt_JyDup.Text = ""
        txt_Yscode.Text = ""
        txt_Ysmyung.Text = ""

        sprCham0.ActiveSheet.RowCount = 0
        sprCham1.ActiveSheet.RowCount = 0
        sprChamgo.ActiveSheet.RowCount = 0
    End Sub

    Private Sub chamgoLoad(spCode As String, Chamgo As String, Optional ysCode As String = "", Optional jyDup As Integer = 0, Optional rein As String = "0")
        com_Chamgo.SelectedValue = spCode
        ' For JX999 or MX999, in any letter case, the note is appended after a line break unless
        ' the box is blank, so "A" followed by "B" gives "A", a newline, then "B"; any other
        ' category replaces the text.
        Select Case UCase(spCode)
            Case "JX999", "MX999"
                If Trim(mTxt_chamgo.Text) = "" Then
                    mTxt_chamgo.Text = Chamgo
                Else
                    mTxt_chamgo.Text = mTxt_chamgo.Text + vbCrLf + Chamgo
                End If
            Case Else
                mTxt_chamgo.Text = Chamgo
        End Select
        ' Ticked only when rein is exactly "1"; callers that omit it pass "0" and so untick the
        ' box.
        ReInCheckBox.Checked = rein = "1"
    End Sub
    '************************************************************************************************************************
    Private Sub sprCode_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprCode.CellDoubleClick
        Dim spCode As String = ""
        Dim Chamgo As String = ""

        If e.RowHeader Then Exit Sub

        ' The category comes from the first five characters of com_Chamgo, not from the grid row,
        ' so the append-or-replace choice follows the current combo selection, and neither the
        ' combo nor ReInCheckBox is changed.
        spCode = Strings.Left(com_Chamgo.Text, 5)

        With sprCode.ActiveSheet
            Chamgo = Trim(.Cells(e.Row, .Columns("참고사항").Index).Value)
        End With

        ' A note that is blank or only spaces leaves mTxt_chamgo untouched.
        If Trim(Chamgo) = "" Then Exit Sub

        Select Case UCase(spCode)
            Case "JX999", "MX999"
                If Trim(mTxt_chamgo.Text) = "" Then
                    mTxt_chamgo.Text = Chamgo
                Else
                    mTxt_chamgo.Text = mTxt_chamgo.Text + vbCrLf + Chamgo
                End If
            Case Else
                mTxt_chamgo.Text = Chamgo
        End Select
    End Sub
    Private Sub sprCham0_CellDoubleClick1(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprCham0.CellDoubleClick
        If e.RowHeader Then Exit Sub
        With sprCham0.ActiveSheet
            Dim spCode As String = Trim(CellX(sprCham0.ActiveSheet, e.Row, "분류").Value)
            Dim chamgo As String = Trim(CellX(sprCham0.ActiveSheet, e.Row, "참고사항").Value)
            Dim ysCode As String = Trim(CellX(sprCham0.ActiveSheet, e.Row, "약수가코드").Value)
            Dim jyDup As Integer = Trim(CellX(sprCham0.ActiveSheet, e.Row, "Dup").Value)
            ' Only sprCham0 carries a re-admission flag into chamgoLoad; sprCham1 always passes
            ' "0" and sprChamgo relies on the default.
            Dim rein As String = GetReInByRow(sprCham0, e.Row)

            If Trim(chamgo) <> "" Then chamgoLoad(spCode, chamgo, ysCode, jyDup, rein)
        End With
    End Sub
    Private Sub sprCham1_CellDoubleClick1(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprCham1.CellDoubleClick
        Dim spCode As String = "", chamgo As String = "", ysCode As String = "", jyDup As Integer = 0

        If e.RowHeader Then Exit Sub

        With sprCham1.ActiveSheet
            spCode = Trim(.Cells(e.Row, .Columns("분류").Index).Value)
            chamgo = Trim(.Cells(e.Row, .Columns("참고사항").Index).Value)
            ysCode = Trim(.Cells(e.Row, .Columns("약수가코드").Index).Value)
            jyDup = Trim(.Cells(e.Row, .Columns("Dup").Index).Value)


            If Trim(chamgo) <> "" Then chamgoLoad(spCode, chamgo, ysCode, jyDup, "0")
        End With
    End Sub

    Private Sub sprChamgo_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprChamgo.CellDoubleClick
        Dim spCode As String = "", chamgo As String = ""

        If e.RowHeader Then Exit Sub

        With sprChamgo.ActiveSheet
            spCode = Trim(.Cells(e.Row, .Columns("분류").Index).Value)
            chamgo = Trim(.Cells(e.Row, .Columns("참고사항").Index).Value)

            If Trim(chamgo) <> "" Then chamgoLoad(spCode, chamgo)
        End With
    End Sub

    Private Sub sprChamgo_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprChamgo.CellClick
        If e.ColumnHeader Then Exit Sub


        ' Only a right-click on a non-header cell attaches the pop_Chamgo menu.
        If e.Button = MouseButtons.Right Then
            mbarChamgo.SetContextMenuEx(sender, pop_Chamgo)
        End If
    End Sub

    Private Sub sprCham0_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprCham0.CellClick, sprCham1.CellClick
        If e.ColumnHeader Then Exit Sub


        If e.Button = MouseButtons.Right Then
            SetActiveCell_RClick(sender, e)
            ' Both re-admission buttons appear only for sprCham0 and only while isReIbwon, set
            ' when the form becomes visible, is true.
            bBtn재입원등록.Visible = sender Is sprCham0 AndAlso isReIbwon
            bBtn재입원취소.Visible = sender Is sprCham0 AndAlso isReIbwon

            mbarChamgo.SetContextMenuEx(sender, pop_Cham)

            Exit Sub
        End If
    End Sub

    Private Sub sprCham1_KeyDown(sender As Object, e As KeyEventArgs) Handles sprCham1.KeyDown, sprCham0.KeyDown
        ' One handler serves both grids and picks the grid by comparing the sender's name
        ' case-insensitively.
        If sender.name.ToString.ToUpper = "sprCham0".ToUpper Then
            If sprCham0.Sheets(0).ActiveRowIndex >= 0 Then
                Select Case e.KeyCode
                    Case Keys.Delete
                        With sprCham0.Sheets(0)
                            .Rows.Remove(.ActiveRowIndex, 1)
                            ' After the removal the row count is cut to one past the last row
                            ' holding data, so trailing empty rows are dropped too.
                            .RowCount = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
                        End With
                        ' Unlike ChangeCertValue, Jr12 is trimmed before the comparison here.
                        If Trim(Public_Main.JR.Jr12) = "2" Then
                            Dim jr As jrRecord = Public_Main.JR
                            jr.Jr12 = "1"
                            Public_Main.JR = jr
                        End If
                End Select
            End If
        ElseIf sender.name.ToString.ToUpper = "sprCham1".ToUpper Then
            If sprCham1.Sheets(0).ActiveRowIndex >= 0 Then
                Select Case e.KeyCode
                    Case Keys.Delete
                        With sprCham1.Sheets(0)
                            .Rows.Remove(.ActiveRowIndex, 1)
                            .RowCount = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
                        End With
                        If Trim(Public_Main.JR.Jr12) = "2" Then
                            Dim jr As jrRecord = Public_Main.JR
                            jr.Jr12 = "1"
                            Public_Main.JR = jr
                        End If
                End Select
            End If
        End If
    End Sub

    Private Sub sprCode_CellClick(sender As Object, e As CellClickEventArgs) Handles sprCode.CellClick
    End Sub
    Private Sub frmConsultation_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then
            Dim jr As jrRecord = Public_Main.JR
            ' JcRead gets False as its second argument here, while the history search button
            ' passes True.
            JcRead(jr.Ymd, False, False)
            ' The note is captured after JcRead and before SetMask, and written back afterwards
            ' only when non-blank, so the text present before SetMask is kept.
            Dim chamgo As String = mTxt_chamgo.Text?.Trim()
            Call SetMask(Mid(com_Chamgo.Text, 1, 5))
            If chamgo <> "" Then
                mTxt_chamgo.Text = chamgo
            End If

            ' isReIbwon must be set before SetPropertiesReInCheckBox, which reads it.
            isReIbwon = modPublic.IsReIbwon(jr, Public_Main.It)
            SetPropertiesReInCheckBox()
        End If
    End Sub

    Private Sub SetPropertiesReInCheckBox()
        ReInCheckBox.Checked = False
        ' The box is always reset to unticked and shown only on the first tab when isReIbwon is
        ' true.
        ReInCheckBox.Visible = isReIbwon AndAlso tab_Main.SelectedTabIndex = 0
    End Sub
    Private Sub btnHisSearch_Click(sender As Object, e As EventArgs) Handles btnHisSearch.Click
        JcRead(Public_Main.Jr.Ymd, True, False)
    End Sub

    Private Sub bBtn재입원등록_Click(sender As Object, e As EventArgs) Handles bBtn재입원등록.Click, bBtn재입원취소.Click
        Dim Sheet As SheetView = sprCham0.Sheets(0)
        ' One handler serves both buttons: the register button writes "1" and the cancel button
        ' writes "0" to the active row of sprCham0.
        Dim reIn As String = If(sender Is bBtn재입원등록, "1", "0")

        SetReInToRow(sprCham0, Sheet.ActiveRowIndex, reIn)
    End Sub
End Class
