' Part of the stand-ins for the maker's reflection-loaded plug-ins (cspSeek, cspKicho, cspEMRManagement...): the plain
' dialogs they share (a list to pick rows from, a list to look at and print, a text to enter) and the parameterised
' queries they run through cspModCommon's helpers.
Imports System.Drawing.Printing
Imports cspModCommon
Imports MySql.Data.MySqlClient

Namespace Plugins
    Friend Module PluginDialogs
        ''' <summary>The database of the setup record handed in by the caller (the host's when none).</summary>
        Friend Function DbOf(wsRec As Object) As String
            If wsRec Is Nothing Then Return modCommon.WSREC.DBDir
            Return CStr(If(wsRec.DBDir, ""))
        End Function

        Friend Function ConnOf(conn As Object) As MySqlConnection
            Return If(TryCast(conn, MySqlConnection), modCommon.DbConnection)
        End Function

        ''' <summary>Runs a query with its values as parameters and returns the rows (no columns when there are none).</summary>
        Friend Function Query(conn As Object, wsRec As Object, sql As String, Optional param As Object = Nothing) As DataTable
            Dim t As New DataTable
            For Each r In modCommon.DpQuery(Of Object)(ConnOf(conn), sql, param, DbOf(wsRec))
                Dim d = CType(r, IDictionary(Of String, Object))
                If t.Columns.Count = 0 Then
                    For Each k In d.Keys
                        t.Columns.Add(k, GetType(Object))
                    Next
                End If
                t.Rows.Add(d.Values.Select(Function(v) If(v, DBNull.Value)).ToArray())
            Next
            Return t
        End Function

        Friend Function Execute(conn As Object, wsRec As Object, sql As String, param As Object) As Integer
            Return modCommon.DpExecute(ConnOf(conn), sql, param, DbOf(wsRec))
        End Function

        Friend Function Text(v As Object) As String
            Return Trim(If(v Is Nothing OrElse v Is DBNull.Value, "", v.ToString()))
        End Function

        ''' <summary>The column's text of the row, "" when the table has no such column.</summary>
        Friend Function Field(row As DataRow, name As String) As String
            Return If(row.Table.Columns.Contains(name), Text(row(name)), "")
        End Function

        ''' <summary>Shows the rows in a list with a filter box; returns the rows chosen (none when cancelled).</summary>
        Friend Function Pick(title As String, rows As DataTable, Optional multi As Boolean = False, Optional preselect As String = "") As List(Of DataRow)
            Dim chosen As New List(Of DataRow)
            If rows.Columns.Count = 0 Then
                modCommon.Msg(title & ": 조회된 자료가 없습니다.")
                Return chosen
            End If
            Using f = NewDialog(title, 560, 480), filter As New TextBox With {.Dock = DockStyle.Top},
                  grid = NewGrid(rows), ok As New Button With {.Text = "선택", .DialogResult = DialogResult.OK, .Dock = DockStyle.Bottom}
                grid.MultiSelect = multi
                AddHandler filter.TextChanged,
                    Sub()
                        Dim s = filter.Text.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]")
                        rows.DefaultView.RowFilter = If(s = "", "", String.Join(" OR ", rows.Columns.Cast(Of DataColumn).Select(Function(c) $"CONVERT([{c.ColumnName}], 'System.String') LIKE '%{s}%'")))
                    End Sub
                AddHandler grid.CellDoubleClick, Sub(s, e) If e.RowIndex >= 0 Then f.DialogResult = DialogResult.OK
                AddHandler grid.DataBindingComplete,
                    Sub()
                        If preselect = "" Then Return
                        For Each r As DataGridViewRow In grid.Rows
                            If Text(CType(r.DataBoundItem, DataRowView)(0)) = preselect Then r.Selected = True : grid.CurrentCell = r.Cells(0)
                        Next
                    End Sub
                f.Controls.AddRange({grid, filter, ok})
                f.AcceptButton = ok
                If f.ShowDialog() = DialogResult.OK Then
                    chosen.AddRange(grid.SelectedRows.Cast(Of DataGridViewRow).OrderBy(Function(r) r.Index).Select(Function(r) CType(r.DataBoundItem, DataRowView).Row))
                End If
            End Using
            Return chosen
        End Function

        ''' <summary>Shows rows to look at, with a button that prints them.</summary>
        Friend Sub ShowRows(title As String, rows As DataTable)
            Dim f = NewDialog(title, 900, 560)
            Dim grid = NewGrid(rows)
            Dim print As New Button With {.Text = "출력", .Dock = DockStyle.Bottom}
            AddHandler print.Click, Sub() PrintLines(title, RowLines(rows))
            f.Controls.AddRange({grid, print})
            AddHandler f.FormClosed, Sub() f.Dispose()
            f.Show()
        End Sub

        Friend Function RowLines(rows As DataTable) As IEnumerable(Of String)
            Dim head = String.Join(" | ", rows.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName))
            Return {head}.Concat(rows.Rows.Cast(Of DataRow).Select(Function(r) String.Join(" | ", r.ItemArray.Select(AddressOf Text))))
        End Function

        ''' <summary>Prints text lines page by page through the print preview.</summary>
        Friend Sub PrintLines(title As String, lines As IEnumerable(Of String))
            Dim all = lines.ToList()
            Dim at = 0
            Dim doc As New PrintDocument With {.DocumentName = title}
            AddHandler doc.BeginPrint, Sub() at = 0
            AddHandler doc.PrintPage,
                Sub(s, e)
                    Using font As New Font("돋움", 9), bold As New Font("돋움", 11, FontStyle.Bold)
                        Dim y As Single = e.MarginBounds.Top
                        e.Graphics.DrawString(title, bold, Brushes.Black, e.MarginBounds.Left, y)
                        y += bold.GetHeight(e.Graphics) * 2
                        While at < all.Count AndAlso y + font.GetHeight(e.Graphics) <= e.MarginBounds.Bottom
                            e.Graphics.DrawString(all(at), font, Brushes.Black, New RectangleF(e.MarginBounds.Left, y, e.MarginBounds.Width, font.GetHeight(e.Graphics)))
                            y += font.GetHeight(e.Graphics)
                            at += 1
                        End While
                        e.HasMorePages = at < all.Count
                    End Using
                End Sub
            Using p As New PrintPreviewDialog With {.Document = doc, .Width = 900, .Height = 700}
                p.ShowDialog()
            End Using
        End Sub

        ''' <summary>Asks for a name and a text (given the text to start from); Nothing when cancelled.</summary>
        Friend Function AskText(title As String, name As String, body As String) As Tuple(Of String, String)
            Using f = NewDialog(title, 480, 360), nameBox As New TextBox With {.Dock = DockStyle.Top, .Text = name},
                  bodyBox As New TextBox With {.Dock = DockStyle.Fill, .Multiline = True, .ScrollBars = ScrollBars.Vertical, .Text = body},
                  ok As New Button With {.Text = "저장", .DialogResult = DialogResult.OK, .Dock = DockStyle.Bottom}
                f.Controls.AddRange({bodyBox, nameBox, New Label With {.Text = "명칭", .Dock = DockStyle.Top}, ok})
                If f.ShowDialog() <> DialogResult.OK Then Return Nothing
                Return Tuple.Create(nameBox.Text.Trim(), bodyBox.Text.Trim())
            End Using
        End Function

        Friend Function NewDialog(title As String, w As Integer, h As Integer) As Form
            Return New Form With {.Text = title, .StartPosition = FormStartPosition.CenterScreen, .ClientSize = New Size(w, h),
                                  .MinimizeBox = False, .ShowInTaskbar = False}
        End Function

        Private Function NewGrid(rows As DataTable) As DataGridView
            Return New DataGridView With {.Dock = DockStyle.Fill, .DataSource = rows.DefaultView, .ReadOnly = True, .AllowUserToAddRows = False,
                                          .AllowUserToDeleteRows = False, .SelectionMode = DataGridViewSelectionMode.FullRowSelect,
                                          .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.DisplayedCells, .RowHeadersVisible = False}
        End Function
    End Module
End Namespace
