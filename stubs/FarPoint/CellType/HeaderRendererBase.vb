' Stand-in for the drawing settings shared by the FarPoint Spread header renderers (FarPoint.Win.Spread.CellType):
' a renderer keeps what it is given; the grid may read its colours and font when it draws a header.
Namespace FarPoint.Win.Spread.CellType
    Public MustInherit Class HeaderRendererBase
        Public Property Name As String
        Public Property Font As System.Drawing.Font
        Public Property ForeColor As System.Drawing.Color
        Public Property BackColor As System.Drawing.Color
        Public Property BackColor2 As System.Drawing.Color
        Public Property DarkColor As System.Drawing.Color
        Public Property LightColor As System.Drawing.Color
        ''' <summary>FarPoint.Win.HorizontalAlignment / VerticalAlignment (typed Object until those enums are in).</summary>
        Public Property HorizontalAlignment As Object
        Public Property VerticalAlignment As Object
        Public Property TextRotationAngle As Double
        Public Property RightToLeft As System.Windows.Forms.RightToLeft
        Public Property PictureZoomEffect As Boolean
        Public Property ZoomFactor As Single = 1.0!
        Public Property ActiveBackgroundColor As System.Drawing.Color
        Public Property SelectedBackgroundColor As System.Drawing.Color
        Public Property SelectedActiveBackgroundColor As System.Drawing.Color
        Public Property NormalGridLineColor As System.Drawing.Color
        Public Property SelectedGridLineColor As System.Drawing.Color
        Public Property ActiveFontStyle As System.Drawing.FontStyle
        Public Property ContainSelectBackColor As System.Drawing.Color
        Public Property GridLineNormalColor As System.Drawing.Color
    End Class
End Namespace
