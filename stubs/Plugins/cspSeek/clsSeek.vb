' Stand-in for the plug-ins cspSeek.dll and pelnodexSeek.dll, class clsSeek: the code pickers. Each shows the rows of
' this project's code table it searches (acupoints hhy, diagnoses sk, usages br/hbr, fee codes ys/hys, institutions dp,
' findings so, patients wj) and hands the choice back through the ByRef argument in the form the caller splits.
' One class serves both files. MediInfo asks the review agency's drug information service, which is not here.
Imports Plugins.PluginDialogs

Namespace cspSeek
    Public Class clsSeek
        ''' <summary>Acupoints for a procedure: codes joined by "/", names by ",".</summary>
        Public Function hyulListSeek(wsRec As Object, conn As Object, ysCode As String, ByRef hyCodes As String, ByRef hyNames As String) As Boolean
            Return PickHyul(wsRec, conn, ysCode, "", hyCodes, hyNames)
        End Function

        ''' <summary>As hyulListSeek, over the points marked for the short list (hy_index 1).</summary>
        Public Function hyulListShortSeek(wsRec As Object, conn As Object, ysCode As String, ByRef hyCodes As String, ByRef hyNames As String) As Boolean
            Return PickHyul(wsRec, conn, ysCode, "1", hyCodes, hyNames)
        End Function

        ''' <summary>Acupoints for the row's code: codes joined by tabs.</summary>
        Public Function hyulAdd(wsRec As Object, conn As Object, code As String, ByRef hyul As String) As Boolean
            Dim names = ""
            If Not PickHyul(wsRec, conn, code, "", hyul, names) Then Return False
            hyul = hyul.Replace("/", vbTab)
            Return True
        End Function

        Private Function PickHyul(wsRec As Object, conn As Object, ysCode As String, index As String, ByRef codes As String, ByRef names As String) As Boolean
            Dim sql = "SELECT hy_code AS 코드, hy_myung AS 명칭 FROM hhy" & If(index <> "", " WHERE hy_index = @index", "") & " ORDER BY hy_code"
            Dim rows = Pick($"혈자리 선택 {ysCode}", Query(conn, wsRec, sql, New With {index}), True)
            If rows.Count = 0 Then Return False
            codes = String.Join("/", rows.Select(Function(r) Text(r(0))))
            names = String.Join(",", rows.Select(Function(r) Text(r(1))))
            Return True
        End Function

        ''' <summary>Diagnosis codes picked from the list: joined by "/".</summary>
        Public Function skAdd(wsRec As Object, conn As Object, ByRef codes As String) As Boolean
            Dim rows = Pick("상병 선택", Query(conn, wsRec, "SELECT sk_code AS 코드, MAX(sk_kormyung) AS 명칭 FROM sk GROUP BY sk_code ORDER BY sk_code"), True)
            codes = String.Join("/", rows.Select(Function(r) Text(r(0))))
            Return rows.Count > 0
        End Function

        ''' <summary>The code a diagnosis code was changed to (its newest sk_chcode), "" when none.</summary>
        Public Function skChangeCodeSeek(skCode As String, hanbang As Boolean) As String
            Dim t = Query(Nothing, Nothing, $"SELECT sk_chcode FROM {If(hanbang, "hsk", "sk")} WHERE sk_code = @skCode ORDER BY sk_ymd DESC LIMIT 1", New With {skCode})
            Return If(t.Rows.Count = 0, "", Text(t.Rows(0)(0)))
        End Function

        ''' <summary>A usage of group brGubun ("H": the herbal table): returned as "group,code".</summary>
        Public Sub BrSearch(wsRec As Object, conn As Object, yhGubun As String, ByRef data As String, brGubun As String)
            Dim sql = $"SELECT MID(br_code, 3) AS 코드, br_myung AS 명칭 FROM {If(yhGubun = "H", "hbr", "br")} WHERE LEFT(br_code, 2) = @brGubun AND MID(br_code, 3) <> '' ORDER BY br_code"
            Dim rows = Pick("용법 선택", Query(conn, wsRec, sql, New With {brGubun}))
            data = If(rows.Count = 0, "", brGubun & "," & Text(rows(0)(0)))
        End Sub

        ''' <summary>A fee code whose item code (항목코드) or drug class (약가구분) is value; "H" searches the herbal tables.</summary>
        Public Sub YsSearch(Optional wsRec As Object = Nothing, Optional conn As Object = Nothing, Optional field As String = "", Optional value As String = "",
                            Optional ByRef code As String = "", Optional YHgubun As String = "")
            Dim h = If(YHgubun = "H", "h", "")
            Dim col = If(field = "약가구분", "ys_yakgu", "ys_hmcode")
            Dim sql = $"SELECT y.ys_code AS 코드, (SELECT jk_kormyung FROM {h}jk WHERE jk_code = y.ys_code ORDER BY jk_ymd DESC LIMIT 1) AS 명칭
FROM {h}ys y WHERE {col} = @value AND (IFNULL(ys_jungji, '') = '' OR ys_jungji > @today) ORDER BY y.ys_code"
            Dim rows = Pick($"{field} {value} 코드 선택", Query(conn, wsRec, sql, New With {value, .today = Date.Today.ToString("yyyyMMdd")}))
            code = If(rows.Count = 0, "", Text(rows(0)(0)))
        End Sub

        ''' <summary>An institution (dp) of kind gubun: its code.</summary>
        Public Sub dpSearch(wsRec As Object, conn As Object, nowCode As String, gubun As String, ByRef code As String)
            Dim sql = "SELECT dp_code AS 코드, dp_yoyangkiho AS 요양기호, dp_chamgo AS 참고 FROM dp WHERE dp_gubun = @gubun ORDER BY dp_code"
            Dim rows = Pick("의뢰기관 선택", Query(conn, wsRec, sql, New With {gubun}), False, Trim(nowCode))
            code = If(rows.Count = 0, "", Text(rows(0)(0)))
        End Sub

        ''' <summary>A finding of kind gubun: its code after a two-character kind prefix (the callers read the finding by code).</summary>
        Public Sub Sosearch(wsRec As Object, conn As Object, gubun As String, ByRef text As String)
            Dim sql = "SELECT so_code AS 코드, so_name AS 명칭, so_myung AS 내용 FROM so WHERE so_gubun = @gubun ORDER BY so_code"
            Dim rows = Pick("소견 선택", Query(conn, wsRec, sql, New With {gubun}))
            text = If(rows.Count = 0, "", Left(gubun & "  ", 2) & Plugins.PluginDialogs.Text(rows(0)(0)))
        End Sub

        ''' <summary>A patient found by chart or name (value is the search text): chart, two spaces, name.</summary>
        Public Sub InjukSearch(wsRec As Object, conn As Object, kind As String, ByRef value As String)
            Dim sql = "SELECT wj_chart AS 차트, wj_suname AS 성명, wj_birthday AS 생년월일 FROM wj WHERE wj_chart LIKE @pat OR wj_suname LIKE @pat ORDER BY wj_chart LIMIT 1000"
            Dim rows = Pick($"환자 검색 ({kind})", Query(conn, wsRec, sql, New With {.pat = "%" & Trim(value) & "%"}))
            value = If(rows.Count = 0, "", Left(Text(rows(0)(0)) & Space(10), 10) & Text(rows(0)(1)))
        End Sub

        ''' <summary>The review agency's drug information for a code: no such service here, so the user is told.</summary>
        Public Function MediInfo(yCode As String, basePath As String, yoyangNo As String) As Task
            cspModCommon.modCommon.Msg($"의약품정보 조회 서비스에 연결할 수 없습니다. ({yCode})")
            Return Task.CompletedTask
        End Function
    End Class
End Namespace
