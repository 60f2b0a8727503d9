' Stand-in for the maker's ConvenientLib.Utils.ImageUtils: image resizing.
Namespace ConvenientLib.Utils

    Public Class ImageUtils
        ''' <summary>img scaled to fit w x h (keeping its shape when keepRatio).</summary>
        Public Shared Function Resize(img As Image, w As Integer, h As Integer, Optional keepRatio As Boolean = True, Optional highQuality As Boolean = True) As Image
            If img Is Nothing Then Return Nothing
            If keepRatio Then
                Dim s = Math.Min(w / img.Width, h / img.Height)
                w = Math.Max(1, CInt(img.Width * s)) : h = Math.Max(1, CInt(img.Height * s))
            End If
            Dim b As New Bitmap(w, h)
            Using g = Graphics.FromImage(b)
                If highQuality Then g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                g.DrawImage(img, 0, 0, w, h)
            End Using
            Return b
        End Function
    End Class
End Namespace
