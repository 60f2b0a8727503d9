' Part of the stand-in for the plug-ins cspImage.exe / pelnodexImage.exe: a chart image row (ca) or one of its
' captures (cap + year), as CaViewModel hands it back.
Namespace cspImage
    Public Class CaViewItem
        Public Property Auto As Long
        Public Property Chart As String = ""
        Public Property Ymd As String = ""
        Public Property Gubun As String = ""
        Public Property Etc As String = ""
        Public Property Yuhyung As String = ""
        Public Property Image As Image
    End Class
End Namespace
