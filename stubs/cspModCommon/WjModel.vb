' Stand-in for the maker's cspModCommon.WjModel: a row of the patient table wj (the columns its callers read).
Namespace cspModCommon
    Public Class WjModel
        Public chart, suname, birthday, sex, tel, hptel, post, bunji, jumin, chamgo, etc8, etc24 As String
        ''' <summary>The chart number (the same as chart).</summary>
        Public ReadOnly Property Chartno As String
            Get
                Return chart
            End Get
        End Property
    End Class
End Namespace
