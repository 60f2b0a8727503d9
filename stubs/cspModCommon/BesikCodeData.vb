' Stand-in for the maker's cspModCommon.BesikCodeData: the besikcode (식이 code) table: the codes in use on a date and the colours that mark them.
Imports MySql.Data.MySqlClient
Namespace cspModCommon
    Public Class BesikCodeData
        ''' <summary>The diet codes in use on a date (bc_gubun & bc_secode), with the colour of each when the table has one.</summary>
        Public Class Display
            Public ReadOnly Colors As New Dictionary(Of String, Color)
            Public Sub New(ymd As String)
                Using c As New MySqlConnection(modCommon.DbConnection.ConnectionString)
                    c.Open()
                    c.ChangeDatabase(modCommon.WSREC.DBDir)
                    Using cmd As New MySqlCommand("SELECT * FROM besikcode WHERE bc_index = '1' AND bc_endymd > @ymd", c)
                        cmd.Parameters.AddWithValue("@ymd", If(ymd, ""))
                        Using r = cmd.ExecuteReader()
                            Dim hasColor = Enumerable.Range(0, r.FieldCount).Any(Function(i) r.GetName(i) = "bc_color")
                            While r.Read()
                                Dim code = Trim(CStr(r("bc_gubun"))) & Trim(CStr(r("bc_secode")))
                                If hasColor AndAlso Not IsDBNull(r("bc_color")) AndAlso Trim(CStr(r("bc_color"))) <> "" Then Colors(code) = Color.FromArgb(CInt(Val(r("bc_color"))))
                            End While
                        End Using
                    End Using
                End Using
            End Sub
            ''' <summary>Gives the cell the colour of its code (nothing changes for a code without one).</summary>
            Public Shared Sub SetCellBackColor(display As Display, cell As FarPoint.Win.Spread.Cell, code As String)
                Dim col As Color
                If display IsNot Nothing AndAlso cell IsNot Nothing AndAlso display.Colors.TryGetValue(Trim(If(code, "")), col) Then cell.BackColor = col
            End Sub
        End Class
    End Class
End Namespace
