' Sets up and fills a DotNetBar SuperGrid for insulin and blood-glucose entries when the form
' loads. The load handler first defines the twelve columns and blank rows, then Test_Base clears
' those rows and puts in twelve rows that alternate between a "투여" row and a "혈당" row. Test_Base
' adds cells by position, so its cell order must match the column order set up in
' Insulin_GridHead.
Imports pelnodexModCommon

Public Class frmInsulin
    ''' <summary>
    ''' Declared as Object, so any member access through it is late-bound and checked only at run
    ''' time.
    ''' </summary>
    Public Public_Main As Object

    Private Sub frmInsulin_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Order matters: the columns must exist before Test_Base adds rows whose cells map onto
        ' them by index, and Test_Base then replaces the blank rows built here.
        Insulin_GridHead()
        Test_Base()
    End Sub

    Private Sub Insulin_GridHead()

        With sgc_Insulin.PrimaryGrid
            .Rows.Clear()
            .Columns.Clear()

            ' Creates twelve columns named by letter from ChrW(65 + i): i = 0 gives "A" and i = 11
            ' gives "L". The SetGrid calls below address them by index 0 to 11.
            For i As Integer = 0 To 11
                Dim VarSrv As Char = ChrW(65 + i)
                Dim gc As New DevComponents.DotNetBar.SuperGrid.GridColumn(VarSrv.ToString)
                gc.Width = 60
                .Columns.Add(gc)
            Next

            .ColumnHeader.RowHeight = 20
            .RowHeaderWidth = 30
            .DefaultRowHeight = 20
            .SelectionGranularity = DevComponents.DotNetBar.SuperGrid.SelectionGranularity.Row
            .MouseEditMode = DevComponents.DotNetBar.SuperGrid.MouseEditMode.DoubleClick

            ' Column 0 is hidden below, yet Test_Base still stores a Boolean in it for every row.
            SetGrid(sgc_Insulin.PrimaryGrid, 0, 20, "YN", DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleCenter, "2", "", False)
            SetGrid(sgc_Insulin.PrimaryGrid, 1, 80, "날짜", DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleCenter, "", "", False)
            SetGrid(sgc_Insulin.PrimaryGrid, 2, 50, "구분", DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleCenter, "", "", False)
            SetGrid(sgc_Insulin.PrimaryGrid, 3, 80, "새벽", DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleCenter, "", "", False)
            SetGrid(sgc_Insulin.PrimaryGrid, 4, 80, "아침식전", DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleCenter, "", "", False)
            SetGrid(sgc_Insulin.PrimaryGrid, 5, 80, "아침식후", DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleCenter, "", "", False)
            SetGrid(sgc_Insulin.PrimaryGrid, 6, 80, "점심식전", DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleCenter, "", "", False)
            SetGrid(sgc_Insulin.PrimaryGrid, 7, 80, "점심식후", DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleCenter, "", "", False)
            SetGrid(sgc_Insulin.PrimaryGrid, 8, 80, "저녁식전", DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleCenter, "", "", False)
            SetGrid(sgc_Insulin.PrimaryGrid, 9, 80, "저녁식후", DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleCenter, "", "", False)
            SetGrid(sgc_Insulin.PrimaryGrid, 10, 80, "취침전", DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleCenter, "", "", False)
            SetGrid(sgc_Insulin.PrimaryGrid, 11, 80, "평균혈당", DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleCenter, "", "", False)
            .Columns(0).Visible = False

            ' Builds twelve blank rows, each with one empty-string cell per column. On load,
            ' Test_Base clears them straight away.
            For i As Integer = 0 To 11
                Dim GridRow1 As New DevComponents.DotNetBar.SuperGrid.GridRow()
                For intj As Integer = 0 To .Columns.Count - 1
                    GridRow1.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(""))
                Next
                .Rows.Add(GridRow1)
            Next

        End With


    End Sub

    Private Sub Test_Base()
        With sgc_Insulin.PrimaryGrid
            ' Takes the current time once, so every row is dated from the same base day even if
            ' the loop runs past midnight.
            Dim CurrDate As Date = Date.Now
            .Rows.Clear()

            ' Even i gives a "투여" row dated CurrDate plus i days, so dates fall at 0, 2, 4, 6, 8
            ' and 10 days ahead. Odd i gives an undated "혈당" row, so each dated row is followed by
            ' its glucose row.
            For i As Integer = 0 To 11
                Dim GridRow1 As New DevComponents.DotNetBar.SuperGrid.GridRow()
                If (i Mod 2) = 0 Then
                    ' The Boolean goes into the hidden column 0: True on administration rows and
                    ' False on glucose rows.
                    GridRow1.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(True))
                    ' Format with "yyyyMMdd" yields an eight-digit year-month-day string before
                    ' Dtrim is applied.
                    GridRow1.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(Dtrim(Format(CurrDate.AddDays(i), "yyyyMMdd"))))
                    GridRow1.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell("투여"))
                    ' The nine empty cells that follow fill columns 3 to 11, so each row ends with
                    ' twelve cells. A new column needs a matching cell in both branches.
                    GridRow1.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(""))
                    GridRow1.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(""))
                    GridRow1.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(""))
                    GridRow1.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(""))
                    GridRow1.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(""))
                    GridRow1.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(""))
                    GridRow1.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(""))
                    GridRow1.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(""))
                    GridRow1.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(""))
                Else
                    GridRow1.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(False))
                    GridRow1.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(""))
                    GridRow1.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell("혈당"))
                    GridRow1.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(""))
                    GridRow1.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(""))
                    GridRow1.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(""))
                    GridRow1.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(""))
                    GridRow1.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(""))
                    GridRow1.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(""))
                    GridRow1.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(""))
                    GridRow1.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(""))
                    GridRow1.Cells.Add(New DevComponents.DotNetBar.SuperGrid.GridCell(""))
                End If

                .Rows.Add(GridRow1)
            Next

        End With
    End Sub

End Class
