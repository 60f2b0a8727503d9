' Stand-in for the maker's cspModCommon.clsIt: admission (입원) look-ups over the it (admission), ich (admission
' insurance periods) and bsh (ward moves) tables of the shared database, and the shown text of a ward code.
Imports Dapper

Namespace cspModCommon
    Public Class clsIt
        ''' <summary>The columns of one admission period (ich_/it_ prefixes dropped).</summary>
        Public Class IbwonData
            Public chart As String = "", ibymd As String = "", yuhyung As String = "", saup As String = "", jinchal As String = "", bscode As String = ""
        End Class

        Private Shared Function Scalar(sql As String, param As Object) As String
            If modCommon.DbConnection Is Nothing Then Return ""
            Using c As New MySql.Data.MySqlClient.MySqlConnection(modCommon.DbConnection.ConnectionString)
                c.Open()
                c.ChangeDatabase(modCommon.WSREC.DBDir)
                Return Trim(modCommon.ReadString(c.ExecuteScalar(sql, param)))
            End Using
        End Function

        ''' <summary>True when the patient is admitted on ymd; ibymd receives the admission date.</summary>
        Public Shared Function IbwonExists(chart As String, ymd As String, ByRef ibymd As String, Optional db As String = "") As Boolean
            Dim v = Scalar("SELECT it_ibymd FROM it WHERE it_chart = @chart AND it_ibymd <= @ymd AND (IFNULL(it_teymd, '') = '' OR it_teymd >= @ymd) " &
                           "AND IFNULL(it_dc, '0') <> '1' ORDER BY it_ibymd DESC LIMIT 1", New With {.chart = chart, .ymd = ymd})
            If v = "" Then Return False
            ibymd = v
            Return True
        End Function

        ''' <summary>The ward code of the admission on ymd: the latest ward move (bsh) up to ymd, else the admission's own.</summary>
        Public Shared Function GetBsCode(chart As String, ymd As String, ibymd As String) As String
            Dim p = New With {.chart = chart, .ymd = ymd, .ibymd = ibymd}
            Dim v = Scalar("SELECT bsh_bscode FROM bsh WHERE bsh_chart = @chart AND bsh_ibymd = @ibymd AND bsh_ymd <= @ymd ORDER BY bsh_ymd DESC LIMIT 1", p)
            If v = "" Then v = Scalar("SELECT it_bscode FROM it WHERE it_chart = @chart AND it_ibymd = @ibymd LIMIT 1", p)
            Return v
        End Function

        ''' <summary>The shown text of a ward code (ward-room-bed without leading zeros).</summary>
        Public Shared Function GetBsCodeStr(bsCode As String) As String
            Return modCommon.Bstrim(bsCode, 1)
        End Function
        ''' <summary>The ward code as the room (동실) display: ward and room only.</summary>
        Public Shared Function GetBsCodeStr_DongSil(bsCode As String) As String
            Dim parts = GetBsCodeStr(bsCode).Split("-"c)
            Return String.Join("-", parts.Take(Math.Min(2, parts.Length)))
        End Function
        ''' <summary>The ward code shown as the setting bsCodeDisp says (1: room display, else the plain display).</summary>
        Public Shared Function GetBsCodeStr_Setting(bsCode As String) As String
            Return If(modCommon.BaseListR.bsCodeDisp = 1, GetBsCodeStr_DongSil(bsCode), GetBsCodeStr(bsCode))
        End Function

        ''' <summary>The wards (three-character codes) of a station or ward code.</summary>
        Public Shared Function getWards(bsCode As String) As List(Of String)
            Dim w = Left(Trim(If(bsCode, "")), 3)
            Return If(w = "", New List(Of String), New List(Of String) From {w})
        End Function

        ''' <summary>The admission period of the patient on ymd (fields: columns of it/ich to read).</summary>
        Public Shared Function GetIbwonData(chart As String, ymd As String, Optional fields As String = "*") As IbwonData
            Dim r As New IbwonData
            If modCommon.DbConnection Is Nothing Then Return r
            Dim y = MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(ymd, "")), c = MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(chart, ""))
            Dim dt = modCommon.My_SELECT(modCommon.DbConnection, $"SELECT it_chart, it_ibymd, {fields} FROM it INNER JOIN ich ON it_auto = ch_itauto " &
                                         $"WHERE it_chart = '{c}' AND it_ibymd <= '{y}' AND ch_startymd <= '{y}' AND (ch_endymd = '' OR ch_endymd >= '{y}') " &
                                         "ORDER BY it_ibymd DESC, ch_startymd DESC LIMIT 1", modCommon.WSREC.DBDir)
            If dt.Rows.Count > 0 Then ConvenientLib.Common.Sqls.DataReaderEx.SetProperties(r, dt.Rows(0))
            Return r
        End Function
    End Class
End Namespace
