' Stand-in for the maker's cspModCommon.EMR인증.HistoryBs: the room history (bsh) of one patient, to show in the
' order history which room an inpatient order was written in.
Imports Dapper
Imports MySql.Data.MySqlClient
Namespace cspModCommon.EMR인증
    Public Class HistoryBs
        Private ReadOnly _rows As List(Of (Ymd As String, Bscode As String))
        ''' <summary>Reads the room moves of chart (bsh), oldest first.</summary>
        Public Sub New(chart As String)
            Using c As New MySqlConnection(modCommon.DbConnection.ConnectionString)
                c.Open() : c.ChangeDatabase(modCommon.WSREC.DBDir)
                _rows = c.Query("SELECT bsh_ymd, bsh_bscode FROM bsh WHERE bsh_chart = @chart ORDER BY bsh_ymd", New With {chart}) _
                    .Select(Function(r) (CStr(If(r.bsh_ymd, "")), CStr(If(r.bsh_bscode, "")))).ToList()
            End Using
        End Sub
        ''' <summary>The room (ward/room/bed, "000/0000/00") the patient was in on the date that when (yyyyMMdd[HHmmss]) begins with; "" when none.</summary>
        Public Function GetBsSilText(whenText As String) As String
            Dim ymd = Left(Trim(If(whenText, "")), 8)
            If ymd.Length < 8 Then Return ""
            Dim last = _rows.LastOrDefault(Function(r) r.Ymd <= ymd)
            Return If(last.Bscode Is Nothing OrElse Trim(last.Bscode) = "", "", modCommon.sFormat(Trim(last.Bscode), "000/0000/00"))
        End Function
    End Class
End Namespace
