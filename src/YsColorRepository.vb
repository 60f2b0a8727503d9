' Builds a map from yc_code to a drawing color, reading yscolor or hyscolor for the given jinchal.
' Rows whose color is white or black, or fails to convert, are left out.
Imports cspModCommon
Imports MySql.Data.MySqlClient

Public Class YsColorRepository
    Public Shared Function GetDictOfColor(jinchal As String, hanbang As Boolean) As Dictionary(Of String, System.Drawing.Color)
        Dim ret As New Dictionary(Of String, System.Drawing.Color)
        Dim myTab = If(hanbang, "h", "") & "yscolor"
        Dim Sql As String
        Sql = $"
SELECT yc_code, yc_color FROM {myTab} WHERE 1=1 "

        ' An empty jinchal selects the '00' rows. Nothing also compares equal to "" in Visual
        ' Basic, so it takes this path as well.
        If (jinchal <> "") Then
            Sql += $" 
AND yc_jinchal = '{MySqlHelper.EscapeString(jinchal)}' "
        Else
            Sql += " 
AND yc_jinchal = '00' "
        End If

        Using myR As MySql.Data.MySqlClient.MySqlDataReader = MyReader(DbConnection, Sql, WSREC.DBDir)
            While myR.Read
                Dim ouCode As String = Trim(myR.Item("yc_code") & "")
                Dim ouColor = Trim(myR.Item("yc_color") & "")
                ' The &H prefix makes the stored text convert as a hexadecimal number. FromOle
                ' reads red from the low byte, so a stored FF yields red 255.
                ouColor = "&H" & ouColor
                ' A value that fails to convert, or a code that is already in the dictionary,
                ' throws an exception that is swallowed here. That row is skipped, so the first
                ' entry for a code wins.
                Try
                    Dim oColor As System.Drawing.Color = System.Drawing.ColorTranslator.FromOle(ouColor)
                    ' A result equal to white or black falls into the empty first case, so that
                    ' code gets no entry.
                    Select Case oColor
                        Case System.Drawing.Color.White, System.Drawing.Color.Black
                        Case Else
                            ret.Add(ouCode, oColor)
                    End Select
                Catch

                End Try
            End While
        End Using

        Return ret

    End Function
End Class
