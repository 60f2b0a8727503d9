Imports cspModCommon

''' <summary>
''' The prescription print of one outpatient visit (site, chart, date, doctor room): finds the visit's type in
''' the month's visit table and hands the print to the print plug-in.
''' </summary>
Public Class ChPrintManager
    Private ReadOnly _saup, _chart, _ymd, _jinchal As String

    Public Sub New(saup As String, chart As String, ymd As String, jinchal As String)
        _saup = saup : _chart = chart : _ymd = ymd : _jinchal = jinchal
    End Sub

    ''' <summary>True when the visit exists (not cancelled); yuhyung then holds its type.</summary>
    Public Function TryGetYuhyung(ByRef yuhyung As String) As Boolean
        If _chart = "" OrElse Len(_ymd) < 6 Then Return False
        Dim db = modCommon.WSREC.JinryoDir & _saup, tbl = "jr" & Left(_ymd, 6)
        If Not TableManagement.Instance.Exists(db, tbl) Then Return False
        Dim found = modCommon.DpQuery(Of String)(modCommon.DbConnection, $"SELECT jr_yuhyung FROM {db}.{tbl} WHERE jr_chart = @c AND jr_ymd = @y AND jr_jinchal = @j AND jr_weibgu = '2' AND jr_dc <> '1' LIMIT 1",
                                                 New With {.c = _chart, .y = _ymd, .j = _jinchal}, modCommon.WSREC.DBDir).FirstOrDefault()
        If found Is Nothing Then Return False
        yuhyung = Trim(found)
        Return True
    End Function

    Public Sub ShowChPrint(user As Object, yuhyung As String)
        Dim printer As Object = modCommon.DllReflection("cspChPrint.dll", "clsChPrint")
        printer.ChPrint(user, _saup, _chart, _ymd, yuhyung, _jinchal)
    End Sub
End Class
