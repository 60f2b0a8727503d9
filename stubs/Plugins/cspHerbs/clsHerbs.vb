' Stand-in for the plug-in cspHerbs.dll, class clsHerbs: the entry of a 첩약 (herbal) prescription of the visit and the
' printing of its forms. Entry is a plain dialog that hands the prescription back to the caller; the printed forms
' (public and pharmacy) are the plug-in's own renderer, which is not here: printing only writes to the trace.
Imports cspModCommon

Namespace cspHerbs
    Public Class clsHerbs
        ''' <summary>Enters a new prescription or edits one of prevRxes, then calls back (rx, the one edited or Nothing,
        ''' its diagnosis code, the extra fee codes to add).</summary>
        Public Sub ShowHerbsRx(user As Object, record As Object, prevRxes As IEnumerable(Of HerbsRxModel), done As Action(Of HerbsRxModel, HerbsRxModel, String, List(Of String)))
            Dim prev = If(prevRxes, Enumerable.Empty(Of HerbsRxModel)).ToList()
            Using f = Plugins.PluginDialogs.NewDialog("첩약 처방", 360, 270)
                Dim which As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
                which.Items.Add("신규")
                which.Items.AddRange(prev.Select(Function(p) $"{p.Gubun} {p.Code} {p.Chongto}").ToArray())
                which.SelectedIndex = 0
                Dim gubun As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
                gubun.Items.AddRange({"01", "02", "03"})
                gubun.SelectedIndex = 0
                Dim code As New TextBox, sk As New TextBox, skg As New TextBox With {.Text = "1"}, chongto As New NumericUpDown With {.Maximum = 999, .Value = 1}
                Dim print As New CheckBox With {.Text = "출력", .Checked = True}
                AddHandler which.SelectedIndexChanged,
                    Sub()
                        If which.SelectedIndex < 1 Then Return
                        Dim p = prev(which.SelectedIndex - 1)
                        gubun.SelectedItem = p.Gubun : code.Text = p.Code : sk.Text = p.Skcode : skg.Text = p.Skgubun
                        chongto.Value = CDec(Math.Max(0, Math.Min(999, p.Chongto)))
                    End Sub
                Dim table As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 2}
                For Each pair In {("처방", CType(which, Control)), ("구분", gubun), ("처방코드", code), ("상병코드", sk), ("상병구분", skg), ("총투", chongto), ("", print)}
                    table.Controls.Add(New Label With {.Text = pair.Item1, .AutoSize = True})
                    table.Controls.Add(pair.Item2)
                Next
                Dim ok As New Button With {.Text = "확인", .DialogResult = DialogResult.OK, .Dock = DockStyle.Bottom}
                f.Controls.AddRange({table, ok})
                f.AcceptButton = ok
                If f.ShowDialog() <> DialogResult.OK OrElse Trim(code.Text) = "" Then Return
                Dim edited = If(which.SelectedIndex > 0, prev(which.SelectedIndex - 1), Nothing)
                Dim rx = If(edited, New HerbsRxModel With {.Ymd = CStr(If(record?.Ymd, ""))})
                rx.Gubun = CStr(gubun.SelectedItem) : rx.Code = Trim(code.Text) : rx.Skcode = Trim(sk.Text) : rx.Skgubun = Trim(skg.Text)
                rx.Chongto = chongto.Value : rx.WillPrint = print.Checked
                done?.Invoke(rx, edited, rx.Skcode, New List(Of String))
            End Using
        End Sub

        Public Sub PrintRxPub(auto As Long)
            Trace.WriteLine($"clsHerbs: public form of herbal prescription {auto} not printed (no renderer here).")
        End Sub

        Public Sub PrintRxPharm(auto As Long)
            Trace.WriteLine($"clsHerbs: pharmacy form of herbal prescription {auto} not printed (no renderer here).")
        End Sub
    End Class
End Namespace
