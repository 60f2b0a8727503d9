' Stand-in for the maker's cspModCommon.CsText: display texts of codes: admission types (code group 입원유형) and the
' codes a diagnosis row and a registration carry, read from the settings (baselist): 상해외인 (bl_code code, bl_myung name, bl_etc1 the types it is for, blank for all)
' and 산정특례구분 (the kinds of registration).
Namespace cspModCommon
    Public Class CsText
        ''' <summary>The name of an admission type code (code group 입원유형).</summary>
        Public Shared Function GetIbYuhyungText(code As String) As String
            If Trim(code) = "" Then Return ""
            Return modCommon.CodeMyungSeek("입원유형", code, False, "", False)
        End Function
        Private Shared Function Rows(group As String) As DataTable
            Using c As New MySql.Data.MySqlClient.MySqlConnection(modCommon.DbConnection.ConnectionString)
                c.Open() : c.ChangeDatabase(modCommon.WSREC.DBDir)
                Dim dt As New DataTable
                dt.Load(Dapper.SqlMapper.ExecuteReader(c, "SELECT bl_code, bl_myung, bl_etc1 FROM baselist WHERE bl_gubun = @group ORDER BY bl_code", New With {group}))
                Return dt
            End Using
        End Function
        ''' <summary>The 상해외인 codes of a type as "code   name", a blank entry first.</summary>
        Public Shared Function GetSanghaeList(weibgu As String, yuhyung As String) As List(Of String)
            Dim list As New List(Of String) From {" "}
            For Each r As DataRow In Rows("상해외인").Rows
                Dim forTypes = Trim(r("bl_etc1") & "")
                If forTypes = "" OrElse Split(forTypes, ",").Any(Function(t) Trim(t) = Trim(yuhyung)) Then list.Add($"{Trim(r("bl_code") & "")}   {Trim(r("bl_myung") & "")}")
            Next
            Return list
        End Function
        ''' <summary>The name of a 상해외인 code ("" when none).</summary>
        Public Shared Function GetSanghaeText(code As String) As String
            Return Rows("상해외인").Rows.Cast(Of DataRow).Where(Function(r) Trim(r("bl_code") & "") = Trim(code)).Select(Function(r) Trim(r("bl_myung") & "")).FirstOrDefault()
        End Function
        ''' <summary>The kind of a registration as "index name" (the special code when the kind has no name).</summary>
        Public Shared Function GetNmsgDisIndex(index As Object, specialKiho As String) As String
            Dim i = Trim(modCommon.ReadString(index))
            Dim name = Rows("산정특례구분").Rows.Cast(Of DataRow).Where(Function(r) Trim(r("bl_code") & "") = i).Select(Function(r) Trim(r("bl_myung") & "")).FirstOrDefault()
            Return Trim(i & " " & If(name, specialKiho))
        End Function
    End Class
End Namespace
