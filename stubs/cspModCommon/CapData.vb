' Stand-in for the maker's cspModCommon.CapData: reads a yearly capture image table (cap + yyyy) into CapModel.
Namespace cspModCommon
    Public Class CapData
        ''' <summary>SELECT fields FROM capTbl WHERE 1=1 where, each row as a CapModel.</summary>
        Public Shared Function GetList(capTbl As String, fields As String, where As String) As List(Of CapModel)
            Return DataRows.Load(Of CapModel)(capTbl, fields, where)
        End Function
        ''' <summary>The first row found (an empty model, image Nothing, when none or the table is missing).</summary>
        Public Shared Function GetModel(capTbl As String, fields As String, where As String) As CapModel
            If Not DataRows.TableExists(modCommon.WSREC.DBDir, capTbl) Then Return New CapModel
            Return If(GetList(capTbl, fields, where & " LIMIT 1").FirstOrDefault(), New CapModel)
        End Function
    End Class
End Namespace
