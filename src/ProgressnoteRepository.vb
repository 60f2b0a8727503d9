Imports cspModCommon
Imports cspModCommon.modCommon
Imports cspVarSetup.clsVarSetup

''' <summary>
''' Lists distinct progress note dates for one chart, always limited to the gubun given when the
''' repository is built.
''' </summary>
Public Class ProgressnoteRepository
    Private ReadOnly _progGubun As String

    Public Sub New(progGubun As String)
        _progGubun = progGubun
    End Sub

    ''' <summary>
    ''' With reload the given ymd is excluded by a strict less-than, otherwise it is included; notes
    ''' whose prog_dc is '1' are never returned.
    ''' </summary>
    Public Function GetLatestYmds(mUsrR As userRecord, saup As String, chart As String, weibgu As String, ymd As String, allLoad As Boolean, reload As Boolean) As IEnumerable(Of String)
        Dim sql = $"
SELECT prog_ymd FROM progressnote
WHERE prog_gubun = '{SqlText(_progGubun)}' 
AND prog_chart = '{SqlText(chart)}' 
AND prog_ymd {If(reload, "<", "<=")} '{SqlText(ymd)}' 
AND prog_dc <> '1' "
        sql &= cls열람.MakeQuery("prog_ymd", mUsrR, chart, weibgu)
        ' allLoad drops the saup filter, so notes from every saup count.
        If Not allLoad Then
            sql &= $"  
AND prog_saup = '{SqlText(saup)}' "
        End If
        Using reader = MyReader(DbConnection, sql, WSREC.DBDir)
            ' The set removes repeated dates; at most the 25 latest are returned, newest
            ' first.
            Dim set1 = New HashSet(Of String)
            Do While reader.Read
                ' Values are trimmed, so copies of the same date that differ only by padding count
                ' once.
                set1.Add(Trim(reader!prog_ymd & ""))
            Loop
            ' Dates sort as strings, so this order is newest first only when all dates share one
            ' fixed-width format.
            Return set1.OrderByDescending(Function(x) x).Take(25)
        End Using
    End Function

    ''' <summary>
    ''' A null value becomes an empty string before escaping, so the query never gets a null.
    ''' </summary>
    Private Shared Function SqlText(value As String) As String
        Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(value, ""))
    End Function
End Class
