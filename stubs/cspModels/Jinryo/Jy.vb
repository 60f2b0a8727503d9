' Stand-in for the maker's cspModels.Jinryo.Jy: an order row of a treatment (table jy, columns jy_*).
Namespace cspModels.Jinryo
    Public Class Jy
        Shared Sub New()
            ColumnMap.Use()
        End Sub

        Public Property Auto As Double
        Public Property Saup As String = ""
        Public Property Ymd As String = ""
        Public Property Hcode As String = ""
        Public Property Mcode As String = ""
        Public Property Yscode As String = ""
        Public Property Myung As String = ""
        Public Property Gu As String = ""
        Public Property Ilto As Double
        Public Property Haesu As Double
        Public Property Chongto As Double
        Public Property Yongbup As String = ""
        Public Property Dup As Integer
        Public Property Bs As String = ""
        Public Property Bilto As String = ""
        Public Property Dc As String = ""
        Public Property Jgubun As String = ""
        Public Property Orderday As String = ""
        Public Property Ordernumber As String = ""
        Public Property Tewonyak As String = ""
        Public Property Etc11 As String = ""
        Public Property Etc23 As String = ""
        Public Property Etc26 As String = ""
        Public Property Etc1 As String = ""
        Public Property Etc4 As String = ""
        Public Property Etc15 As String = ""
        Public Property Etc22 As String = ""
        Public Property Etc24 As String = ""
    End Class
End Namespace
