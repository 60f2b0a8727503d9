''' <summary>The HbA1c window that the host opens for the patient's visit.</summary>
Partial Public Class MainForm
    Public Function HbA1cWindow() As ComPublic.frmShowHbA1c
        Dim f As New ComPublic.frmShowHbA1c
        f.FirstLoad(JR.Saup, JR.Chart, JR.Ymd, JR.Yuhyung, Hanbang = "1")
        Return f
    End Function
End Class
