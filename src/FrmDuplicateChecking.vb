''' <summary>
''' 중복체크창: lists the codes already ordered today (or by another department); a checked entry is entered again.
''' OK hands the list back through the callback; closing without OK hands nothing back.
''' </summary>
Public Class FrmDuplicateChecking
    Inherits Form

    Private ReadOnly _list As List(Of DuplicateJy)
    Private ReadOnly _callback As Action(Of List(Of DuplicateJy))
    Private WithEvents lstDup As New CheckedListBox With {.Dock = DockStyle.Fill, .CheckOnClick = True}
    Private WithEvents btnOk As New Button With {.Text = "확인", .Dock = DockStyle.Bottom}

    Public Sub New(list As List(Of DuplicateJy), callback As Action(Of List(Of DuplicateJy)))
        _list = list
        _callback = callback
        Text = "중복 처방 확인 (체크한 코드는 다시 입력합니다)"
        Size = New Size(520, 360)
        StartPosition = FormStartPosition.CenterParent
        For Each d In list
            lstDup.Items.Add(d.YsCode & "  " & d.YsMyung & If(d.IsOtherOrders, "  [타과 " & d.OtherJinMyung & "]", ""), d.Checked)
        Next
        Controls.Add(lstDup)
        Controls.Add(btnOk)
        AcceptButton = btnOk
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        For i = 0 To _list.Count - 1
            _list(i).Checked = lstDup.GetItemChecked(i)
        Next
        _callback?.Invoke(New List(Of DuplicateJy)(_list))
        DialogResult = DialogResult.OK
    End Sub
End Class
