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
