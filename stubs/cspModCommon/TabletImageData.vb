' Stand-in for the maker's cspModCommon.TabletImageData and TabletImageModel: the (compressed) image drawn on the
' tablet for a tablet record (table ti: ti_tpauto, ti_image).
Namespace cspModCommon
    Public Class TabletImageModel
        Public Property TpAuto As Long
        Public Property Image As Byte()
    End Class
    Public Class TabletImageData
        ''' <summary>The first row of ti matching where (Nothing when none).</summary>
        Public Shared Function GetModel(fields As String, where As String) As TabletImageModel
            Return DataRows.Load(Of TabletImageModel)("ti", fields, where & " LIMIT 1").FirstOrDefault()
        End Function
    End Class
End Namespace
