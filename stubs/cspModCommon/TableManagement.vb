' Stand-in for the maker's cspModCommon.TableManagement: which tables exist, asked of the server and remembered.
Namespace cspModCommon

    Public Class TableManagement
        Public Shared ReadOnly Property Instance As New TableManagement
        Private ReadOnly _known As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        Public Function Exists(db As String, table As String) As Boolean
            If _known.Contains(db & "." & table) Then Return True
            If Not modCommon.TableExist(modCommon.DbConnection, "", db, table) Then Return False
            Add(db, table)
            Return True
        End Function
        Public Sub Add(db As String, table As String)
            _known.Add(db & "." & table)
        End Sub
    End Class
End Namespace
