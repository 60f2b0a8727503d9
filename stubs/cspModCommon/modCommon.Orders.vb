' Stand-in for the maker's cspModCommon.modCommon module (the order-sheet and order-dialog part): whether a table
' exists, the age text of a resident number, rows of a query as models, and a digits-only key filter and
' a control found by its name.
Namespace cspModCommon
    Partial Public Module modCommon
        ''' <summary>True when table exists in database db.</summary>
        Public Function TableExists(db As String, table As String) As Boolean
            Return DataRows.TableExists(db, table)
        End Function

        ''' <summary>Age at ymd of the holder of resident number jumin: "NNN세" (the century from its 7th digit).</summary>
        Public Function NaiGaesan(ymd As Object, jumin As Object) As String
            Dim s = GetOnlyNumber(jumin)
            If s.Length < 7 Then Return ""
            ' 1, 2, 5, 6: born in the 1900s; 3, 4, 7, 8: in the 2000s; 9, 0: in the 1800s.
            Dim century = If("1256".Contains(s(6)), "19", If("3478".Contains(s(6)), "20", "18"))
            Return AgeCalculate(ymd, century & Left(s, 6))
        End Function

        ''' <summary>Rows of sql (run on db) as T, each column set to the member of its name less the table prefix.</summary>
        Public Function MyQuery(Of T As New)(sql As String, Optional db As String = "") As List(Of T)
            Dim dt = My_SELECT(DbConnection, sql, db)
            Return dt.Rows.Cast(Of DataRow).Select(Function(r)
                                                     Dim m As Object = New T
                                                     ConvenientLib.Common.Sqls.DataReaderEx.SetProperties(m, r)
                                                     Return CType(m, T)
                                                 End Function).ToList()
        End Function

        ''' <summary>KeyPress filter: lets digits and control keys (backspace...) through, drops any other key.</summary>
        Public Sub CheckNum(e As KeyPressEventArgs)
            If Not (Char.IsDigit(e.KeyChar) OrElse Char.IsControl(e.KeyChar)) Then e.Handled = True
        End Sub

        ''' <summary>The control named name anywhere inside container (Nothing when none).</summary>
        Public Function FindControlByName(name As String, container As Control) As Control
            Return container.Controls.Find(name, True).FirstOrDefault()
        End Function
    End Module
End Namespace
