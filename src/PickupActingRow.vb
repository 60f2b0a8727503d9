Imports FarPoint.Win.Spread

''' <summary>The row of the ward list whose pickup and acting marks are written.</summary>
Public Class PickupActingRowContext
    Public Property Record As JdIbRecord
    Public Property RowIndex As Integer
End Class

''' <summary>
''' Marks the P (pickup) and A (acting) cells of a ward-list row: a new or changed patient in charge ("1") orange,
''' a patient needing attention ("2") red; the acting mark (1 not yet done, 2 done) only for picked-up patients.
''' </summary>
Public Class PickupActingRowWriter
    Public Property Context As PickupActingRowContext
    Public Property Sheet As SheetView

    Public Sub UpdatePickupActing()
        Write(Sheet, Context.RowIndex, Context.Record.Pickup, Context.Record.Acting, Sheet.Columns("P").Index, Sheet.Columns("A").Index)
    End Sub

    Friend Shared Sub Write(sheet As SheetView, row As Integer, pickup As String, acting As String, pCol As Integer, aCol As Integer)
        Dim colorOf = Function(v As String) If(v = "1", Color.FromArgb(253, 191, 130), If(v = "2", Color.FromArgb(255, 128, 128), Color.Empty))
        sheet.Cells(row, pCol).BackColor = colorOf(pickup)
        sheet.Cells(row, aCol).BackColor = If(pickup = "1" OrElse pickup = "2", colorOf(acting), Color.Empty)
    End Sub
End Class
