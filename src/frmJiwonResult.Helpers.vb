Imports cspModCommon.modCommon
Imports MySql.Data.MySqlClient

' Lookups the result screen's pieces call: the PACS viewer of one exam, a finding's text, the exams of a body
' part, a lab base name and whether a test is an HbA1c test.
Partial Public Class frmJiwonResult

    ''' <summary>
    ''' Opens the PACS viewer (client setting 190) on the exam of the row: user, patient, chart, date and code.
    ''' </summary>
    Private Sub PACSViewerCall(ByVal Pacs As PACSViewerRecord)
        If Trim(WSREC.Setup190) = "" Then
            MsgBox("환경설정(서버:144번)에 PACS Viewer 경로를 입력하세요.!!", vbInformation, "예 제 정 보 (주)")
            Exit Sub
        End If
        If Dir(Trim(WSREC.Setup190)) = "" Then
            MsgBox("PACS Viewer 프로그램이 설치 되지 않았습니다..!!", vbInformation, "예 제 정 보 (주)")
            Exit Sub
        End If

        Dim mOpenArg As String = " /Open=1+3+" & Trim(CurrentUser.ID) & "+" & Pacs.Suname & "+" & Pacs.Chart & "+" & Pacs.Ymd & "+" & Pacs.ysCode & "+*+*+*+*+"
        Process.Start(Trim(WSREC.Setup190), mOpenArg)
    End Sub

    ''' <summary>
    ''' Adds the text of the finding (so, kind 1) of the code to the reading, on a new line unless the reading is blank.
    ''' </summary>
    Private Sub JNSOResult(ByVal Code As String)
        Dim Result As String = Trim(modDataSeek.SeekValue(WSREC.DBDir, "SELECT so_myung FROM so WHERE so_gubun = '1' AND so_code = @p0", Code) & "")
        If Result = "" Then Exit Sub

        If Trim(txt_Reading.Text) = "" Then
            txt_Reading.Text = Result
        Else
            txt_Reading.Text = txt_Reading.Text & vbCrLf & Result
        End If
    End Sub

    ''' <summary>
    ''' The condition on breport for the exams of a body part (the first two characters of mc_etc2, as ModalitySeek
    ''' reads them); "" when the part has no exam.
    ''' </summary>
    Private Function PartsSeek(ByVal Parts As String) As String
        Dim dt As DataTable = modDataSeek.SeekTable(WSREC.DBDir, "SELECT DISTINCT mc_code FROM mc WHERE LEFT(mc_etc2, 2) = @p0", Parts)
        If dt.Rows.Count = 0 Then Return ""

        Dim codes As New List(Of String)
        For Each r As DataRow In dt.Rows
            codes.Add("'" & MySqlHelper.EscapeString(Trim(r("mc_code") & "")) & "'")
        Next
        Return vbLf & "  AND bre_yscode IN (" & String.Join(", ", codes) & ") "
    End Function

    ''' <summary>The trimmed lb_myung of the index and code, "" when there is none.</summary>
    Private Function LabBaseNameSeek(ByVal Inx As String, ByVal Code As String) As String
        Return Trim(modDataSeek.SeekValue(WSREC.DBDir, "SELECT lb_myung FROM labbase WHERE lb_index = @p0 AND lb_code = @p1", Inx, Code) & "")
    End Function

    ''' <summary>
    ''' True when the code's insurance code (yj) is one of the HbA1c tests D3061 to D3065, the tests whose result
    ''' goes into the MT057 note.
    ''' </summary>
    Private Function isHBA1C(ByVal testCode As String) As Boolean
        Return modDataSeek.SeekValue(WSREC.DBDir, "SELECT 1 FROM yj WHERE ys_code = @p0 AND LEFT(jk_ycode, 5) IN ('D3061', 'D3062', 'D3063', 'D3064', 'D3065')", testCode) IsNot Nothing
    End Function
End Class
