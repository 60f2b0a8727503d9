Imports cspModCommon
Imports cspModCommon.modCommon
Imports cspModels.Cs2002

''' <summary>
''' vs(vital sign) 테이블: 비교용 모델 읽기와 삭제. 삭제는 행을 지우지 않고 vs_dc = '1' 로 표시하며 삭제자, 삭제일시,
''' 서명(dcsign)을 남기고 삭제된 행을 로그에 남긴다.
''' </summary>
Public Class VsRepository
    Private ReadOnly _userId As String

    Public Sub New(userId As String)
        _userId = If(userId, "")
    End Sub

    Public Function GetModelToCompare(auto As Long) As VsModel
        Dim row = DpQueryFirst(Of Vs)(DbConnection, "SELECT * FROM vs WHERE vs_auto = @auto", New With {auto}, "cs2002")
        If row Is Nothing Then Return Nothing
        Return AutoMapperConfig.MapSingle(Of Vs, VsModel)(row)
    End Function

    ''' <summary>한 입원(ibymd)의 하루(ymd) vital sign 을 모두 삭제한다.</summary>
    Public Sub Delete(chart As String, ibymd As String, ymd As String, signAuto As String)
        Dim autos = DpQuery(Of Long)(DbConnection, "SELECT vs_auto FROM vs WHERE vs_chart = @chart AND vs_ibymd = @ibymd AND vs_ymd = @ymd AND vs_dc <> '1'",
                                     New With {chart, ibymd, ymd}, "cs2002")
        DcUpdate(autos, signAuto)
    End Sub

    ''' <summary>vital sign 한 건(auto)을 삭제한다.</summary>
    Public Sub DeleteOne(auto As Long, signAuto As String)
        DcUpdate({auto}, signAuto)
    End Sub

    Private Sub DcUpdate(autos As IEnumerable(Of Long), signAuto As String)
        If Not autos.Any() Then Return
        DpExecute(DbConnection, "UPDATE vs SET vs_dc = '1', vs_dcdate = @now, vs_dcuser = @user, vs_dcsign = @sign WHERE vs_auto IN @autos",
                  New With {.now = ServerTimeSeek(), .user = _userId, .sign = If(signAuto, ""), autos}, "cs2002")
        CsLog.Save(WSREC.DBDir, "vs", SaveLogKind.Delete, _userId, $"AND vs_auto IN ({String.Join(",", autos)})")
    End Sub
End Class
