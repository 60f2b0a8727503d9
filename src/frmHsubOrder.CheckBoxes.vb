' Handles check-state changes for the treatment checkboxes on this order control, enforcing daily
' limits and mutual exclusions through Yes/No prompts that uncheck the box when the user answers
' No. Each handler serves a group of controls: it reads the sender late-bound through
' CType(sender, Object), takes an index from the sender's name and reaches sibling boxes through
' FindControlByName with a built name. Checked boxes turn magenta and unchecked ones black.
' Handlers often uncheck other boxes, which raises CheckedChanged again, but the unchecked path of
' every handler here never prompts, so these re-entries end after one step.
Imports cspCalculateStructure
Imports cspModCommon
Imports cspModComRecord
Imports cspModels
Imports DevExpress.XtraEditors.Repository

Partial Public Class frmHsubOrder
    Inherits DevExpress.XtraEditors.XtraUserControl

    Private Sub chk_Ghyul0_CheckedChanged(sender As Object, e As EventArgs) Handles chk_Ghyul0.CheckedChanged, chk_Ghyul1.CheckedChanged, txt_Ghyul.ButtonCustomClick

        ' With both boxes clear there is nothing to validate, so the panel is disabled and the
        ' handler stops before any prompt.
        If chk_Ghyul0.CheckState = CheckState.Unchecked And chk_Ghyul1.CheckState = CheckState.Unchecked Then
            chk_Ghyul0.TextColor = Color.Black
            chk_Ghyul1.TextColor = Color.Black
            pnl경혈침술.Enabled = False
            Exit Sub
        End If


        Dim iIDX As Integer = 0
        Dim sCodemyung As String = ""
        Dim sChimcode As String = ""
        Dim sChimMyung As String = ""
        Dim iRow As Integer = 0

        ' A button click on txt_Ghyul carries no index of its own, so it borrows the index of
        ' whichever box is checked, preferring chk_Ghyul0.
        If CType(sender, Object).Name = "chk_Ghyul0" Then
            iIDX = 0

        ElseIf CType(sender, Object).Name = "chk_Ghyul1" Then
            iIDX = 1
        ElseIf CType(sender, Object).Name = "txt_Ghyul" Then
            If chk_Ghyul0.Checked = True Then
                iIDX = 0
            ElseIf chk_Ghyul1.Checked = True Then
                iIDX = 1
            End If

        End If

        If chk_Ghyul0.Checked Or chk_Ghyul1.Checked Then
            pnl경혈침술.Enabled = True
        Else
            pnl경혈침술.Enabled = False
        End If

        ' This catches the re-entry raised when the other box of the pair is cleared further down.
        ' That box arrives here unchecked, is recoloured black and exits without prompting.
        If CType(FindControlByName("chk_Ghyul" & iIDX & "", Me), DevComponents.DotNetBar.Controls.CheckBoxX).Checked = False Then
            CType(FindControlByName("chk_Ghyul" & iIDX & "", Me), DevComponents.DotNetBar.Controls.CheckBoxX).TextColor = Color.Black
            CType(sender, Object).TextColor = Color.Black
            Exit Sub
        End If


        ' The warning fires when the sum exceeds 3. For example, 2 from chimCheckedCount plus 2
        ' from cbSpreadCount(1) gives 4 and prompts. Answering No unchecks the box, and that
        ' re-entry exits quietly.
        If chimCheckedCount() + cbSpreadCount(1) > 3 Then
            If Msg("침술은 1일 3종까지 인정됩니다.!!" & vbCrLf & " 그래도, 계속하시겠습니까?", MessageBoxButtons.YesNo) = DialogResult.No Then
                CType(FindControlByName("chk_Ghyul" & iIDX & "", Me), DevComponents.DotNetBar.Controls.CheckBoxX).Checked = False
                Exit Sub
            End If
        End If


        CType(sender, Object).ForeColor = Color.Magenta
        ' The pair is exclusive. When both are checked, the box just checked wins.
        If iIDX = 0 Then
            ' Clearing the partner box re-raises this handler for the partner, which then leaves
            ' through the early exit above.
            chk_Ghyul1.Checked = False
        Else
            chk_Ghyul0.Checked = False
        End If


        ' The Tag of the checked box is the code looked up in the existing rows and passed to the
        ' selection list. A blank Tag skips both.
        sCodemyung = CType(FindControlByName("chk_Ghyul" & iIDX & "", Me), DevComponents.DotNetBar.Controls.CheckBoxX).Tag

        If Trim(sCodemyung) <> "" Then

            iRow = cbSpreadCount(0, sCodemyung)


            ' Weibgu "1" tolerates one matching row and warns from the second. Weibgu "2" warns on
            ' the first match. Any other value never warns.
            If (Trim(CurrentJr.Weibgu) = "1" And iRow > 1) Or (Trim(CurrentJr.Weibgu) = "2" And iRow > 0) Then
                If Msg("경혈침술 " & CType(sender, Object).Text & "은 외래 1일1회, 입원 1일2회만 인정됩니다.!!" & vbCrLf & " 그래도, 계속하시겠습니까?", MessageBoxButtons.YesNo) = DialogResult.No Then
                    CType(FindControlByName("chk_Ghyul" & iIDX & "", Me), DevComponents.DotNetBar.Controls.CheckBoxX).Checked = False
                    Exit Sub
                End If
            End If

            ' When the list returns a blank code, txt_Ghyul keeps its current text and Tag.
            sChimcode = hyListShow(sCodemyung, sChimMyung)
            If Trim(sChimcode) <> "" Then

                TryCast(txt_Ghyul, TextBox).Text = sChimMyung
                TryCast(txt_Ghyul, Control).Tag = sChimcode

            End If

        End If

    End Sub

    ''' <summary>
    ''' Makes chk_Gchim0 to chk_Gchim7 behave like radio buttons, except that clearing the checked
    ''' box is allowed and leaves none selected.
    ''' </summary>
    Private Sub chk_Gchim0_CheckedChanged(sender As Object, e As EventArgs) Handles chk_Gchim0.CheckedChanged, chk_Gchim1.CheckedChanged,
                                                                                    chk_Gchim2.CheckedChanged, chk_Gchim3.CheckedChanged,
                                                                                    chk_Gchim4.CheckedChanged, chk_Gchim5.CheckedChanged,
                                                                                    chk_Gchim6.CheckedChanged, chk_Gchim7.CheckedChanged

        Dim iIDX As Integer = 0

        If CType(sender, Object).Name = "chk_Gchim0" Then
            iIDX = 0
        ElseIf CType(sender, Object).Name = "chk_Gchim1" Then
            iIDX = 1
        ElseIf CType(sender, Object).Name = "chk_Gchim2" Then
            iIDX = 2
        ElseIf CType(sender, Object).Name = "chk_Gchim3" Then
            iIDX = 3
        ElseIf CType(sender, Object).Name = "chk_Gchim4" Then
            iIDX = 4
        ElseIf CType(sender, Object).Name = "chk_Gchim5" Then
            iIDX = 5
        ElseIf CType(sender, Object).Name = "chk_Gchim6" Then
            iIDX = 6
        ElseIf CType(sender, Object).Name = "chk_Gchim7" Then
            iIDX = 7
        End If

        '미선택은 TRUE 처리안함
        If CType(sender, Object).Checked = True Then
            ' Each box cleared here re-enters this handler unchecked and does nothing, so the loop
            ' never cascades.
            For i As Integer = 0 To 7
                If iIDX = i Then
                Else
                    CType(FindControlByName("chk_Gchim" & i & "", Me), DevComponents.DotNetBar.Controls.CheckBoxX).Checked = False
                End If
            Next

        End If

    End Sub

    Private Sub chk_Gumsa0_CheckedChanged(sender As Object, e As EventArgs) Handles chk_Gumsa0.CheckedChanged, chk_Gumsa1.CheckedChanged,
                                                                                    chk_Gumsa2.CheckedChanged, chk_Gumsa3.CheckedChanged,
                                                                                    chk_Gumsa4.CheckedChanged



        Dim iIDX As Integer = 0


        If CType(sender, Object).Name = "chk_Gumsa0" Then
            iIDX = 0
        ElseIf CType(sender, Object).Name = "chk_Gumsa1" Then
            iIDX = 1
        ElseIf CType(sender, Object).Name = "chk_Gumsa2" Then
            iIDX = 2
        ElseIf CType(sender, Object).Name = "chk_Gumsa3" Then
            iIDX = 3
        ElseIf CType(sender, Object).Name = "chk_Gumsa4" Then
            iIDX = 4
        End If

        ' A rejected box is unchecked further down, so it also comes back through this branch and
        ' loses its magenta colour.
        If CType(sender, Object).Checked = False Then
            CType(sender, Object).TextColor = Color.Black
            Exit Sub
        End If
        '경락관련 검사 4개
        Select Case iIDX
            ' Boxes 0, 2, 3 and 4 are mutually exclusive, and the one being checked is refused if
            ' another is already on. Box 1 falls to Case Else and combines freely.
            Case 0 '양도락
                If chk_Gumsa2.Checked = True Or chk_Gumsa3.Checked = True Or chk_Gumsa4.Checked = True Then
                    Msg("양도락검사는 경락기능검사, 경락기능(양명경)검사, 경락기능(수양명경)검사와 동시에 선택 할 수 없습니다.!!", vbOKOnly)
                    CType(sender, Object).Checked = False
                    Exit Sub
                End If
            Case 2 '경락기능
                If chk_Gumsa0.Checked = True Or chk_Gumsa3.Checked = True Or chk_Gumsa4.Checked = True Then
                    Msg("경락기능검사는 양도락검사, 경락기능(양명경)검사, 경락기능(수양명경)검사와 동시에 선택 할 수 없습니다.!!", vbOKOnly)
                    CType(sender, Object).Checked = False
                    Exit Sub
                End If
            Case 3 '경락기능(양명경)
                If chk_Gumsa0.Checked = True Or chk_Gumsa2.Checked = True Or chk_Gumsa4.Checked = True Then
                    Msg("경락기능(양명경)검사는 양도락검사, 경락기능검사, 경락기능(수양명경)검사와 동시에 선택 할 수 없습니다.!!", vbOKOnly)
                    CType(sender, Object).Checked = False
                    Exit Sub
                End If
            Case 4 '경락기능(수양명경)
                If chk_Gumsa0.Checked = True Or chk_Gumsa2.Checked = True Or chk_Gumsa3.Checked = True Then
                    Msg("경락기능(수양명경)검사는 양도락검사, 경락기능검사, 경락기능(양명경)검사와 동시에 선택 할 수 없습니다.!!", vbOKOnly)
                    CType(sender, Object).Checked = False
                    Exit Sub
                End If
            Case Else
        End Select
        '중복선택 불가 체크

        CType(sender, Object).TextColor = Color.Magenta

    End Sub

    Private Sub chk_Hyul0_CheckedChanged(sender As Object, e As EventArgs) Handles chk_Hyul0.CheckedChanged, chk_Hyul1.CheckedChanged,
                                                                                   chk_Hyul2.CheckedChanged, chk_Hyul3.CheckedChanged,
                                                                                   chk_Hyul4.CheckedChanged, chk_Hyul5.CheckedChanged,
                                                                                   chk_Hyul6.CheckedChanged, chk_Hyul7.CheckedChanged,
                                                                                   chk_Hyul9.CheckedChanged,
                                                                                   txt_Hyul0.ButtonCustomClick, txt_Hyul1.ButtonCustomClick,
                                                                                   txt_Hyul2.ButtonCustomClick, txt_Hyul3.ButtonCustomClick,
                                                                                   txt_Hyul4.ButtonCustomClick, txt_Hyul5.ButtonCustomClick,
                                                                                   txt_Hyul9.ButtonCustomClick


        Dim isCheckBoxX As Boolean = TypeOf sender Is DevComponents.DotNetBar.Controls.CheckBoxX
        Dim sCodemyung As String = ""
        Dim sChimcode As String = ""
        Dim sChimMyung As String = ""
        ' The index is the last character of the sender's name, so chk_Hyul9 and txt_Hyul9 both
        ' yield 9. Checkbox and text box are then paired through that digit.
        Dim iIDX As Integer = Val(Strings.Right(CType(sender, Object).Name, 1))
        Dim checkbox As DevComponents.DotNetBar.Controls.CheckBoxX = FindControlByName($"chk_Hyul{iIDX}", Me)
        Dim txtBox As DevComponents.DotNetBar.Controls.TextBoxX = FindControlByName($"txt_Hyul{iIDX}", Me)

        ' A text-box button click only proceeds when its paired checkbox is already checked. The
        ' code then comes from that checkbox's Tag.
        If isCheckBoxX Then
            If CType(sender, Object).Checked = False Then
                CType(sender, Object).Textcolor = Color.Black
                Exit Sub
            Else
                ' The box turns magenta before the prompts. If the user refuses, unchecking it
                ' re-enters this handler and turns it black again.
                CType(sender, Object).Textcolor = Color.Magenta
                sCodemyung = CType(sender, Object).Tag
            End If

        Else

            If checkbox.Checked = False Then
                Exit Sub
            Else
                sCodemyung = checkbox.Tag
            End If

        End If


        If chimCheckedCount() + cbSpreadCount(1) > 3 Then
            If Msg("침술은 1일 3종까지 인정됩니다.!!" & vbCrLf & " 그래도, 계속하시겠습니까?", MessageBoxButtons.YesNo) = DialogResult.No Then
                checkbox.Checked = False
                Exit Sub
            End If
        End If

        If Trim(sCodemyung) <> "" Then
            Dim sweibgu As String = CurrentJr.Weibgu
            Dim iRow As Integer = cbSpreadCount(0, sCodemyung)
            If (sweibgu = "1" And iRow > 1) Or (sweibgu = "2" And iRow > 0) Then
                ' On a text-box click, the Text put into this message comes from the text box, not
                ' the checkbox.
                If Msg(CType(sender, Object).Text & "은 외래 1일1회, 입원 1일2회만 인정됩니다.!!" & vbCrLf & " 그래도, 계속하시겠습니까?", MessageBoxButtons.YesNo) = DialogResult.No Then
                    checkbox.Checked = False
                    Exit Sub
                End If
            End If

            ' Indexes 0 to 5 and 9 open the short selection list and store the returned name and
            ' code in the paired text box. Indexes 6 and 7 match no case, so nothing further
            ' happens for them.
            Select Case iIDX
                Case 0 To 5, 9
                    sChimcode = hyListShortShow(sCodemyung, sChimMyung)
                    If Trim(sChimcode) <> "" Then
                        TryCast(txtBox, TextBox).Text = sChimMyung
                        TryCast(txtBox, Control).Tag = sChimcode
                    End If
                Case 8 '기타침술
                    If checkbox.Checked Then
                        txtBox.Enabled = True
                    End If
            End Select
        End If
    End Sub

    Private Sub chk_Sisul0_CheckedChanged(sender As Object, e As EventArgs) Handles chk_Sisul0.CheckedChanged

        If chk_Sisul0.Checked = False Then
            chk_Sisul0.ForeColor = Color.Black
            Exit Sub
        End If

        chk_Sisul0.ForeColor = Color.Magenta

        ' When Weibgu is "1", both checks below are skipped entirely and the box stays checked.
        If Trim(CurrentJr.Weibgu) = "1" Then Exit Sub

        Dim sCode As String = Trim(chk_Sisul0.Tag)

        If Trim(sCode) = "" Then Exit Sub

        ' Two separate sources can raise the same warning: a matching row already on this order,
        ' or a match found by lastHistorySeekFromCode for the current patient record with 7 passed
        ' in. Each one prompts independently.
        If cbSpreadCount(0, sCode) > 0 Then
            If Msg("변증기술료는 초진당일 1회산정하고, 재진시에는 주 1회 산정할 수 있습니다.!!" & vbCrLf & " 그래도, 계속하시겠습니까?", MessageBoxButtons.YesNo) = DialogResult.No Then
                chk_Sisul0.Checked = False
                Exit Sub
            End If
        End If

        If lastHistorySeekFromCode(CurrentJr.Saup, CurrentJr.Weibgu, CurrentJr.Chart, CurrentJr.Yuhyung, CurrentJr.Jinchal, CurrentJr.Ymd, sCode, 7) = True Then
            If Msg("변증기술료는 초진당일 1회산정하고, 재진시에는 주 1회 산정할 수 있습니다.!!" & vbCrLf & " 그래도, 계속하시겠습니까?", MessageBoxButtons.YesNo) = DialogResult.No Then
                chk_Sisul0.Checked = False
                Exit Sub
            End If
        End If


    End Sub

    Private Sub chk_Hyul8_CheckedChanged(sender As Object, e As EventArgs) Handles chk_Hyul8.CheckedChanged

        ' Checking this box clears every Ghyul, Gchim and chk_Hyul0 to chk_Hyul7 box before
        ' disabling their containers; chk_Hyul9 is left as it is. Each cleared box re-enters its
        ' own handler unchecked and only recolours. Unchecking this box re-enables the containers
        ' but does not restore any earlier selections.
        If chk_Hyul8.Checked = True Then

            chk_Ghyul0.Checked = False
            chk_Ghyul1.Checked = False

            For i As Integer = 0 To 7
                CType(FindControlByName("chk_Gchim" & i & "", Me), DevComponents.DotNetBar.Controls.CheckBoxX).Checked = False
            Next

            For i As Integer = 0 To 7
                CType(FindControlByName("chk_Hyul" & i & "", Me), DevComponents.DotNetBar.Controls.CheckBoxX).Checked = False
            Next

            grp침술.Enabled = False
            pnl기타침술.Enabled = False
        Else
            grp침술.Enabled = True
            pnl기타침술.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The two properties split the cupping boxes into two kinds. Checking a box of one kind clears
    ''' every box of the other kind, while boxes of the same kind can stay checked together.
    ''' </summary>
    Private ReadOnly Property JarakChkBoxes() As DevExpress.XtraEditors.CheckEdit()
        Get
            Return {chkBuhang0, chkBuhang1}
        End Get
    End Property

    Private ReadOnly Property GunsikChkBoxes() As DevExpress.XtraEditors.CheckEdit()
        Get
            Return {chkBuhang2, chkBuhang3, chkBuhang4}
        End Get
    End Property

    Private Sub chk_Buhang0_CheckedChanged(sender As Object, e As EventArgs) Handles chkBuhang4.CheckedChanged, chkBuhang3.CheckedChanged,
                                                                                     chkBuhang2.CheckedChanged, chkBuhang1.CheckedChanged,
                                                                                     chkBuhang0.CheckedChanged

        Dim chkBox As DevExpress.XtraEditors.CheckEdit = sender

        ' The colour is set before the unchecked return, so boxes cleared by the other group, or
        ' refused after a prompt, go back to black on re-entry.
        chkBox.Properties.Appearance.ForeColor =
        If(chkBox.Checked, Color.Magenta, Color.Black)

        If chkBox.Checked = False Then Return

        ' Any count above zero from cbSpreadCount(3) warns, even though the box being checked may
        ' belong to the same kind already present.
        If cbSpreadCount(3) > 0 Then
            If Msg("부항술은 1일 1종까지 인정됩니다.!!" & vbCrLf & " 그래도, 계속하시겠습니까?", MessageBoxButtons.YesNo) = DialogResult.No Then
                chkBox.Checked = False
                Exit Sub
            End If
        End If

        Dim sKind As String

        ' Contains compares against the control references in a freshly built array, so membership
        ' follows the exact controls listed in the two properties.
        If JarakChkBoxes.Contains(chkBox) Then

            Array.ForEach(GunsikChkBoxes, Sub(x) x.Checked = False)

            sKind = "자락관법-"
            txt_JarakChamgo.Enabled = True

            ' The code text is filled only when the base list has an entry. The count field is
            ' overwritten only when the bl_etc1 lookup is non-blank, so a blank result leaves the
            ' previous count in place.
            If clsBaseList.Exists("한방부항술코드", "자락관법") Then txtBuhangCode.Text = clsBaseList.Seeks("한방부항술코드", "자락관법", "bl_myung")

            Dim count As String = clsBaseList.Seeks("한방부항술코드", "자락관법", "bl_etc1")
            If count <> "" Then sebuhangCount.Text = count
        Else
            Array.ForEach(JarakChkBoxes, Sub(x) x.Checked = False)

            sKind = "건식부항-"
            txt_JarakChamgo.Enabled = False


            If clsBaseList.Exists("한방부항술코드", "건식부항") Then txtBuhangCode.Text = clsBaseList.Seeks("한방부항술코드", "건식부항", "bl_myung")

            Dim count As String = clsBaseList.Seeks("한방부항술코드", "건식부항", "bl_etc1")
            If count <> "" Then sebuhangCount.Text = count
        End If

        Dim sCode As String = chkBox.Tag
        Dim iRow As Integer = cbSpreadCount(0, sCode)

        ' The same Weibgu thresholds as the acupuncture boxes apply to the checked box's own Tag
        ' code. Declining unchecks the box, which re-enters with Checked false and returns after
        ' recolouring.
        If (Trim(CurrentJr.Weibgu) = "1" And iRow > 1) Or (Trim(CurrentJr.Weibgu) = "2" And iRow > 0) Then
            If Msg(sKind & chkBox.Text & "은 외래 1일1회, 입원 1일2회만 인정됩니다.!!" & vbCrLf & " 그래도, 계속하시겠습니까?", MessageBoxButtons.YesNo) = DialogResult.No Then chkBox.Checked = False
        End If
    End Sub

End Class
