' Looks up nmsgdis rows for a resident number. Exists tests for one still valid on a day, and
' GetList returns all of them as NmsgdisModel objects.
Imports cspModCommon
Imports cspModCommon.modCommon
Imports ConvenientLib.Common.Sqls

Public Class NmsgdisRepository
    Public Shared Function Exists(jumin As String, ymd As String) As Boolean
        ' Encryptsql's result is placed without quotes, so it supplies the whole SQL expression
        ' that ndis_jumin is compared with.
        Dim sql = $"
SELECT 1 FROM nmsgdis 
WHERE ndis_jumin = {Encryptsql(jumin)} 
AND ndis_eymd >= '{MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(ymd, ""))}' "
        Using reader = MyReader(DbConnection, sql, WSREC.DBDir)
            Return reader.Read
        End Using
    End Function
    Public Shared Function GetList(jumin As String) As List(Of NmsgdisModel)
        Dim result = New List(Of NmsgdisModel)
        ' ORDER BY NULL asks MySQL for no sorting, so the order of the returned list is not
        ' defined.
        Dim sql = $" 
SELECT ndis_eymd, ndis_index, ndis_symd, ndis_specialkiho, ndis_gongsang, ndis_number, ndis_skcode1, ndis_skcode2 FROM nmsgdis 
WHERE ndis_jumin = {Encryptsql(jumin)}
ORDER BY NULL "
        Using reader = MyReader(DbConnection, sql, WSREC.DBDir)
            Do While reader.Read
                Dim model As New NmsgdisModel
                model.SetProperties(reader)
                result.Add(model)
            Loop
        End Using
        Return result
    End Function
End Class
