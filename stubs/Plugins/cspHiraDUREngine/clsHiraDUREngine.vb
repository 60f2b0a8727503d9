' Stand-in for the plug-in cspHiraDUREngine.dll, class clsHiraDUREngine: the client of the national drug review
' (DUR) server. Plain stand-in: no DUR server is reachable here, so the drug information call says so and shows none.
Namespace cspHiraDUREngine
    Public Class clsHiraDUREngine
        ''' <summary>Would show the DUR server's information on a drug code.</summary>
        Public Sub HIRADURMediInfo(durClient As Object, yCode As String)
            MessageBox.Show($"DUR 서버에 연결할 수 없어 의약품 정보({yCode})를 조회하지 못했습니다.", "DUR", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Sub
    End Class
End Namespace
