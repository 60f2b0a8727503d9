' Builds a dictionary holding, for each chart and admission date, the latest patientstate row on
' or before a day. It reads all the charts with one IN query.
Imports cspModCommon
Imports cspModCommon.modCommon
Imports ConvenientLib.Common.Sqls

Public Class PatientStateRepository
    Friend Shared Function GetLatestDict(charts As IEnumerable(Of String), ymd As String) As Dictionary(Of String, PatientstateModel)
        Dim result = New Dictionary(Of String, PatientstateModel)

        ' An empty chart list returns an empty dictionary without querying.
        If charts?.Count = 0 Then Return result

        Dim sql = $"
SELECT ps_chart, ps_ibymd, ps_ymd, ps_value FROM patientstate
WHERE ps_chart IN ('{String.Join("','", charts.Select(Function(c) SqlText(c)))}')
AND ps_ymd <= '{SqlText(ymd)}' "

        Using reader = MyReader(DbConnection, sql, WSREC.DBDir)
            Do While reader.Read
                Dim model As New PatientstateModel
                Dim latest As New PatientstateModel
                model.SetFieldsFromStruct(reader)
                Dim key = model.chart & model.ibymd
                ' Keys join chart and ibymd. A row replaces the stored one when its ymd, compared
                ' as a string, is not earlier. So of two rows with ymd A < B, the B row is kept
                ' whatever order they arrive in, and on equal ymd the row read later is kept.
                If Not result.TryGetValue(key, latest) OrElse model.ymd >= latest.ymd Then
                    result(key) = model
                End If
            Loop
        End Using

        Return result
    End Function

    Private Shared Function SqlText(value As String) As String
        Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(value, ""))
    End Function
End Class
