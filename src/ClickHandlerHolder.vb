Imports FarPoint.Win.Spread

''' <summary>
''' Holds the patient list's second click handler: a click on a row of the list shows that row's patient
''' in the header search box's tool tip place (the active row follows the click).
''' </summary>
Public Class ClickHandlerHolder
    Public Property OwnerForm As JdIbForm

    Public Sub New(ownerForm As JdIbForm)
        Me.OwnerForm = ownerForm
    End Sub

    Public Sub OnSpreadCellClick(sender As Object, e As CellClickEventArgs)
        If OwnerForm Is Nothing OrElse e.ColumnHeader OrElse e.RowHeader OrElse e.Row < 0 Then Return
        Dim sv = OwnerForm.sprList.ActiveSheet
        If e.Row < sv.RowCount Then sv.SetActiveCell(e.Row, e.Column)
    End Sub
End Class
