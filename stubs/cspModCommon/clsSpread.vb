' Stand-in for the maker's cspModCommon.clsSpread: helpers for FarPoint sheets: a combo cell built from columns and rows, keeping the active row over a refresh, and marking patients who share a name.
Imports FarPoint.Win.Spread
Namespace cspModCommon
    Public Class clsSpread
        ''' <summary>A drop-down cell listing rows of one or more columns (each row shown as its texts joined).</summary>
        Public Class GcComboCellController
            Private ReadOnly _columns As New List(Of (Header As String, Width As Integer))
            Private ReadOnly _rows As New List(Of Object())
            Public ReadOnly Property DropDownWidth As Integer
            Public ReadOnly Property DropDownHeight As Integer
            Public Sub New(dropDownWidth As Integer, dropDownHeight As Integer, Optional x As Integer = 0, Optional y As Integer = 0)
                Me.DropDownWidth = dropDownWidth
                Me.DropDownHeight = dropDownHeight
            End Sub
            Public Sub New(dropDownWidth As Integer, dropDownHeight As Integer)
                Me.New(dropDownWidth, dropDownHeight, 0, 0)
            End Sub
            ''' <summary>The combo that edits the cell of a ComboCloseUp (Nothing for another editor).</summary>
            Public Shared Function GetGcComboBoxEditingControl(e As EditorNotifyEventArgs) As GrapeCity.Win.Spread.InputMan.CellType.GcComboBoxEditingControl
                Return TryCast(e.EditingControl, GrapeCity.Win.Spread.InputMan.CellType.GcComboBoxEditingControl)
            End Function
            Public Sub ColumnAdd(header As String, width As Integer)
                _columns.Add((header, width))
            End Sub
            ''' <summary>Puts a one-text row at index.</summary>
            Public Sub ColumnInsert(index As Integer, text As String)
                _rows.Insert(Math.Max(0, Math.Min(index, _rows.Count)), New Object() {text})
            End Sub
            Public Sub ItemsAdd(values As Object())
                _rows.Add(values)
            End Sub
            ''' <summary>As ItemsAdd; the item's tag and image are not shown.</summary>
            Public Sub ItemsAdd(values As Object(), tag As Object, image As Object)
                ItemsAdd(values)
            End Sub
            ''' <summary>Adds a one-text row.</summary>
            Public Sub ListAdd(text As String)
                _rows.Add(New Object() {text})
            End Sub
            ''' <summary>The cell type to give a cell: the columns are its list columns, the rows its items (the first text shown).</summary>
            Public ReadOnly Property gcComboCellType As GrapeCity.Win.Spread.InputMan.CellType.GcComboBoxCellType
                Get
                    Dim ct As New GrapeCity.Win.Spread.InputMan.CellType.GcComboBoxCellType With {.DropDownMaxHeight = DropDownHeight}
                    For Each c In _columns
                        ct.ListColumns.Add(c.Header)
                    Next
                    For Each r In _rows
                        ct.Items.Add(New GrapeCity.Win.Spread.InputMan.CellType.ListItemInfo(r.Select(Function(v) CObj(CStr(If(v, "")))).ToArray()))
                    Next
                    Return ct
                End Get
            End Property
        End Class

        ''' <summary>Combo cells of code lists.</summary>
        Public Class GcCombo
            ''' <summary>The diets (besikcode) in use on ymd: the cell keeps the name, the combo's SelectedValue is the code
            ''' (bc_gubun-bc_secode); the guardians' meals (bc_gubun 07) are listed only when allMenu.</summary>
            Public Shared Function GetCellType_Food(ymd As String, yuhyung As String, allMenu As Boolean, hanbang As Boolean) As GrapeCity.Win.Spread.InputMan.CellType.GcComboBoxCellType
                Dim ct As New GrapeCity.Win.Spread.InputMan.CellType.GcComboBoxCellType With {
                    .TextSubItemIndex = 0, .ValueSubItemIndex = 1, .EditorValue = GrapeCity.Win.Spread.InputMan.CellType.EditorValue.Text, .DropDownMaxHeight = 600}
                ct.ListColumns.Add("식이") : ct.ListColumns.Add("코드") : ct.ListColumns.Add("칼로리")
                ct.Items.Add(New GrapeCity.Win.Spread.InputMan.CellType.ListItemInfo("", "", ""))
                Using c As New MySql.Data.MySqlClient.MySqlConnection(modCommon.DbConnection.ConnectionString)
                    c.Open() : c.ChangeDatabase(modCommon.WSREC.DBDir)
                    Using cmd As New MySql.Data.MySqlClient.MySqlCommand("SELECT bc_gubun, bc_secode, bc_myung, bc_calory FROM besikcode WHERE bc_index = '1' AND bc_endymd > @ymd AND (@all OR bc_gubun <> '07') ORDER BY bc_gubun, bc_secode", c)
                        cmd.Parameters.AddWithValue("@ymd", If(ymd, "")) : cmd.Parameters.AddWithValue("@all", allMenu)
                        Using r = cmd.ExecuteReader()
                            While r.Read()
                                ct.Items.Add(New GrapeCity.Win.Spread.InputMan.CellType.ListItemInfo(Trim(r("bc_myung") & ""), Trim(r("bc_gubun") & "") & "-" & Trim(r("bc_secode") & ""), Trim(r("bc_calory") & "")))
                            End While
                        End Using
                    End Using
                End Using
                Return ct
            End Function
        End Class

        ''' <summary>Keeps a sheet's active row (found again by the text of a key column) over a reload.</summary>
        Public Class Remember
            Private ReadOnly _sheet As SheetView
            Private ReadOnly _keyColumn As Integer
            Private ReadOnly _keepColumn As Boolean
            Private _key As String
            Private _row, _col As Integer
            Public Sub New(sheet As SheetView, keyColumn As Integer, keepColumn As Boolean)
                _sheet = sheet : _keyColumn = keyColumn : _keepColumn = keepColumn
            End Sub
            ''' <summary>True notes the active row; False makes the row with the noted key (or the same index) active again.</summary>
            Public Sub FixRows(save As Boolean)
                If _sheet Is Nothing Then Return
                If save Then
                    _row = _sheet.ActiveRowIndex : _col = _sheet.ActiveColumnIndex
                    _key = If(_row >= 0 AndAlso _row < _sheet.RowCount, _sheet.Cells(_row, _keyColumn).Text, Nothing)
                    Return
                End If
                If _sheet.RowCount = 0 OrElse _key Is Nothing Then Return
                Dim found = Enumerable.Range(0, _sheet.RowCount).Where(Function(r) _sheet.Cells(r, _keyColumn).Text = _key).DefaultIfEmpty(-1).First()
                If found < 0 Then found = Math.Min(_row, _sheet.RowCount - 1)
                _sheet.SetActiveCell(found, If(_keepColumn, _col, 0))
            End Sub
        End Class

        ''' <summary>Marks the names of a sheet's name column that more than one row shares (동명이인).</summary>
        Public Class 동명이인
            Public Const Mark As String = "*"
            Private ReadOnly _sheet As SheetView
            Private ReadOnly _column As Integer
            Public Sub New(sheet As SheetView, nameColumn As Integer)
                _sheet = sheet : _column = nameColumn
            End Sub
            Public Sub SetText()
                If _sheet Is Nothing OrElse _column < 0 Then Return
                Dim names = Enumerable.Range(0, _sheet.RowCount).Select(Function(r) (Row:=r, Name:=Trim(_sheet.Cells(r, _column).Text).TrimEnd(Mark(0)))).ToList()
                For Each g In names.Where(Function(n) n.Name <> "").GroupBy(Function(n) n.Name).Where(Function(x) x.Count() > 1)
                    For Each n In g
                        _sheet.Cells(n.Row, _column).Value = n.Name & Mark
                    Next
                Next
            End Sub
        End Class
    End Class
End Namespace
