' Tests whether an mc code is paired with a ys code in the mce table, or in hmce when the instance
' was built with hanbang True.
Imports cspModCommon
Imports cspModCommon.modCommon

Public Class MceRepository
    Private ReadOnly _hanbang As Boolean

    Private ReadOnly Property Table As String
        Get
            Return If(_hanbang, "hmce", "mce")
        End Get
    End Property

    Public Sub New(hanbang As Boolean)
        _hanbang = hanbang
    End Sub

    Public Function ExistMceCode(mcCode As String, ysCode As String) As Boolean
        Dim sql = $"
SELECT 1 FROM {Table}
WHERE mce_code = '{MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(mcCode, ""))}'
AND mce_yscode = '{MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(ysCode, ""))}'"
        ' Returns True as soon as one row exists; a Nothing code is compared as an empty string.
        Using reader = MyReader(DbConnection, sql, WSREC.DBDir)
            Return reader.Read
        End Using
    End Function
End Class
