' Stand-in for DevExpress.Utils.Svg.SvgImage: a vector image read from a form's resources. It keeps the
' image's bytes; the stand-in controls do not draw it.
Namespace DevExpress.Utils.Svg
    <Serializable>
    Public Class SvgImage
        Public Property Data As Byte()

        Public Sub New()
        End Sub

        Public Sub New(stream As IO.Stream)
            Using ms As New IO.MemoryStream
                stream.CopyTo(ms)
                Data = ms.ToArray()
            End Using
        End Sub
    End Class
End Namespace
