' Stand-in for the maker's cspModCommon.TabletPatientModel: one tablet registration (tp): kind "0" first chart, "1" progress note.
Namespace cspModCommon
    Public Class TabletPatientModel
        Inherits ModelBase
        Public Property Auto As Integer
        Public Property Chart As String = ""
        Public Property Kind As String = ""
        Public Property Ymd As String = ""
    End Class
End Namespace
