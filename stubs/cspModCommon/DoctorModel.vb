' Stand-in for the maker's cspModCommon.DoctorModel: a data model holding the columns its callers read and write.
Namespace cspModCommon
    Public Class DoctorModel
        Public code As String = ""
        Public myung As String = ""
        Public drugKey As String = ""
        Public drugEncKey As String = ""
        Public ymd As String = ""
        Public etc9 As String = ""
        Public saup As String = ""
        Public jinchal As String = ""
        Public kind As String = ""
        Public meonheo As String = ""
        Public kwamok As String = ""
        ''' <summary>The doctor's name (the same as myung).</summary>
        Public ReadOnly Property name As String
            Get
                Return myung
            End Get
        End Property
    End Class
End Namespace
