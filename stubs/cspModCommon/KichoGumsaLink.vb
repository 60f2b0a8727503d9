' Stand-in for the maker's cspModCommon.KichoGumsaLink: the open screens that listen (IKichoGumsaListener).
Namespace cspModCommon

    Public Class KichoGumsaLink
        Public Shared ReadOnly Property Instance As New KichoGumsaLink
        Public ReadOnly Property Listeners As New List(Of IKichoGumsaListener)
        Public Sub AddListener(l As IKichoGumsaListener)
            If Not Listeners.Contains(l) Then Listeners.Add(l)
        End Sub
        Public Sub RemoveListener(l As IKichoGumsaListener)
            Listeners.Remove(l)
        End Sub
    End Class
End Namespace
