' Builds an in-memory table of the consult rows in effect on the ymd passed to the constructor,
' one row per key combination, and copies values from it onto a JdIbModel. GetDataTable queries,
' keeps the row with the greatest con_ymd for each chart, ibymd, fromyuhyung, fromjinchal, weibgu
' and saup combination, and makes those six columns the primary key. SetConsultDataToJdIb only
' reads a table built that way, so GetDataTable must run first.
Imports cspModCommon

Public Class ConsultRepository
    Private ReadOnly ymd As String
    Public Sub New(ymd As String)
        Me.ymd = ymd
    End Sub

    ''' <summary>
    ''' ymd(조회) 기준 당일을 포함하여, ymd 전날까지의 자료를 조회하여
    ''' 환자별로 최신의 자료를 조회
    ''' </summary>
    ''' <param name="weibgu">외래구분, 빈문자열일 경우 병동, 외래를 제외하지 않음</param>
    Public Function GetDataTable(weibgu As String) As DataTable
        Dim sSql = $"
    SELECT con_chart, con_ibymd, con_fromyuhyung, con_fromjinchal, con_weibgu, con_gubun, con_consult, con_saup, con_ymd FROM consult 
    WHERE con_ymd <= '{SqlStr(Me.ymd, 0)}' 
    AND (con_endymd = '' OR ( con_endymd >= '{SqlStr(Me.ymd, 0)}' ))
    AND con_dc <> '1' "

        If weibgu <> "" Then
            sSql &= $" 
    AND con_weibgu = '{SqlStr(weibgu, 0)}' "
        End If

        Dim consults = modCommon.DpQuery(Of cspModels.Cs2002.Consult)(modCommon.DbConnection, sSql, Nothing, "cs2002")
        ' Anonymous-type members marked Key compare by value, so rows with equal values in these
        ' six fields share one group, while gubun, consult and ymd may differ inside it.
        Dim groups = consults.GroupBy(Function(x) New With {Key x.Chart, Key x.Ibymd, Key x.Fromyuhyung, Key x.Fromjinchal, Key x.Weibgu, Key x.Saup})

        Dim consultDt = New DataTable("LatestConsults")
        consultDt.Columns.Add("con_chart", GetType(String))
        consultDt.Columns.Add("con_ibymd", GetType(String))
        consultDt.Columns.Add("con_fromyuhyung", GetType(String))
        consultDt.Columns.Add("con_fromjinchal", GetType(String))
        consultDt.Columns.Add("con_weibgu", GetType(String))
        consultDt.Columns.Add("con_gubun", GetType(String))
        consultDt.Columns.Add("con_saup", GetType(String))
        consultDt.Columns.Add("con_ymd", GetType(String))
        consultDt.Columns.Add("con_consult", GetType(String))

        For Each g In groups
            ' con_ymd is compared as a string; on a tie the first row in query order is kept
            ' because OrderByDescending is stable.
            Dim latest = g.OrderByDescending(Function(c) c.Ymd).First

            Dim dr = consultDt.NewRow
            dr("con_chart") = latest.Chart
            dr("con_ibymd") = latest.Ibymd
            dr("con_fromyuhyung") = latest.Fromyuhyung
            dr("con_fromjinchal") = latest.Fromjinchal
            dr("con_weibgu") = latest.Weibgu
            dr("con_gubun") = latest.Gubun
            dr("con_saup") = latest.Saup
            dr("con_ymd") = latest.Ymd
            dr("con_consult") = latest.ConConsult

            consultDt.Rows.Add(dr)
        Next

        ' Set after filling; each row comes from a distinct group, so the six-column key meets no
        ' duplicate.
        consultDt.PrimaryKey = {
            consultDt.Columns("con_chart"),
            consultDt.Columns("con_ibymd"),
            consultDt.Columns("con_fromyuhyung"),
            consultDt.Columns("con_fromjinchal"),
            consultDt.Columns("con_weibgu"),
            consultDt.Columns("con_saup")
        }


        Return consultDt
    End Function

    Public Shared Sub SetConsultDataToJdIb(consultDt As DataTable, jdib As JdIbModel)
        Dim rows = consultDt.Select($"con_chart = '{jdib.Chart}' AND con_ibymd = '{jdib.AdmissionDate}' AND con_fromyuhyung = '{jdib.Yuhyung}' AND con_fromjinchal = '{jdib.Jinchal}' AND con_weibgu = '1' ")

        If rows.Length > 0 Then

            ' Rows are taken in turn until one has a non-blank consult; if none has, the last
            ' row's gubun and consult remain on jdib.
            For i = 0 To rows.Count - 1
                jdib.ConGubun = Trim(rows(i)("con_gubun") & "")
                jdib.Consult = Trim(rows(i)("con_consult") & "")
                If Trim(jdib.Consult) <> "" Then Exit For
            Next i
        End If
    End Sub
End Class
