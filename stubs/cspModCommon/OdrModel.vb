' Stand-in for the maker's cspModCommon.OdrModel: a row of the odr (의사 지시 오더) table.
Namespace cspModCommon
    Public Class OdrModel
        Inherits ModelBase
        Public Property auto As Long
        Public Property ymd As String = ""
        Public Property eymd As String = ""
        Public Property dup As Integer
        Public Property code As String = ""
        Public Property myung As String = ""
        Public Property ilto As String = ""
        Public Property haesu As String = ""
        Public Property chongto As String = ""
        Public Property yongbup As String = ""
        Public Property chamgo As String = ""
        Public Property hcode As String = ""
        Public Property mcode As String = ""
        Public Property username As String = ""
        Public Property indate As String = ""
        Public Property onedose As String = ""
        Public Property interval As String = ""
        Public Property maxhaesu As String = ""
    End Class
End Namespace
