' Stand-in for the IconOptions of a DevExpress form: an image set here becomes the form's icon.
Namespace DevExpress.XtraEditors
    Public Class FormIconOptions
        Private ReadOnly owner As Form
        Private img As Image

        Friend Sub New(owner As Form)
            Me.owner = owner
        End Sub

        Public Property SvgImage As DevExpress.Utils.Svg.SvgImage

        Public Property Image As Image
            Get
                Return img
            End Get
            Set(value As Image)
                img = value
                Dim bmp = TryCast(value, Bitmap)
                If bmp Is Nothing Then Return
                Try
                    owner.Icon = Icon.FromHandle(bmp.GetHicon())
                Catch ex As Exception ' no icon where the platform can't make one
                End Try
            End Set
        End Property
    End Class
End Namespace
