' Stand-in for FarPoint.Win.Picture: an image with how it is laid into a cell or editor background.
Namespace FarPoint.Win
    Public Class Picture
        Public Property Image As Image
        Public Property Style As RenderStyle
        Public Property TransparencyColor As Color
        Public Property TransparencyTolerance As Integer
        Public Property AlignHorz As HorizontalAlignment
        Public Property AlignVert As VerticalAlignment

        Public Sub New()
        End Sub

        Public Sub New(image As Image)
            Me.Image = image
        End Sub

        Public Sub New(image As Image, style As RenderStyle)
            Me.Image = image : Me.Style = style
        End Sub

        Public Sub New(image As Image, style As RenderStyle, transparencyColor As Color, transparencyTolerance As Integer,
                       alignHorz As HorizontalAlignment, alignVert As VerticalAlignment)
            Me.Image = image : Me.Style = style : Me.TransparencyColor = transparencyColor
            Me.TransparencyTolerance = transparencyTolerance : Me.AlignHorz = alignHorz : Me.AlignVert = alignVert
        End Sub
    End Class
End Namespace
