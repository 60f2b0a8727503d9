' Stand-in for DevExpress.XtraBars.BarItem: a command of a bar or popup menu; raises ItemClick when the user
' picks it.
Namespace DevExpress.XtraBars
    Public Class BarItem
        Inherits System.ComponentModel.Component

        Public Event ItemClick As ItemClickEventHandler

        Public Property Caption As String = ""
        Public Property Id As Integer
        Public Property Name As String = ""
        Public Property Enabled As Boolean = True
        Public Property Visibility As Boolean = True
        Public Property Tag As Object

        Public Sub PerformClick()
            OnItemClick(Nothing)
        End Sub

        Protected Friend Overridable Sub OnItemClick(link As Object)
            RaiseEvent ItemClick(Me, New ItemClickEventArgs(Me, link))
        End Sub
    End Class
End Namespace
