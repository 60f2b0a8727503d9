' Stand-in for the maker's Cert.RequestKey: which record a signing request is about (see cspModCommon.clsCert).
Namespace Cert

    Public Class RequestKey
        Public Property Auto As Long
        Public Property Keys As String()
        Public Property Chart As String = ""
        Public Property Ymd As String = ""
        Public Property autoList As Object
        Public Property suname As String
        Public Property sex As String
        Public Property age As String
        Public Property bsCode As String
        ''' <summary>The reading report's order, visit, exam and signer (방사선 판독).</summary>
        Public Property gdAuto As Integer
        Public Property jrAuto As Integer
        Public Property ysCode As String
        Public Property Myung As String
        Public Property Result As String
        Public Property jinchal As String
        Public Property MeonHeo As String
        Public Property DocName As String
        Public Property FilmDate As String
        Public Property PdDate As String
        Public Property PdTime As String
        Public Sub New(auto As Long)
            Me.Auto = auto
        End Sub
        Public Sub New(chart As String, ymd As String)
            Me.Chart = chart : Me.Ymd = ymd
        End Sub
        Public Sub New(ParamArray keys As String())
            Me.Keys = keys
        End Sub
    End Class
End Namespace
