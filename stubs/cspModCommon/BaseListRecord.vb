' Stand-in for the maker's cspModCommon.BaseListRecord: the settings tree (modCommon.BaseListR) read from the
' baselist table of the shared database. A setting is the row bl_gubun = group, bl_code = name; its value is
' bl_myung ("1"/"Y"/"True" for a switch, or none: a switch stored by its row alone is on); the top-level settings are in group 기본. Settings with no row keep their type's default.
Imports System.Reflection

Namespace cspModCommon
    Public Class BaseListRecord
        Public 진료실색지정 As Boolean
        Public bsCodeDisp As Integer
        Public 전송간호기록 As Boolean
        Public 채혈시검체크 As Boolean
        ''' <summary>Patient state names by number (group PState, code = number).</summary>
        Public PStateArr As String() = New String(10) {}
        ''' <summary>Per site (index = site - 1): the drug-report key, IP and computer (group 마약류투약내역조회, code = site).</summary>
        Public 마약류투약내역조회 As 마약류투약Record() = Enumerable.Range(0, 10).Select(Function(i) New 마약류투약Record).ToArray()

        Public 진료실 As New G진료실
        Public 병동 As New G병동
        Public 검진실 As New G검진실
        Public 고혈압당뇨병 As New G고혈압당뇨병
        Public 첩약건보 As New G사용
        Public EMR인증 As New G사용
        Public 외래수납마감 As New G사용
        Public 수납등록픽업비해제 As New G사용
        Public 투석실 As New G투석실
        Public 정신과 As New G정신과
        Public 검안실 As New G검안실
        Public 접수실 As New G접수실
        Public 바이탈그래프 As New G바이탈그래프
        Public 기타 As New G기타
        Public 실손보험청구 As New G실손보험청구
        Public 마약류투약내역사용여부 As New G마약류투약내역사용여부
        Public Ai As New GAi

        Public Class G사용
            Public 사용 As Boolean
        End Class
        Public Class G진료실
            Public 재저장시접수현재시간, 입원전체탭전체환자조회, 환자수표시안함, NoMsg_정맥수액, 타과선택, 지원실처리여부체크안함, 전체증상제외,
                   영아나이표시월일, 약수가조회_원내체크해제, 약수가조회_외래원내체크, 묶음중지약수가알림, 달력색상항상표시, 달력색상표시,
                   과거력반복총투유지, 과거력_명칭그대로 As Boolean
            Public PRN종료일수 As Integer
            ''' <summary>Order-history kinds (group 진료실.dic처방내역구분: code → name).</summary>
            Public dic처방내역구분 As New Dictionary(Of String, String)
        End Class
        Public Class G병동
            Public 병동부터퇴원진행, 간호묶음세트사용, 병동퇴원, 수술일자표시, 간호시간순서NDE, 지시오더액팅, 정렬기준시간, 간호묶음스테이션적용 As Boolean
        End Class
        Public Class G검진실
            Public 검진사용 As Boolean
        End Class
        Public Class G고혈압당뇨병
            Public 사용 As Boolean
            Public 혈압위치1, 혈압위치2 As String
        End Class
        Public Class G투석실
            Public 투석오더사용여부 As Boolean
        End Class
        Public Class G정신과
            Public notUseAutoProgress, 의사지시기록정신치료자동입력 As Boolean
        End Class
        Public Class G검안실
            Public 안과검사환자연동 As Boolean
        End Class
        Public Class G접수실
            Public 접수구분 As New G사용
        End Class
        Public Class G바이탈그래프
            Public S0, S1, S2, S3, S4, S5, S6, S7, S8, S9, S10, S11, S12, S13 As Boolean
        End Class
        Public Class G기타
            Public Consult완료색상 As Color
        End Class
        Public Class G실손보험청구
            Public CIcorpName As String = ""
        End Class
        Public Class G마약류투약내역사용여부
            Public NoUse As Boolean
        End Class
        Public Class GAi
            Public 사용안함 As Boolean
        End Class
        Public Class 마약류투약Record
            Public 인증키 As String = "", IP주소 As String = "", 컴퓨터명 As String = ""
        End Class
        ''' <summary>The section titles of the first chart of one department.</summary>
        Public Class FirstChartHangMok
            Public CC As String = "CC", PI As String = "PI", PHx As String = "PHx", SHx As String = "SHx", FHx As String = "FHx",
                   ROS As String = "ROS", PLAN As String = "PLAN", Se As String = "SE", Lab As String = "LAB", Diag As String = "DIAG"
        End Class

        ''' <summary>The first-chart section titles of a department (group 초진차트항목이름, bl_myung "KEY:title ...").</summary>
        Public Function 초진차트H(jinchal As String) As FirstChartHangMok
            Dim r As New FirstChartHangMok
            Dim dt = modCommon.My_SELECT(modCommon.DbConnection, $"SELECT bl_myung FROM baselist WHERE bl_gubun = '초진차트항목이름' AND bl_code = '{modCommon.SqlStr(jinchal)}'", modCommon.WSREC.DBDir)
            If dt.Rows.Count = 0 Then Return r
            For Each pair In modCommon.ReadString(dt.Rows(0)(0)).Split(" "c)
                Dim kv = pair.Split(":"c)
                If kv.Length < 2 Then Continue For
                Dim f = GetType(FirstChartHangMok).GetField(kv(0), BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
                If f IsNot Nothing Then f.SetValue(r, kv(1))
            Next
            Return r
        End Function
        Public Function get_초진차트H(jinchal As String) As FirstChartHangMok
            Return 초진차트H(jinchal)
        End Function

        ''' <summary>Reads every setting from the baselist table.</summary>
        Public Shared Function Load() As BaseListRecord
            Dim r As New BaseListRecord
            If modCommon.DbConnection Is Nothing Then Return r
            Dim rows = modCommon.My_SELECT(modCommon.DbConnection, "SELECT bl_gubun, bl_code, bl_myung, bl_etc1, bl_etc2 FROM baselist", modCommon.WSREC.DBDir).Rows.Cast(Of DataRow)().ToList()
            Dim find = Function(g As String, c As String) rows.FirstOrDefault(Function(x) CStr(x("bl_gubun")) = g AndAlso CStr(x("bl_code")) = c)
            Fill(r, "", find)
            For Each x In rows
                Dim g = modCommon.ReadString(x("bl_gubun")), c = modCommon.ReadString(x("bl_code")), v = modCommon.ReadString(x("bl_myung"))
                Select Case g
                    Case "PState"
                        Dim i = CInt(Val(c))
                        If i >= r.PStateArr.Length Then ReDim Preserve r.PStateArr(i)
                        r.PStateArr(i) = v
                    Case "진료실.dic처방내역구분" : r.진료실.dic처방내역구분(c) = v
                    Case "마약류투약내역조회"
                        Dim i = CInt(Val(c)) - 1
                        If i >= 0 AndAlso i < r.마약류투약내역조회.Length Then r.마약류투약내역조회(i) = New 마약류투약Record With {.인증키 = v, .IP주소 = modCommon.ReadString(x("bl_etc1")), .컴퓨터명 = modCommon.ReadString(x("bl_etc2"))}
                End Select
            Next
            Return r
        End Function

        Private Shared Sub Fill(target As Object, group As String, find As Func(Of String, String, DataRow))
            For Each f In target.GetType().GetFields(BindingFlags.Public Or BindingFlags.Instance)
                Dim t = f.FieldType
                If t.IsNested AndAlso t.DeclaringType Is GetType(BaseListRecord) AndAlso Not t.IsArray AndAlso t IsNot GetType(FirstChartHangMok) Then
                    Fill(f.GetValue(target), If(group = "", f.Name, group & "." & f.Name), find)
                    Continue For
                End If
                Dim row = find(If(group = "", "기본", group), f.Name)
                If row Is Nothing Then Continue For
                Dim s = modCommon.ReadString(row("bl_myung")).Trim()
                If t Is GetType(Boolean) Then
                    f.SetValue(target, s = "" OrElse s = "1" OrElse s.ToUpper() = "Y" OrElse s.ToUpper() = "TRUE")
                ElseIf t Is GetType(Integer) Then
                    f.SetValue(target, CInt(Val(s)))
                ElseIf t Is GetType(String) Then
                    f.SetValue(target, s)
                ElseIf t Is GetType(Color) Then
                    f.SetValue(target, If(IsNumeric(s), Color.FromArgb(CInt(s)), Color.FromName(s)))
                End If
            Next
        End Sub
    End Class
End Namespace
