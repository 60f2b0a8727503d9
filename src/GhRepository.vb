Imports cspModCommon

Public Class GhRepository
    ''' <summary>
    ''' 해당 월의 휴일여부 확인
    ''' 배열에 있는 요소중 해당 일자가 "Y"로 되어 있으면 휴일
    ''' </summary>
    Public Shared Function GetHolidays(ymd As String) As String()

        ' The 32 slots let a day number index the array directly. Slot 0 stays unused.
        ' Non-holidays are Nothing, not "N".
        Dim kHoliday(31) As String
        ' Only rows with saup '00' are read. Rows whose day part is "99" are skipped, which keeps
        ' every index within 1 to 31.
        Dim sSql = $"
SELECT MID(gh_ymd, 7, 2) AS dd FROM gh 
WHERE gh_ymd LIKE '{SqlStr(Mid(ymd, 1, 6), 0)}%' 
AND gh_saup = '00' 
AND RIGHT(gh_ymd, 2) <> '99' "
        Using kReader As MySql.Data.MySqlClient.MySqlDataReader = MyReader(DbConnection, sSql, WSREC.DBDir)
            While kReader.Read
                Dim dd As Integer = Trim(kReader.Item("dd") & "")
                kHoliday(dd) = "Y"  '휴일지정
            End While
        End Using

        Return kHoliday
    End Function
End Class
