' Stand-in for the maker's cspModCommon.myDialog: a list to pick one entry from (Nothing when cancelled).
Namespace cspModCommon

    Public Class myDialog
        ''' <summary>Shows the entries; returns the one picked.</summary>
        Public Shared Function ShowList(title As String, items As IEnumerable(Of String), Optional size As Size = Nothing) As String
            Dim picked = Pick(title, items.Select(Function(s) New KeyValuePair(Of String, String)(s, s)), size)
            Return picked
        End Function
        ''' <summary>Shows "key value" lines of the dictionary; returns the key picked.</summary>
        Public Shared Function ShowList(items As IDictionary(Of String, String), title As String) As String
            Return Pick(title, items.Select(Function(kv) New KeyValuePair(Of String, String)(kv.Key, kv.Key & " " & kv.Value)), Nothing)
        End Function
        Private Shared Function Pick(title As String, items As IEnumerable(Of KeyValuePair(Of String, String)), size As Size) As String
            Using f As New Form With {.Text = title, .StartPosition = FormStartPosition.CenterScreen, .ClientSize = If(size.IsEmpty, New Size(400, 400), size)}
                Dim lb As New ListBox With {.Dock = DockStyle.Fill, .DisplayMember = "Value", .ValueMember = "Key"}
                lb.Items.AddRange(items.Cast(Of Object)().ToArray())
                Dim ok As New Button With {.Text = "확인", .Dock = DockStyle.Bottom, .DialogResult = DialogResult.OK}
                AddHandler lb.DoubleClick, Sub() f.DialogResult = DialogResult.OK
                f.Controls.Add(lb) : f.Controls.Add(ok) : f.AcceptButton = ok
                If f.ShowDialog() <> DialogResult.OK OrElse lb.SelectedItem Is Nothing Then Return Nothing
                Return CType(lb.SelectedItem, KeyValuePair(Of String, String)).Key
            End Using
        End Function
    End Class
End Namespace
