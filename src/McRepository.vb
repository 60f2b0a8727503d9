''' <summary>
''' Holds the hanbang flag, which makes Table return hmc instead of mc.
''' </summary>
Public Class McRepository
    Private ReadOnly _hanbang As Boolean

    Private ReadOnly Property Table As String
        Get
            Return If(_hanbang, "hmc", "mc")
        End Get
    End Property

    Public Sub New(hanbang As Boolean)
        _hanbang = hanbang
    End Sub

    Public Function GetHCode(code As String) As String
    End Function
End Class
