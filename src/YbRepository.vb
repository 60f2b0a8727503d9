' Looks up yb_chasu for one chart, day and mCode, and returns the first matching row's trimmed
' value, or Nothing when no row matches.
Imports cspModCommon
Imports MySql.Data.MySqlClient

Public Class YbRepository
    Public Shared Function GetChasu(chart As String, ymd As String, mCode As String) As String

        Dim Sql As String
        Sql = $"
SELECT yb_chasu FROM yb 
WHERE yb_chart = '{MySqlHelper.EscapeString(If(chart, ""))}' 
AND yb_ymd = '{MySqlHelper.EscapeString(If(ymd, ""))}' 
AND yb_mcode = '{MySqlHelper.EscapeString(If(mCode, ""))}' "

        Dim myR As MySql.Data.MySqlClient.MySqlDataReader
        myR = MyReader(DbConnection, Sql, WSREC.DBDir)
        Using (myR)
            Dim vResult As String
            If myR.Read Then
                ' Appending "" turns a DBNull column into an empty string before Trim, so a null
                ' column yields "" rather than Nothing.
                vResult = Trim(myR.Item("yb_chasu") & "")
            Else
                vResult = Nothing
            End If

            Return vResult
        End Using

    End Function
End Class
