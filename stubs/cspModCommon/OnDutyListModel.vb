' Stand-in for the maker's cspModCommon.OnDutyListModel: a detail row of a 당직 (on-duty) shift.
Namespace cspModCommon
    Public Class OnDutyListModel
        Inherits ModelBase
        Public Property Auto As Long
        Public Property OpAuto As Long
        Public Property Ymd As String = ""
        Public Property Time As String = ""
        Public Property Chart As String = ""
        Public Property Name As String = ""
        Public Property Memo As String = ""
        Public Property Gubun As String = ""
    End Class
End Namespace
