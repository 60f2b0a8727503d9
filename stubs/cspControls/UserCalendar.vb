' Stand-in for the maker's cspControls.UserCalendar: a month calendar drawn as a grid of days (weeks in rows,
' Sunday first). Each day cell has a left part (a marker, columnWidthPercent_Left wide) and a right part (the day);
' days can be coloured and given text; a double-click on a day raises CellDoubleClicked with its date.
Namespace cspControls
    Public Class UserCalendar
        Inherits UserControl

        Private ReadOnly _grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False,
            .AllowUserToDeleteRows = False, .AllowUserToResizeRows = False, .AllowUserToResizeColumns = False, .RowHeadersVisible = False,
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing, .SelectionMode = DataGridViewSelectionMode.CellSelect,
            .MultiSelect = False, .ScrollBars = ScrollBars.None, .BackgroundColor = SystemColors.Window}
        Private _month As Date = Date.Today

        ''' <summary>Raised when the user double-clicks a day.</summary>
        Public Event CellDoubleClicked(SelDate As Date)

        ''' <summary>The days shown (yyyyMMdd) and the cell (X = day column, Y = week row) of each.</summary>
        Public ReadOnly Property DicRowCol As New Dictionary(Of String, Point)

        Public Property columnWidthPercent_Left As Integer = 50
        Public Property columnWidthPercent_Right As Integer = 50
        Public Property StartDate As Date
        Public Property EndDate As Date

        Public Sub New()
            Controls.Add(_grid)
            For i = 0 To 13
                _grid.Columns.Add(New DataGridViewTextBoxColumn With {.SortMode = DataGridViewColumnSortMode.NotSortable,
                                  .HeaderText = If(i Mod 2 = 1, "일월화수목금토".Substring(i \ 2, 1), "")})
            Next
            AddHandler _grid.CellDoubleClick, AddressOf Grid_DoubleClick
            AddHandler _grid.Resize, Sub(s, e) LayoutCells()
            Makecal(Date.Today)
        End Sub

        ''' <summary>Shows the month of the given date, its weeks in full (days of the months beside it greyed).</summary>
        Public Sub Makecal(d As Date)
            _month = New Date(d.Year, d.Month, 1)
            Dim first = _month.AddDays(-CInt(_month.DayOfWeek))
            Dim last = _month.AddMonths(1).AddDays(-1)
            Dim weeks = CInt(Math.Ceiling((last - first).TotalDays + 1) / 7)
            DicRowCol.Clear()
            _grid.Rows.Clear()
            _grid.Rows.Add(weeks)
            For w = 0 To weeks - 1
                For c = 0 To 6
                    Dim day = first.AddDays(w * 7 + c)
                    DicRowCol(day.ToString("yyyyMMdd")) = New Point(c, w)
                    Dim cell = _grid.Rows(w).Cells(c * 2 + 1)
                    cell.Value = day.Day.ToString()
                    cell.Tag = day
                    _grid.Rows(w).Cells(c * 2).Tag = day
                    cell.Style.ForeColor = If(day.Month <> _month.Month, Color.Silver, If(c = 0, Color.Red, If(c = 6, Color.Blue, Color.Black)))
                    If day = d.Date Then cell.Style.BackColor = Color.FromArgb(255, 230, 160)
                Next
            Next
            StartDate = first : EndDate = first.AddDays(weeks * 7 - 1)
            LayoutCells()
        End Sub

        Private Sub LayoutCells()
            If _grid.Rows.Count = 0 OrElse _grid.Width <= 0 Then Return
            Dim dayWidth = Math.Max(4, (_grid.ClientSize.Width - 2) \ 7)
            Dim total = Math.Max(1, columnWidthPercent_Left + columnWidthPercent_Right)
            For c = 0 To 6
                Dim lw = Math.Max(2, dayWidth * columnWidthPercent_Left \ total)
                _grid.Columns(c * 2).Width = lw
                _grid.Columns(c * 2 + 1).Width = Math.Max(2, dayWidth - lw)
            Next
            Dim h = Math.Max(4, (_grid.ClientSize.Height - _grid.ColumnHeadersHeight - 2) \ _grid.Rows.Count)
            For Each r As DataGridViewRow In _grid.Rows
                r.Height = h
            Next
        End Sub

        Private Function CellOf(ymd As String, left As Boolean) As DataGridViewCell
            Dim p As Point
            If ymd Is Nothing OrElse Not DicRowCol.TryGetValue(ymd, p) Then Return Nothing
            Return _grid.Rows(p.Y).Cells(p.X * 2 + If(left, 0, 1))
        End Function

        ''' <summary>Colours a day (both parts) and, when given, sets the day part's text.</summary>
        Public Sub Insert_Day(ymd As String, text As String, backColor As Color, foreColor As Color)
            Dim c = CellOf(ymd, False)
            If c Is Nothing Then Return
            If text IsNot Nothing Then c.Value = text
            If Not backColor.IsEmpty Then c.Style.BackColor = backColor : CellOf(ymd, True).Style.BackColor = backColor
            If Not foreColor.IsEmpty Then c.Style.ForeColor = foreColor
        End Sub

        ''' <summary>Sets the marker part of a day: its text, colours and font.</summary>
        Public Sub Insert_Day_Left(ymd As String, text As String, foreColor As Color, backColor As Color, font As Font)
            Dim c = CellOf(ymd, True)
            If c Is Nothing Then Return
            If text IsNot Nothing Then c.Value = text
            If Not foreColor.IsEmpty Then c.Style.ForeColor = foreColor
            If Not backColor.IsEmpty Then c.Style.BackColor = backColor
            If font IsNot Nothing Then c.Style.Font = font
        End Sub

        Private Sub Grid_DoubleClick(sender As Object, e As DataGridViewCellEventArgs)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim d = _grid.Rows(e.RowIndex).Cells(e.ColumnIndex).Tag
            If TypeOf d Is Date Then RaiseEvent CellDoubleClicked(CDate(d))
        End Sub
    End Class
End Namespace
