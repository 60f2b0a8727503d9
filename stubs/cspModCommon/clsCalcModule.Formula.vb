' Part of the stand-in for the maker's cspModCommon.clsCalcModule: the dose formula (계산식) of a drug code.
Namespace cspModCommon
    Partial Public Class clsCalcModule
        ''' <summary>The formula of drug ysCode in force on ymd (ysf, kind gubun); spec, base dose, time check and added
        ''' dose come back through the ByRef arguments. "" (and zeros) when none.</summary>
        Public Shared Function getYsFormula(gubun As String, ysCode As String, ymd As String, ByRef kyukyuk As Object, ByRef baseDose As Object,
                                            ByRef timeCheck As Object, ByRef addDose As Object) As String
            Dim dt = New DataTable
            Using c As New MySql.Data.MySqlClient.MySqlConnection(modCommon.DbConnection.ConnectionString)
                c.Open() : c.ChangeDatabase(modCommon.WSREC.DBDir)
                Using cmd As New MySql.Data.MySqlClient.MySqlCommand("SELECT ysf_formula, ysf_kyukyuk, ysf_base, ysf_time, ysf_add FROM ysf " &
                    "WHERE ysf_gubun = @g AND ysf_code = @c AND ysf_ymd <= @y ORDER BY ysf_ymd DESC LIMIT 1", c)
                    cmd.Parameters.AddWithValue("@g", If(gubun, "")) : cmd.Parameters.AddWithValue("@c", If(ysCode, "")) : cmd.Parameters.AddWithValue("@y", If(ymd, ""))
                    dt.Load(cmd.ExecuteReader())
                End Using
            End Using
            If dt.Rows.Count = 0 Then Return ""
            Dim r = dt.Rows(0)
            kyukyuk = Val(modCommon.ReadString(r(1))) : baseDose = Val(modCommon.ReadString(r(2)))
            timeCheck = If(modCommon.ReadString(r(3)) = "1", "1", "0") : addDose = Val(modCommon.ReadString(r(4)))
            Return modCommon.ReadString(r(0))
        End Function
    End Class
End Namespace
