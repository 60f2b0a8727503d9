' Stand-in for DevExpress.XtraTab.XtraTabPage: a TabPage; hiding it takes its tab out of the control and
' showing it puts the tab back where it was.
Namespace DevExpress.XtraTab
    Public Class XtraTabPage
        Inherits TabPage

        Private owner As TabControl
        Private ownerIndex As Integer
        Private visiblePage As Boolean = True

        Public Property PageVisible As Boolean
            Get
                Return visiblePage
            End Get
            Set(value As Boolean)
                If value = visiblePage Then Return
                visiblePage = value
                If Not value Then
                    owner = TryCast(Parent, TabControl)
                    If owner Is Nothing Then Return
                    ownerIndex = owner.TabPages.IndexOf(Me)
                    owner.TabPages.Remove(Me)
                ElseIf owner IsNot Nothing Then
                    owner.TabPages.Insert(Math.Min(ownerIndex, owner.TabPages.Count), Me)
                End If
            End Set
        End Property
    End Class
End Namespace
