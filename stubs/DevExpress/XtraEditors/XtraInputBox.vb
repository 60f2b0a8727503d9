' Stand-in for DevExpress.XtraEditors.XtraInputBox: a small dialog that asks the user for one line of text.
Namespace DevExpress.XtraEditors
    Public NotInheritable Class XtraInputBox
        Private Sub New()
        End Sub

        ''' <summary>Shows the prompt and returns what the user typed, or Nothing when the user cancels.</summary>
        Public Shared Function Show(prompt As String, title As String, defaultResponse As String) As String
            Using f As New Form With {.Text = title, .FormBorderStyle = FormBorderStyle.FixedDialog, .MinimizeBox = False,
                                      .MaximizeBox = False, .StartPosition = FormStartPosition.CenterParent, .ClientSize = New Size(360, 150),
                                      .ShowInTaskbar = False}
                Dim lbl As New Label With {.Text = prompt, .Location = New Point(12, 10), .Size = New Size(336, 60)}
                Dim txt As New TextBox With {.Text = If(defaultResponse, ""), .Location = New Point(12, 76), .Width = 336}
                Dim ok As New Button With {.Text = "확인", .DialogResult = DialogResult.OK, .Location = New Point(192, 110), .Width = 75}
                Dim cancel As New Button With {.Text = "취소", .DialogResult = DialogResult.Cancel, .Location = New Point(273, 110), .Width = 75}
                f.Controls.AddRange(New Control() {lbl, txt, ok, cancel})
                f.AcceptButton = ok
                f.CancelButton = cancel
                Return If(f.ShowDialog() = DialogResult.OK, txt.Text, Nothing)
            End Using
        End Function
    End Class
End Namespace
