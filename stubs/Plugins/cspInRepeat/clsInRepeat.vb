' Stand-in for the plug-in cspInRepeat.dll, class clsInRepeat: the dialog that sets the days an order repeats on.
' Returns the repeat flag, the method and one "1"/"0" a day (tab separated) from the order date on.
Namespace cspInRepeat
    Public Class clsInRepeat
        Private Shared ReadOnly Methods As String() = {"매일", "격일", "선택"}

        Public Function InRepeat(conn As Object, wsRec As Object, ymd As String, days As Integer, ByRef repeat As String, ByRef method As String,
                                 ByRef dayFlags As String, baseOrder As Boolean) As Boolean
            Dim start As Date
            If Not Date.TryParseExact(ymd, "yyyyMMdd", Nothing, Globalization.DateTimeStyles.None, start) Then start = Date.Today
            days = Math.Max(1, days)
            Dim old = Split(If(dayFlags, ""), vbTab)
            Using f = Plugins.PluginDialogs.NewDialog("반복 처방", 300, 460)
                Dim kind As New ComboBox With {.Dock = DockStyle.Top, .DropDownStyle = ComboBoxStyle.DropDownList}
                kind.Items.AddRange(Methods)
                kind.SelectedIndex = Math.Max(0, Math.Min(2, CInt(Val(method)) - 1))
                Dim list As New CheckedListBox With {.Dock = DockStyle.Fill, .CheckOnClick = True}
                For i = 0 To days - 1
                    list.Items.Add(start.AddDays(i).ToString("yyyy-MM-dd (ddd)"), i < old.Length AndAlso old(i) = "1")
                Next
                AddHandler kind.SelectedIndexChanged,
                    Sub()
                        If kind.SelectedIndex = 2 Then Return
                        For i = 0 To list.Items.Count - 1
                            list.SetItemChecked(i, kind.SelectedIndex = 0 OrElse i Mod 2 = 0)
                        Next
                    End Sub
                Dim ok As New Button With {.Text = "확인", .DialogResult = DialogResult.OK, .Dock = DockStyle.Bottom}
                f.Controls.AddRange({list, kind, ok})
                If f.ShowDialog() <> DialogResult.OK Then Return False
                dayFlags = String.Join(vbTab, Enumerable.Range(0, list.Items.Count).Select(Function(i) If(list.GetItemChecked(i), "1", "0")))
                method = CStr(kind.SelectedIndex + 1)
                repeat = If(list.CheckedIndices.Count > 0, "1", "")
                Return True
            End Using
        End Function
    End Class
End Namespace
