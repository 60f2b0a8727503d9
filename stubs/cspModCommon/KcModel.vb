' Stand-in for the maker's cspModCommon.KcModel: a row of the basic-exam table kc (기초검사: ten measures a reading).
Namespace cspModCommon
    Public Class KcModel
        Public auto As Long
        Public chart As String = "", yuhyung As String = "", ymd As String = "", kctime As String = "", username As String = ""
        Public kc1 As String = "", kc2 As String = "", kc3 As String = "", kc4 As String = "", kc5 As String = ""
        Public kc6 As String = "", kc7 As String = "", kc8 As String = "", kc9 As String = "", kc10 As String = ""
        ''' <summary>Measure n (1 to 10).</summary>
        Public Property Kc(n As Integer) As String
            Get
                Return CStr(If(GetType(KcModel).GetField("kc" & n).GetValue(Me), ""))
            End Get
            Set(value As String)
                GetType(KcModel).GetField("kc" & n).SetValue(Me, If(value, ""))
            End Set
        End Property
    End Class
End Namespace
