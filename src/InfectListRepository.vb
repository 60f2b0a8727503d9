Imports ComPublic.JisiOrderPrint
Imports cspModCommon
Imports cspModCommon.modCommon
Imports cspCalculateStructure.clsCalculateStructure
Imports MySql.Data.MySqlClient

''' <summary>
''' Static data access for the infectlist table in the WSREC.DBDir database. Every read and soft
''' delete here skips rows whose il_dc is '1', so a row marked that way counts as deleted.
''' </summary>
Public Class InfectListRepository
    ''' <summary>
    ''' String interpolation turns Nothing into an empty string before escaping. Every caller places
    ''' the result inside single quotes in the SQL text.
    ''' </summary>
    Private Shared Function Esc(value As Object) As String
        Return MySqlHelper.EscapeString($"{value}")
    End Function

    ''' <summary>
    ''' Returns the il_auto of a live row matching all five keys, or 0 when none exists. If several
    ''' rows match, the one read first wins, because the query has no ORDER BY.
    ''' </summary>
    Public Shared Function GetAuto(saup As String, chart As String, infectGubun As String, infectCode As String, ymd As String) As Long
        Dim sql As String = $" 
SELECT il_auto FROM infectlist 
WHERE il_saup = '{Esc(saup)}' 
AND il_chart = '{Esc(chart)}' 
AND il_infectgubun = '{Esc(infectGubun)}' 
AND il_infectcode = '{Esc(infectCode)}' 
AND il_ymd = '{Esc(ymd)}' 
AND il_dc <> '1' "

        Using reader = MyReader(DbConnection, sql, WSREC.DBDir)
            If reader.Read Then
                ' The reader value comes back as Object and is converted implicitly to the Long
                ' return type.
                Return reader("il_auto")
            Else
                Return 0
            End If
        End Using
    End Function

    ''' <summary>
    ''' A positive Auto means the row already exists. In that case only the patient detail columns
    ''' are rewritten, and the infection codes, status, dc flag and audit columns stay as stored.
    ''' </summary>
    Public Shared Function Save(ilR As infectListRecord) As Long
        Dim sql As String
        Dim reAuto As Long = 0
        If ilR.Auto > 0 Then
            sql = $"
UPDATE infectlist SET 
  il_suname = '{Esc(ilR.Suname)}'
, il_sex = '{Esc(ilR.Sex)}'
, il_birthday = '{Esc(ilR.birthDay)}'
, il_jumin = '{Esc(ilR.Jumin)}'
, il_piboname = '{Esc(ilR.Piboname)}'
, il_tel = '{Esc(ilR.Tel)}'
, il_hptel = '{Esc(ilR.hpTel)}'
, il_post = '{Esc(ilR.Post)}'
, il_juso = '{Esc(ilR.Juso)}'
, il_bunji = '{Esc(ilR.Bunji)}'
, il_wekuk = '{Esc(ilR.Wekuk)}'
WHERE il_auto = {ilR.Auto}"
            My_EXECUTE(DbConnection, sql, WSREC.DBDir)
            ' On the update path the caller's key is returned unchanged.
            reAuto = ilR.Auto
        Else
            ' Any other Auto writes a full row through REPLACE, with Auto put into il_auto as
            ' given. il_indate is stamped by the server as yyyyMMddHHmmss rather than taken from
            ' the record.
            sql = $"
REPLACE INTO infectlist( 
il_auto, il_saup, il_weibgu, il_chart, il_yuhyung, il_jinchal, 
il_ymd, il_index, il_infectgubun, il_infectcode, il_infectname, il_check1,
il_check2, il_check3, il_status, il_suname, il_sex, il_birthday,
il_jumin, il_piboname, il_tel, il_hptel, il_post, il_juso, 
il_bunji, il_wekuk, il_docname, il_docmeonheo, il_yoyangkiho, il_dc,
il_inuser, il_indate, il_etc1, il_etc2, il_etc3, il_etc4, il_etc5 
)  
VALUES ( 
{ilR.Auto}, '{Esc(ilR.Saup)}', '{Esc(ilR.Weibgu)}', '{Esc(ilR.Chart)}', '{Esc(ilR.Yuhyung)}', '{Esc(ilR.Jinchal)}', '{Esc(ilR.Ymd)}', '{Esc(ilR.Index)}', '{Esc(ilR.infectGubun)}', '{Esc(ilR.infectCode)}', 
'{Esc(ilR.infectName)}', '{Esc(ilR.Check1)}', '{Esc(ilR.Check2)}', '{Esc(ilR.Check3)}', '{Esc(ilR.Status)}', '{Esc(ilR.Suname)}', '{Esc(ilR.Sex)}', '{Esc(ilR.birthDay)}', '{Esc(ilR.Jumin)}', 
'{Esc(ilR.Piboname)}', '{Esc(ilR.Tel)}', '{Esc(ilR.hpTel)}', '{Esc(ilR.Post)}', '{Esc(ilR.Juso)}', '{Esc(ilR.Bunji)}', '{Esc(ilR.Wekuk)}', '{Esc(ilR.docName)}', '{Esc(ilR.docMeonheo)}', '{Esc(ilR.Yoyangkiho)}', '{Esc(ilR.Dc)}', 
'{Esc(ilR.inUser)}', DATE_FORMAT(now(),'%Y%m%d%H%i%s'), '{Esc(ilR.Etc1)}', '{Esc(ilR.Etc2)}', '{Esc(ilR.Etc3)}', '{Esc(ilR.Etc4)}', '{Esc(ilR.Etc5)}' ) "
            ' reAuto starts at 0 and is handed to My_EXECUTE. The function returns whatever reAuto
            ' holds after this call.
            My_EXECUTE(DbConnection, sql, WSREC.DBDir, reAuto)
        End If

        Return reAuto
    End Function


    Public Shared Function InfectListExist(Saup As String, Chart As String, infectGubun As String, infectCode As String, Ymd As String) As Boolean
        ' A yyyyMMdd Ymd is reshaped to yyyy-MM-dd so DateAdd can read it, moved back two months,
        ' and formatted as yyyyMMdd again. The check has no upper bound, so rows dated after Ymd
        ' also count.
        Dim wolYmd As String = Format(DateAdd("m", -2, Format(Val(Ymd), "0000-00-00")), "yyyyMMdd")
        Dim sql As String = $"
SELECT 1 FROM infectlist 
WHERE il_saup = '{Esc(Saup)}' 
AND il_chart = '{Esc(Chart)}' 
AND il_infectgubun = '{Esc(infectGubun)}' 
AND il_infectcode = '{Esc(infectCode)}' 
AND il_ymd >= '{Esc(wolYmd)}' 
AND il_dc <> '1' "
        Using Mreader = MyReader(DbConnection, sql, WSREC.DBDir)
            Return Mreader.Read
        End Using

    End Function

    ''' <summary>
    ''' Detects any live row for the visit keys within Ymd's calendar month.
    ''' </summary>
    Private Shared Function ExistFromWolChart(Saup As String, Weibgu As String, Chart As String, Yuhyung As String, Jinchal As String, Ymd As String) As Boolean
        ' The month is bounded by day 01 and day 31 of the same yyyyMM prefix. Because il_ymd is
        ' compared as text, this range covers every day of any month, whatever its real length.
        Dim ilSymd As String = Left(Ymd, 6) & "01"
        Dim ilEymd As String = Left(Ymd, 6) & "31"

        Dim sql As String = $"
SELECT * FROM infectlist 
WHERE il_saup = '{Esc(Saup)}' 
AND il_weibgu = '{Esc(Weibgu)}' 
AND il_chart = '{Esc(Chart)}' 
AND il_yuhyung = '{Esc(Yuhyung)}' 
AND il_jinchal = '{Esc(Jinchal)}' 
AND (il_ymd >= '{Esc(ilSymd)}' and il_ymd <= '{Esc(ilEymd)}') 
AND il_dc <> '1' "
        Dim dataTable As DataTable = My_SELECT(DbConnection, sql, WSREC.DBDir)
        ' Only the row count matters; the table is disposed straight after.
        ExistFromWolChart = dataTable.Rows.Count > 0
        dataTable.Dispose()
        dataTable = Nothing
    End Function

    ''' <summary>
    ''' Same check as ExistFromWolChart, limited to the exact day Ymd.
    ''' </summary>
    Private Shared Function ExistFromilChart(Saup As String, Weibgu As String, Chart As String, Yuhyung As String, Jinchal As String, Ymd As String) As Boolean
        Dim sql As String = $"
SELECT * FROM infectlist 
WHERE il_saup = '{Esc(Saup)}' 
AND il_weibgu = '{Esc(Weibgu)}' 
AND il_chart = '{Esc(Chart)}' 
AND il_yuhyung = '{Esc(Yuhyung)}' 
AND il_jinchal = '{Esc(Jinchal)}' 
AND il_ymd = '{Esc(Ymd)}' 
AND il_dc <> '1' "
        Dim dataTable As DataTable = My_SELECT(DbConnection, sql, WSREC.DBDir)
        ExistFromilChart = dataTable.Rows.Count > 0
        dataTable.Dispose()
        dataTable = Nothing
    End Function

    ''' <summary>
    ''' Soft deletes every live row of the visit in jr's month. It records userId in il_etc1 and a
    ''' yyyyMMddHHmmss server timestamp in il_etc2. The existence check keeps the UPDATE from
    ''' running when nothing matches.
    ''' </summary>
    Public Shared Sub InfectListWolDel(jr As jrRecord, userId As String)

        If ExistFromWolChart(jr.Saup, jr.Weibgu, jr.Chart, jr.Yuhyung, jr.Jinchal, jr.Ymd) = True Then
            Dim ilSymd As String = Left(jr.Ymd, 6) & "01"
            Dim ilEymd As String = Left(jr.Ymd, 6) & "31"
            Dim sql As String = $"
UPDATE infectlist SET 
  il_dc = '1'
, il_etc1 = '{Esc(userId)}'
, il_etc2 = DATE_FORMAT(now(),'%Y%m%d%H%i%s') 
WHERE il_saup = '{Esc(jr.Saup)}'
AND il_weibgu = '{Esc(jr.Weibgu)}' 
AND il_chart = '{Esc(jr.Chart)}' 
AND il_yuhyung = '{Esc(jr.Yuhyung)}' 
AND il_jinchal = '{Esc(jr.Jinchal)}' 
AND (il_ymd >= '{Esc(ilSymd)}' and il_ymd <= '{Esc(ilEymd)}') 
AND il_dc <> '1' "
            My_EXECUTE(DbConnection, sql, WSREC.DBDir)
        End If

    End Sub

    ''' <summary>
    ''' Same soft delete for one day. The day comes from the Ymd argument, not from jr.Ymd.
    ''' </summary>
    Public Shared Sub InfectListilDel(jr As jrRecord, userId As String, Ymd As String)
        If ExistFromilChart(jr.Saup, jr.Weibgu, jr.Chart, jr.Yuhyung, jr.Jinchal, Ymd) = True Then
            Dim sql As String = $"
UPDATE infectlist SET 
  il_dc = '1'
, il_etc1 = '{Esc(userId)}'
, il_etc2 = DATE_FORMAT(now(),'%Y%m%d%H%i%s') 
WHERE il_saup = '{Esc(jr.Saup)}'
AND il_weibgu = '{Esc(jr.Weibgu)}' 
AND il_chart = '{Esc(jr.Chart)}' 
AND il_yuhyung = '{Esc(jr.Yuhyung)}' 
AND il_jinchal = '{Esc(jr.Jinchal)}' 
AND il_ymd = '{Esc(Ymd)}' 
AND il_dc <> '1' "
            My_EXECUTE(DbConnection, sql, WSREC.DBDir)
        End If
    End Sub

End Class
