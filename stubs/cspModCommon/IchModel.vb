' Stand-in for the maker's cspModCommon.IchModel: the admission record (ich) of a patient. ch_etc9 holds the
' specific period set for the admission as "yyyyMMdd~yyyyMMdd" (the end may be empty).
Namespace cspModCommon
    Public Class IchModel
        ''' <summary>The specific period of the admission: its start and end (Nothing when open).</summary>
        Public Shared Function GetSpecificDatePeriod(chart As String, ibymd As String, chEtc9 As String) As Tuple(Of Date, Date)
            If Trim(chEtc9) = "" Then
                chEtc9 = modCommon.My_SELECT(modCommon.DbConnection, $"SELECT ch_etc9 FROM ich WHERE ch_chart = '{modCommon.SqlStr(chart)}' AND ch_ibymd = '{modCommon.SqlStr(ibymd)}' LIMIT 1",
                                             modCommon.WSREC.DBDir).Rows.Cast(Of DataRow).Select(Function(r) r(0) & "").FirstOrDefault()
            End If
            Dim parts = Split(If(chEtc9, "") & "~", "~")
            Dim start = modCommon.getDate(Trim(parts(0)), modCommon.getDate(ibymd, Date.Today))
            Return Tuple.Create(start, modCommon.getDate(Trim(parts(1)), Nothing))
        End Function
    End Class
End Namespace
