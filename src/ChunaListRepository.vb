Imports cspModCommon

''' <summary>
''' Marks chunalist rows as deleted through cl_dc rather than removing them. Every delete targets
''' the chart and ymd given to the constructor and is recorded under its userId.
''' </summary>
Public Class ChunaListRepository
    Private ReadOnly _chart As String
    Private ReadOnly _ymd As String
    Private ReadOnly _userId As String

    ''' <summary>
    ''' Each delete kind reads only part of this: One uses JrAuto and JyAuto, while Day and Month
    ''' use the other four fields.
    ''' </summary>
    Private Class DelDto
        Public Property Saup As String
        Public Property Weibgu As String
        Public Property Yuhyung As String
        Public Property Jinchal As String
        Public Property JrAuto As Long
        Public Property JyAuto As Long
    End Class

    Public Enum DeleteKind
        One
        Day
        Month
    End Enum

    ''' <summary>
    ''' Returns False, doing nothing, unless UseChuna is "Y" and the 한방추나요법 flag is on. Otherwise
    ''' each delete kind returns True after its update.
    ''' </summary>
    Private Function DeleteBase(kind As DeleteKind, dto As DelDto) As Boolean
        If UCase(modCommon.WSREC.UseChuna) <> "Y" Or BaseListData.연동관련.한방추나요법 = False Then Return False

        Select Case kind
            Case ChunaListRepository.DeleteKind.One
                Return DeleteOne(dto)
            Case ChunaListRepository.DeleteKind.Day
                Return DeleteDate(dto, isMonth:=False)
            Case ChunaListRepository.DeleteKind.Month
                Return DeleteDate(dto, isMonth:=True)
        End Select

        Return False
    End Function

    ''' <summary>
    ''' Shared SET clause: sets cl_dc '1', the deleting user, and a 14-digit timestamp from now().
    ''' </summary>
    Private Function DeleteQueryOfSet() As String
        Return $"  
  cl_dc = '1', 
  cl_dcuser = @userId, 
  cl_dcdate = DATE_FORMAT(now(),'%Y%m%d%H%i%s') "
    End Function

    ''' <summary>
    ''' Targets a single row by jr and jy auto numbers, chart and ymd. Rows with cl_status '1', the
    ''' status IsSubmit looks for, are left alone, as are rows already marked deleted.
    ''' </summary>
    Private Function DeleteOne(dto As DelDto)
        Dim query As String = $"
UPDATE chunalist SET {DeleteQueryOfSet()}  
WHERE cl_jrauto = @jrAuto 
AND cl_jyauto = @jyAuto 
AND cl_chart = @chart 
AND cl_ymd = @ymd 
AND cl_status <> '1' 
AND cl_dc <> '1' "
        modCommon.DpExecute(DbConnection, query, New With {.userId = _userId, .jrAuto = dto.JrAuto, .jyAuto = dto.JyAuto, .chart = _chart, .ymd = _ymd}, WSREC.DBDir)
        Return True
    End Function

    Private Function DeleteDate(dto As DelDto, isMonth As Boolean)
        ' Month mode keeps the first six characters of _ymd, so LIKE with a trailing % matches
        ' every day of that month. Day mode uses the full ymd followed by %.
        Dim ymd = If(isMonth,
                     Strings.Left(_ymd, 6),
                     _ymd)

        Dim query As String = $"
UPDATE chunalist SET {DeleteQueryOfSet()}
WHERE cl_saup = @saup 
AND cl_chart = @chart 
AND cl_ymd LIKE @ymdLike
AND cl_weibgu = @weibgu 
AND cl_yuhyung = @yuhyung 
AND cl_status <> '1' 
AND cl_dc <> '1' "
        ' The jinchal filter is added only when UseJinchal is true for dto.Saup; otherwise rows
        ' match for every jinchal.
        If modCommon.UseJinchal(dto.Saup) Then
            query = query & "
AND cl_jinchal = @jinchal "
        End If

        modCommon.DpExecute(DbConnection, query, New With {
            .userId = _userId,
            .saup = dto.Saup,
            .chart = _chart,
            .ymdLike = ymd & "%",
            .weibgu = dto.Weibgu,
            .yuhyung = dto.Yuhyung,
            .jinchal = dto.Jinchal
        }, WSREC.DBDir)
        Return True
    End Function

    Public Sub New(chart As String, ymd As String, userId As String)
        _chart = chart
        _ymd = ymd
        _userId = userId
    End Sub

    ''' <summary>
    ''' Public entry points. DeleteDay and DeleteMonth declare no return type, so they return Object
    ''' holding the Boolean.
    ''' </summary>
    Public Function DeleteOne(jrAuto As Long, jyAuto As Long) As Boolean
        Return DeleteBase(DeleteKind.One, New DelDto With {.JrAuto = jrAuto, .JyAuto = jyAuto})
    End Function

    Public Function DeleteDay(saup As String, weibgu As String, yuhyung As String, jinchal As String)
        Return DeleteBase(DeleteKind.Day, New DelDto With {.Saup = saup, .Weibgu = weibgu, .Yuhyung = yuhyung, .Jinchal = jinchal})
    End Function

    Public Function DeleteMonth(saup As String, weibgu As String, yuhyung As String, jinchal As String)
        Return DeleteBase(DeleteKind.Month, New DelDto With {.Saup = saup, .Weibgu = weibgu, .Yuhyung = yuhyung, .Jinchal = jinchal})
    End Function

    ''' <summary>True when the chuna order (visit jrAuto, order jyAuto) has already been submitted.</summary>
    Public Shared Function IsSubmit(jrAuto As Long, jyAuto As Long, saup As String, ymd As String) As Boolean
        ' Reports False whenever chuna linking is off, whatever rows are stored.
        If UCase(modCommon.WSREC.UseChuna) <> "Y" Or BaseListData.연동관련.한방추나요법 = False Then Return False
        Dim query As String = "
SELECT 1 FROM chunalist 
WHERE cl_jrauto = @jrAuto 
AND cl_jyauto = @jyAuto 
AND cl_saup = @saup 
AND cl_ymd = @ymd 
AND cl_status = '1' 
AND cl_dc <> '1' "
        ' True when at least one row with cl_dc not '1' matches the four keys with cl_status '1'.
        Return modCommon.DpQuery(Of Integer)(DbConnection, query, New With {jrAuto, jyAuto, saup, ymd}, WSREC.DBDir).Any()
    End Function
End Class
