' Stand-in for the maker's cspModCommon.JcModel: a row of the jc (참고사항) table.
Namespace cspModCommon
    ''' <summary>
    ''' One jc row; Clone copies shallowly, so changing the copy's own properties leaves the
    ''' original's untouched.
    ''' </summary>
    Public Class JcModel
        Inherits ModelBase
        Public Property Jrauto As Long
        Public Property Saup As String = ""
        Public Property Weibgu As String = ""
        Public Property Chart As String = ""
        Public Property Yuhyung As String = ""
        Public Property Jinchal As String = ""
        Public Property Dd As String = ""
        Public Property Dup As Integer
        Public Property Ymd As String = ""
        Public Property Chgubun As String = ""
        Public Property Spgubun As String = ""
        Public Property Spcode As String = ""
        Public Property Yscode As String = ""
        Public Property Jydup As Integer
        Public Property Chamgo As String = ""
        Public Property Etc1 As String = ""
        Public Property Username As String = ""
        Public Property Indate As String = ""
        Public Function Clone() As JcModel
            Return CType(MemberwiseClone(), JcModel)
        End Function
    End Class
End Namespace
