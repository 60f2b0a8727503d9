' Stand-in for the maker's cspModCommon.ProgressNoteData: reads progress notes (table progressnote) or their change
' log (progressnotelog) into ProgressNoteModel; a prog_* column goes to the property of its name.
Namespace cspModCommon
    Public Class ProgressNoteData
        ''' <summary>The rows matching where (text after WHERE 1=1) of the log table when fromLog, else of the notes.</summary>
        Public Shared Function GetList(fields As String, where As String, Optional fromLog As Boolean = False) As List(Of ProgressNoteModel)
            Dim result As New List(Of ProgressNoteModel)
            Dim props = GetType(ProgressNoteModel).GetProperties()
            Using r = modCommon.MyReader(modCommon.DbConnection, $"SELECT {fields} FROM {If(fromLog, "progressnotelog", "progressnote")} WHERE 1=1 {where}", modCommon.WSREC.DBDir)
                While r.Read()
                    Dim m As New ProgressNoteModel
                    For i = 0 To r.FieldCount - 1
                        Dim p = props.FirstOrDefault(Function(x) String.Equals("prog_" & x.Name, r.GetName(i), StringComparison.OrdinalIgnoreCase))
                        If p Is Nothing OrElse r.IsDBNull(i) Then Continue For
                        p.SetValue(m, If(p.PropertyType Is GetType(String), Trim(r(i).ToString()), Convert.ChangeType(r(i), p.PropertyType)))
                    Next
                    result.Add(m)
                End While
            End Using
            Return result
        End Function
    End Class
End Namespace
