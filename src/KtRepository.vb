Imports ConvenientLib.Common.Sqls
Imports cspModCommon
Imports cspModCommon.modCommon
Imports MySql.Data.MySqlClient

''' <summary>
''' Reads code names from the kt table in WSREC.DBDir. Only GetJCodeByHCode follows the hanbang
''' choice of hkt or kt; the shared methods always read kt.
''' </summary>
Public Class KtRepository
    Private ReadOnly _hanbang As Boolean
    Private ReadOnly Property Table As String
        Get
            Return If(_hanbang, "hkt", "kt")
        End Get
    End Property
    Sub New(hanbang As Boolean)
        _hanbang = hanbang
    End Sub

    Public Shared Function GetToyakGubun(gubun As String) As String
        ' Gubun "13" looks up code 2501, and any other value looks up 2503.
        Dim af = If(gubun = "13", "01", "03")
        Dim code = "25" & af

        Dim sql = $"
SELECT kt_myung FROM kt
WHERE kt_code = '{code}'"
        Using reader = MyReader(DbConnection, sql, WSREC.DBDir)
            Return If(reader.Read, Trim(reader("kt_myung") & ""), "")
        End Using
    End Function

    Public Shared Function GetToyakGubunByYongbup(yongbup As String) As String
        Dim gubun As String

        gubun = BrRepository.GetAfGubun(yongbup)

        Dim sql As String = vbCrLf & "SELECT kt_myung FROM kt "

        ' A gubun other than "1" or "2" leaves the query without a WHERE clause, so the name of
        ' whichever kt row is read first is returned.
        Select Case gubun

            Case "1"
                sql = sql & vbCrLf & "WHERE kt_code = '2531'"

            Case "2"
                sql = sql & vbCrLf & "WHERE kt_code = '2532'"

        End Select

        Using reader As MySqlDataReader = MyReader(DbConnection, sql, WSREC.DBDir)

            If (reader.Read) Then
                GetToyakGubunByYongbup = Trim(reader("kt_myung") & "")
            Else
                GetToyakGubunByYongbup = ""
            End If

        End Using
    End Function

    Public Function GetJCodeByHCode(hCode As String) As String
        ' The code is "19" followed by hCode, so hCode 03 reads kt_code 1903. An empty string is
        ' returned when no row exists.
        Dim sql As String = $"
SELECT kt_kita FROM {Table}
WHERE kt_code = '19{hCode}'"

        Using reader = MyReader(DbConnection, sql, WSREC.DBDir)
            Return If(reader.Read, Trim(reader("kt_kita") & ""), "")
        End Using
    End Function
End Class
