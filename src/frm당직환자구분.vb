' Lets the user edit the duty-log patient categories in a grid and save them to the baselist
' table. The constructor fills the grid from frm당직일지.getGubunList. Saving deletes every stored
' category, writes back each nonblank row, then reloads the grid.
Imports cspModCommon
Imports cspModComSpread

Public Class frm당직환자구분

    Private Sub ListLoad()
        With sprGubun.Sheets(0)
            .RowCount = 0
            ' Resetting to 0 clears old values; the grid starts with 5 rows and grows by 5
            ' whenever names fill it.
            .RowCount = 5

            Dim k As Integer = -1
            For Each 구분명 As String In frm당직일지.getGubunList()


                k += 1
                If k >= .RowCount Then
                    .RowCount += 5
                End If
                .Cells(k, .Columns("구분명").Index).Value = 구분명
            Next
        End With

    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click

        With sprGubun.Sheets(0)

            Dim SQL As String = "DELETE FROM baselist WHERE bl_gubun = '당직환자구분';"
            Call modCommon.My_EXECUTE(modCommon.DbConnection, SQL, cspModCommon.modCommon.WSREC.DBDir)

            ' Each row passes its index plus one, so a name in row 3 passes "3" even if row 2 is
            ' blank.
            For i As Integer = 0 To .RowCount - 1
                Dim 구분명 As String = .Cells(i, .Columns("구분명").Index).Value?.ToString()?.Trim()
                If 구분명 <> "" Then
                    cspModCommon.clsBaseList.Replace("당직환자구분", 구분명, "", (i + 1).ToString())
                End If
            Next
            Call modCommon.Msg("저장되었습니다.", MessageBoxButtons.OK, 1, "")

            ListLoad()
        End With
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Public Sub New()


        InitializeComponent()
        modComSpread.SpreadSetCursor(Me)


        Call ListLoad()

    End Sub

End Class
