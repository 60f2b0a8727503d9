' Part of the Spread stand-in (FarPoint.Win.Spread): what one cell keeps in the sheet model.
Namespace FarPoint.Win.Spread
    Friend Class CellData
        Inherits StyleInfo

        Friend Value As Object
        Friend Tag As Object
        Friend Note As String
        Friend Formula As String

        Friend Function CloneData() As CellData
            Return DirectCast(MemberwiseClone(), CellData)
        End Function

        Friend ReadOnly Property IsEmptyValue As Boolean
            Get
                Return (Value Is Nothing OrElse IsDBNull(Value) OrElse (TypeOf Value Is String AndAlso CStr(Value) = "")) AndAlso String.IsNullOrEmpty(Formula)
            End Get
        End Property
    End Class
End Namespace
