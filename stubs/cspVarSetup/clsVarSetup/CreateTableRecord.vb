' Stand-in for the maker's cspVarSetup.clsVarSetup.CreateTableRecord: one table for modCommon.TableCreate to make
' when missing: database, table name and the table whose layout it copies ("" when the name itself says it).
Namespace cspVarSetup
    Partial Public Class clsVarSetup
        Public Class CreateTableRecord
            Public Property Database As String = ""
            Public Property TableName As String = ""
            Public Property Template As String = ""
            Public Sub New()
            End Sub
            Public Sub New(database As String, tableName As String, template As String)
                Me.Database = database : Me.TableName = tableName : Me.Template = template
            End Sub
        End Class
    End Class
End Namespace
