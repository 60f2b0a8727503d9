' Stand-in for the maker's cspModCommon.HerbsRxModel: a 첩약 prescription (herbs rx) handed back by the herbs plug-in.
Namespace cspModCommon
    Public Class HerbsRxModel
        Inherits ModelBase
        Public Property Auto As Long
        Public Property Jrauto As Long
        Public Property Jyauto As Long
        Public Property Ymd As String = ""
        Public Property Gubun As String = ""
        Public Property Skgubun As String = ""
        Public Property Skcode As String = ""
        Public Property Code As String = ""
        Public Property Chongto As Double
        Public Property Kumak As Double
        Public Property Gu As String = ""
        Public Property Send As String = ""
        Public Property WillPrint As Boolean
        ''' <summary>Whether the rx was changed since it was read (a DataState value).</summary>
        Public Property DataState As Integer
        ''' <summary>The rx lines saved with it.</summary>
        Public Property Rxls As Object
    End Class
End Namespace
