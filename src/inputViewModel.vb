Imports cspModCommon
Imports cspModCommon.modCommon

''' <summary>
''' 사용자 입력 항목(input)의 읽기와 저장. 헤더 행(in_header "1" 항목명, "2" 너비)과 환자별 일자 행(in_header "0")이
''' 같은 표에 있고, 바뀌거나 지워지기 전의 행은 inputlog에 남는다.
''' </summary>
Public Class inputViewModel
    Private ReadOnly Gubun As String

    Public Sub New(Gubun As String)
        Me.Gubun = Gubun
    End Sub

    Private Shared Function Query(sql As String, ParamArray values As Object()) As DataTable
        Return modDataSeek.SeekTable(WSREC.DBDir, sql, values)
    End Function

    Private Shared Function Execute(sql As String, ParamArray values As Object()) As Long
        Return modDataSeek.SeekExecute(WSREC.DBDir, sql, values)
    End Function

    ''' <summary>Header "1" holds the 30 column names, "2" their widths. None stored gives a model with Auto 0.</summary>
    Public Function GetHeaderModel(Header As String) As inputModel
        Dim dt = Query("SELECT * FROM input WHERE in_gubun = @p0 AND in_header = @p1 AND in_dc <> '1' ORDER BY in_auto DESC LIMIT 1", Gubun, Header)
        Return New inputModel(If(dt.Rows.Count > 0, dt.Rows(0), Nothing))
    End Function

    ''' <summary>The rows of one day (toYmd empty) or of the days from Ymd to toYmd, latest day first, each day in its Dup order.</summary>
    Public Function GetBodyModels(Chart As String, Ymd As String, toYmd As String) As List(Of inputModel)
        Dim sql = "SELECT * FROM input WHERE in_gubun = @p0 AND in_chart = @p1 AND in_header = '0' AND in_dc <> '1' "
        sql &= If(toYmd = "", "AND in_ymd = @p2 ", "AND in_ymd >= @p2 AND in_ymd <= @p3 ")
        sql &= "ORDER BY in_ymd DESC, in_dup, in_time"
        Return Query(sql, Gubun, Chart, If(Ymd, ""), If(toYmd, "")).Rows.Cast(Of DataRow).Select(Function(r) New inputModel(r)).ToList
    End Function

    ''' <summary>The last Count days on or before Ymd that hold rows of the chart.</summary>
    Public Function GetYmds(Chart As String, Ymd As String, Count As Integer) As List(Of String)
        Dim dt = Query("SELECT DISTINCT in_ymd FROM input WHERE in_gubun = @p0 AND in_chart = @p1 AND in_header = '0' AND in_dc <> '1' AND in_ymd <= @p2 ORDER BY in_ymd DESC LIMIT @p3", Gubun, Chart, Ymd, Count)
        Return dt.Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToList
    End Function

    Public Sub Save(inR As inputModel, ID As String)
        Dim vars = String.Join(", ", Enumerable.Range(1, inputModel.VarCount).Select(Function(i) $"in_var{i} = @p{i + 6}"))
        Dim values As New List(Of Object) From {If(inR.Gubun = "", Gubun, inR.Gubun), inR.Chart, inR.Ymd, inR.Time, inR.Dup, inR.Header, inR.Auto}
        values.AddRange(inR.var.Select(Function(v) CObj(If(v, ""))))
        Dim sets = $"in_gubun = @p0, in_chart = @p1, in_ymd = @p2, in_time = @p3, in_dup = @p4, in_header = @p5, in_dc = '0', {vars}"
        If inR.Auto > 0 Then
            LogSave("U", inR.Auto, ID)
            Execute($"UPDATE input SET {sets} WHERE in_auto = @p6", values.ToArray)
        Else
            inR.Auto = Execute($"INSERT INTO input SET {sets}", values.ToArray)
            LogSave("A", inR.Auto, ID)
        End If
    End Sub

    Public Sub Delete(Auto As Long, ID As String)
        If Auto <= 0 Then Exit Sub
        LogSave("D", Auto, ID)
        Execute("UPDATE input SET in_dc = '1' WHERE in_auto = @p0", Auto)
    End Sub

    ''' <summary>Copies the row as it stands into inputlog with the kind of change (A/U/D) and the user.</summary>
    Private Shared Sub LogSave(logGubun As String, Auto As Long, ID As String)
        Dim cols = "in_auto, in_gubun, in_chart, in_ymd, in_time, in_dup, in_header, in_dc, " &
            String.Join(", ", Enumerable.Range(1, inputModel.VarCount).Select(Function(i) $"in_var{i}"))
        Execute($"INSERT INTO inputlog (in_loggubun, in_loguser, in_logcomputer, {cols}) SELECT @p0, @p1, @p2, {cols} FROM input WHERE in_auto = @p3",
                logGubun, If(ID, ""), My.Computer.Name, Auto)
    End Sub
End Class
