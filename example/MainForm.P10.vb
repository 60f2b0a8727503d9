''' <summary>What the reading and result screens read of the host's main window: the day chosen and the room the
''' user signed in to (none: every room).</summary>
Partial Public Class MainForm
    Public ReadOnly Property Schedule As Date
        Get
            Return Date.ParseExact(JR.Ymd, "yyyyMMdd", Nothing)
        End Get
    End Property
    Public PJINCHAL As String = ""

    ''' <summary>The HbA1c window for the patient's visit, as the host opens it.</summary>
    Public Function HbA1cWindow() As ComPublic.frmShowHbA1c
        Dim f As New ComPublic.frmShowHbA1c
        f.FirstLoad(JR.Saup, JR.Chart, JR.Ymd, JR.Yuhyung, Hanbang = "1")
        Return f
    End Function
End Class
