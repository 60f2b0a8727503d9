' Stand-in for the maker's ConvenientLib.Common.Extensions byte-array extensions: image bytes as a bitmap.
Imports System.Runtime.CompilerServices
Namespace ConvenientLib.Common.Extensions
    Public Module ByteArrayExtensions
        ''' <summary>The image (png, jpeg, bmp...) held in bytes, as a Bitmap (Nothing for no bytes).</summary>
        <Extension>
        Public Function ToBitmap(bytes As Byte()) As Bitmap
            If bytes Is Nothing OrElse bytes.Length = 0 Then Return Nothing
            Using ms As New IO.MemoryStream(bytes), img = Image.FromStream(ms)
                Return New Bitmap(img)
            End Using
        End Function
    End Module
End Namespace
