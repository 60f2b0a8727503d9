' Finds ich rows for one chart, ibymd and yuhyung whose date span overlaps a requested window, and
' returns each span as start date, end date and a label from its code column. User values are
' escaped before they are placed into the SQL text, and the code column is turned into a label.
Imports cspModCommon

Public Class IchRepository
    Private Shared Function EscapeSql(value As String) As String
        Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(value, ""))
    End Function

    ''' <summary>
    ''' Any code other than "1" to "6", blank included, gives Nothing, which is stored as the
    ''' tuple's third item as it is.
    ''' </summary>
    Private Shared Function GetSpecialKindString(value As String) As String
        Select Case value
            Case "1"
                Return "(폐렴)"
            Case "2"
                Return "(패혈증)"
            Case "3"
                Return "(ICU)"
            Case "4"
                Return "(격리실)"
            Case "5"
                Return "(외과적수술)"
            Case "6"
                Return "(체내출혈)"
            Case Else
                Return Nothing
        End Select
    End Function

    Public Shared Function GetSpecialList(chart As String, ibymd As String, yuhyung As String, startDate As Date, endDate As Date) As List(Of (Date, Date, String))
        Dim retVal As List(Of (Date, Date, String)) = New List(Of (Date, Date, String))

        ' Overlap rule: keep a row that starts on or before endDate and ends on or after
        ' startDate, where a blank end means still open; for a 2024-03-01 to 2024-03-31 window, a
        ' row from 20240215 to 20240305 is kept.
        Dim sqlQuery = $"
SELECT ch_startymd, ch_endymd, ch_etc9 FROM ich 
WHERE ch_jabo < '1' 
AND ch_chart = '{EscapeSql(chart)}' 
AND ch_ibymd = '{EscapeSql(ibymd)}'
AND ch_yuhyung = '{EscapeSql(yuhyung)}' 
AND ch_startymd <= '{endDate:yyyyMMdd}' 
AND (ch_endymd >= '{startDate:yyyyMMdd}' OR ch_endymd = '') 
AND ch_etc4 = '3' "

        Using reader = MyReader(DbConnection, sqlQuery, WSREC.DBDir)
            Do While reader.Read()
                Dim 입원일 As String = sFormat(Trim(reader?("ch_startymd")), "0000-00-00")
                Dim 퇴원일 As String = sFormat(Trim(reader?("ch_endymd")), "0000-00-00")
                If 퇴원일 = "" Then
                    퇴원일 = Format(endDate, "yyyy-MM-dd")  '' 모델구분에 만족하는 쿼리로(퇴원일전에 모델변경사항 있을 수 있기 때문에 퇴원일 배열추가)
                End If
                Dim 특례코드 = (Trim(reader("ch_etc9") & ""))

                ' Rows whose stored dates do not parse after formatting are skipped without error.
                If IsDate(입원일) AndAlso IsDate(퇴원일) Then
                    retVal.Add((CDate(입원일), CDate(퇴원일), GetSpecialKindString(특례코드)))
                End If
            Loop
        End Using

        Return retVal
    End Function
End Class
