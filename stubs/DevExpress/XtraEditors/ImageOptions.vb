' Stand-in for the ImageOptions of a DevExpress label, button or group caption: an Image set here is shown
' on the owning control; a vector image is kept as set.
Namespace DevExpress.XtraEditors
    Public Class ImageOptions
        Private ReadOnly owner As Control
        Private img As Image
        Private align As ContentAlignment = ContentAlignment.MiddleLeft

        Public Sub New(Optional owner As Control = Nothing)
            Me.owner = owner
        End Sub

        Public Property SvgImage As DevExpress.Utils.Svg.SvgImage
        Public Property SvgImageSize As Size
        Public Property ImageToTextAlignment As Integer

        Public Property Image As Image
            Get
                Return img
            End Get
            Set(value As Image)
                img = value
                If TypeOf owner Is Label Then DirectCast(owner, Label).Image = value
                If TypeOf owner Is ButtonBase Then
                    DirectCast(owner, ButtonBase).Image = value
                    DirectCast(owner, ButtonBase).TextImageRelation = TextImageRelation.ImageBeforeText
                End If
                Apply()
            End Set
        End Property

        Public Property Alignment As ContentAlignment
            Get
                Return align
            End Get
            Set(value As ContentAlignment)
                align = value
                Apply()
            End Set
        End Property

        Private Sub Apply()
            If TypeOf owner Is Label Then DirectCast(owner, Label).ImageAlign = align
        End Sub
    End Class
End Namespace
