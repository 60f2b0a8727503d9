' Stand-in for the maker's cspModCommon.DdModel: a row of the dd (history detail) table: the columns the callers write.
Namespace cspModCommon
    Public Class DdModel
        Inherits ModelBase
        Public Property saup As String = ""
        Public Property weibgu As String = ""
        Public Property chart As String = ""
        Public Property yuhyung As String = ""
        Public Property jinchal As String = ""
        Public Property ymd As String = ""
        Public Property ibymd As String = ""
        Public Property dup As Integer
        Public Property chojae As String = ""
        Public Property gubun As String = ""
        Public Property code As String = ""
        Public Property myung As String = ""
        Public Property ilto As String = ""
        Public Property haesu As String = ""
        Public Property chongto As String = ""
        Public Property yongbup As String = ""
        Public Property gupyeo As String = ""
        Public Property yewe As String = ""
        Public Property gyobu As String = ""
        Public Property username As String = ""
        Public Property basis As String = ""
        Public Property secode As String = ""
        Public Property chim As String = ""
        Public Property hyul1 As String = ""
        Public Property hyul2 As String = ""
        Public Property hyul3 As String = ""
        Public Property chamgo As String = ""
        Public Property hcode As String = ""
        Public Property mcode As String = ""
        Public Property seq As Integer
        Public Property mcseq As Integer
        Public Property etc1 As String = ""
        Public Property etc2 As String = ""
        Public Property etc3 As String = ""
        Public Property etc4 As String = ""
        Public Property etc5 As String = ""
    End Class
End Namespace
