' Stand-in for the maker's cspModCommon.HCheopDataModel: a data model holding the columns its callers read and write.
Namespace cspModCommon
    ''' <summary>
    ''' GetModel returns a new instance when nothing matches, so every text field is then "" and
    ''' auto 0.
    ''' </summary>
    Public Class HCheopDataModel
        Public chcode As String = ""
        Public user As String = ""
        Public myung As String = ""
        Public jrauto As String = ""
        Public jyauto As String = ""
        Public index As String = ""
        Public ymd As String = ""
        Public saup As String = ""
        Public chart As String = ""
        Public suname As String = ""
        Public yscode As String = ""
        Public byscode As String = ""
        Public syscode As String = ""
        Public gubun As String = ""
        Public bunryu1 As String = ""
        Public jujung As String = ""
        Public hanja As String = ""
        Public chamgo As String = ""
        Public orderchamgo As String = ""
        Public haesu As String = ""
        Public chongto As String = ""
        Public cc As String = ""
        Public cheop As String = ""
        Public pack As String = ""
        Public kumak As String = ""
        Public seq As String = ""
        Public bseq As String = ""
        Public dc As String = ""
        Public auto As Integer
    End Class
End Namespace
