' Stand-in for the maker's cspModCommon.ProgressNoteModel: a row of the progress (경과기록) table and of its log.
Namespace cspModCommon
    Public Class ProgressNoteModel
        Inherits ModelBase
        Public Property auto As Long
        Public Property chart As String = ""
        Public Property ymd As String = ""
        Public Property weibgu As String = ""
        Public Property yuhyung As String = ""
        Public Property jinchal As String = ""
        Public Property dup As Integer
        Public Property time As String = ""
        Public Property progress As String = ""
        Public Property rtf As String = ""
        Public Property username As String = ""
        Public Property etc3 As String = ""
        Public Property logdatetime As Date
        Public Property loguser As String = ""
    End Class
End Namespace
