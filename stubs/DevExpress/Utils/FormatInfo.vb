' Stand-in for DevExpress.Utils.FormatInfo: a display or edit format of an editor; the owner is told when it changes.
Namespace DevExpress.Utils
    Public Class FormatInfo
        Private str As String = ""
        Friend Changed As Action

        Public Property FormatType As FormatType

        Public Property FormatString As String
            Get
                Return str
            End Get
            Set(value As String)
                str = If(value, "")
                If Changed IsNot Nothing Then Changed()
            End Set
        End Property
    End Class
End Namespace
