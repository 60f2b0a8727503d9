' Stand-in for the maker's cspModCommon.NurseRecordLink: the open screens that listen (INurseRecordListener).
Namespace cspModCommon

    Public Class NurseRecordLink
        Public Shared ReadOnly Property Instance As New NurseRecordLink
        Public ReadOnly Property Listeners As New List(Of INurseRecordListener)
        Public Sub AddListener(l As INurseRecordListener)
            If Not Listeners.Contains(l) Then Listeners.Add(l)
        End Sub
        Public Sub RemoveListener(l As INurseRecordListener)
            Listeners.Remove(l)
        End Sub
    End Class
End Namespace
