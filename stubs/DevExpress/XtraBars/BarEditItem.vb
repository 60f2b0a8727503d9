' Stand-in for DevExpress.XtraBars.BarEditItem: a menu item that holds a value edited by its repository
' item; for a colour item, picking it lets the user choose a colour and raises EditValueChanged.
Namespace DevExpress.XtraBars
    Public Class BarEditItem
        Inherits BarItem

        Private value As Object

        Public Event EditValueChanged As EventHandler

        Public Property Edit As DevExpress.XtraEditors.Repository.RepositoryItem

        Public Property EditValue As Object
            Get
                Return value
            End Get
            Set(v As Object)
                If Equals(v, value) Then Return
                value = v
                RaiseEvent EditValueChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Protected Friend Overrides Sub OnItemClick(link As Object)
            MyBase.OnItemClick(link)
            If TypeOf Edit Is DevExpress.XtraEditors.Repository.RepositoryItemColorEdit Then
                Using dlg As New ColorDialog With {.FullOpen = True}
                    If TypeOf value Is Color Then dlg.Color = DirectCast(value, Color)
                    If dlg.ShowDialog() = DialogResult.OK Then EditValue = dlg.Color
                End Using
            End If
        End Sub
    End Class
End Namespace
