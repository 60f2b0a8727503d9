' Stand-in for the maker's cspControls.cls스프레드칼럼수정: lets the user choose which columns of a spread show and
' how wide (FormLoad opens the editor for the active sheet and saves the choice), and puts the saved choice back on
' the spread (SettingLoad, SettingLoad_AllSheet). The choices are kept per program, spread, sheet and column label
' in a file of the user's local application data.
Imports System.IO
Imports FarPoint.Win.Spread

Namespace cspControls
    Public Class cls스프레드칼럼수정
        Private Shared ReadOnly StorePath As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "ComPublic", "SpreadColumns.txt")

        Private Shared Function ReadStore() As Dictionary(Of String, String)
            Dim d As New Dictionary(Of String, String)
            If File.Exists(StorePath) Then
                For Each line In File.ReadAllLines(StorePath, Text.Encoding.UTF8)
                    Dim i = line.LastIndexOf(vbTab)
                    If i > 0 Then d(line.Substring(0, i)) = line.Substring(i + 1)
                Next
            End If
            Return d
        End Function

        Private Shared Sub WriteStore(d As Dictionary(Of String, String))
            Directory.CreateDirectory(Path.GetDirectoryName(StorePath))
            File.WriteAllLines(StorePath, d.Select(Function(p) p.Key & vbTab & p.Value), Text.Encoding.UTF8)
        End Sub

        Private Shared Function KeyOf(spread As FpSpread, pgName As String, sheet As SheetView, col As Column) As String
            Dim pg = If(String.IsNullOrEmpty(pgName), spread.FindForm()?.Name, pgName)
            Return String.Join("|", pg, spread.Name, sheet.SheetName, If(col.Label, col.Index.ToString()))
        End Function

        ''' <summary>Opens the column editor for the active sheet (from column startIndex on) and saves what the user sets.</summary>
        Public Shared Sub FormLoad(spread As Object, pgName As String, Optional startIndex As Integer = 0, Optional [option] As Integer = 0)
            Dim spr = TryCast(spread, FpSpread)
            If spr Is Nothing OrElse spr.ActiveSheet Is Nothing Then Return
            Dim sheet = spr.ActiveSheet
            Using f As New Form With {.Text = "열 설정", .Size = New Size(360, 460), .StartPosition = FormStartPosition.CenterParent, .FormBorderStyle = FormBorderStyle.SizableToolWindow}
                Dim g As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .RowHeadersVisible = False}
                g.Columns.Add(New DataGridViewCheckBoxColumn With {.HeaderText = "표시", .Width = 40})
                g.Columns.Add(New DataGridViewTextBoxColumn With {.HeaderText = "열", .ReadOnly = True, .Width = 170})
                g.Columns.Add(New DataGridViewTextBoxColumn With {.HeaderText = "너비", .Width = 60})
                For c = Math.Max(0, startIndex) To sheet.ColumnCount - 1
                    Dim col = sheet.Columns(c)
                    Dim i = g.Rows.Add(col.Visible AndAlso col.Width > 0, If(col.Label, c.ToString()), CInt(col.Width))
                    g.Rows(i).Tag = c
                Next
                Dim ok As New Button With {.Text = "저장", .Dock = DockStyle.Bottom, .DialogResult = DialogResult.OK}
                f.Controls.Add(g) : f.Controls.Add(ok) : f.AcceptButton = ok
                If f.ShowDialog(spr.FindForm()) <> DialogResult.OK Then Return
                Dim store = ReadStore()
                For Each r As DataGridViewRow In g.Rows
                    Dim col = sheet.Columns(CInt(r.Tag))
                    Dim w = CInt(Val(r.Cells(2).Value & ""))
                    If w <= 0 Then w = CInt(If(col.Width > 0, col.Width, 60))
                    store(KeyOf(spr, pgName, sheet, col)) = If(CBool(r.Cells(0).Value), "1", "0") & ";" & w
                Next
                WriteStore(store)
            End Using
        End Sub

        ''' <summary>Puts the saved column choices back on one sheet of the spread (the active one when none is named).</summary>
        Public Shared Sub SettingLoad(spread As Object, pgName As String, Optional sheetName As String = "")
            Dim spr = TryCast(spread, FpSpread)
            If spr Is Nothing Then Return
            Dim sheet = If(String.IsNullOrEmpty(sheetName), spr.ActiveSheet, spr.Sheets.Cast(Of SheetView).FirstOrDefault(Function(s) s.SheetName = sheetName))
            If sheet IsNot Nothing Then Apply(spr, pgName, sheet, ReadStore())
        End Sub

        ''' <summary>Puts the saved column choices back on every sheet of the spread.</summary>
        Public Shared Sub SettingLoad_AllSheet(spread As Object, pgName As String)
            Dim spr = TryCast(spread, FpSpread)
            If spr Is Nothing Then Return
            Dim store = ReadStore()
            For Each s As SheetView In spr.Sheets
                Apply(spr, pgName, s, store)
            Next
        End Sub

        Private Shared Sub Apply(spr As FpSpread, pgName As String, sheet As SheetView, store As Dictionary(Of String, String))
            For c = 0 To sheet.ColumnCount - 1
                Dim col = sheet.Columns(c)
                Dim v As String = Nothing
                If Not store.TryGetValue(KeyOf(spr, pgName, sheet, col), v) Then Continue For
                Dim p = v.Split(";"c)
                col.Visible = p(0) = "1"
                If p.Length > 1 AndAlso Val(p(1)) > 0 Then col.Width = CSng(Val(p(1)))
            Next
        End Sub
    End Class
End Namespace
