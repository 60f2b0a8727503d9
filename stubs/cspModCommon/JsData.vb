' Stand-in for the maker's cspModCommon.JsData: reads the diagnoses of a visit (a monthly js table of a site
' database) into jsRecord.
Imports cspCalculateStructure.clsCalculateStructure
Namespace cspModCommon
    Public Class JsData
        ''' <summary>SELECT fields FROM db.table WHERE 1=1 where (the caller's own condition text).</summary>
        Public Shared Function GetList(db As String, table As String, fields As String, where As String) As List(Of jsRecord)
            If Not DataRows.TableExists(db, table) Then Return New List(Of jsRecord)
            Return DataRows.Load(Of jsRecord)(table, fields, where, db)
        End Function
    End Class
End Namespace
