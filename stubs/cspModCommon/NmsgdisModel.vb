' Stand-in for the maker's cspModCommon.NmsgdisModel: a row of the nmsgdis (산정특례 등록) table.
Namespace cspModCommon
    Public Class NmsgdisModel
        Inherits ModelBase
        Public Property Index As Integer
        Public Property Symd As String = ""
        Public Property Eymd As String = ""
        Public Property Specialkiho As String = ""
        Public Property Gongsang As String = ""
        Public Property Number As String = ""
        Public Property Skcode1 As String = ""
        Public Property Skcode2 As String = ""
    End Class
End Namespace
