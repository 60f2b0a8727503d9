' Stand-in for FarPoint.Win.Spread.CellType.MaskCellType: a text cell shown and typed through a mask (# a digit).
Namespace FarPoint.Win.Spread.CellType
    Public Class MaskCellType
        Inherits BaseCellType

        Public Property Mask As String = ""

        ''' <summary>The value laid into the mask, or as it is where it does not fit.</summary>
        Public Overrides Function FormatValue(value As Object) As String
            Dim s = MyBase.FormatValue(value)
            Dim masked As String = Nothing
            Return If(s <> "" AndAlso Fit(s, masked), masked, s)
        End Function

        ''' <summary>The typed text laid into the mask; a text that does not fit is kept as typed.</summary>
        Public Overrides Function ParseText(text As String) As Object
            Dim masked As String = Nothing
            If text = "" OrElse Not Fit(text, masked) Then Return text
            Return masked
        End Function

        Private Function Fit(text As String, ByRef masked As String) As Boolean
            If Mask = "" Then Return False
            Dim p As New System.ComponentModel.MaskedTextProvider(Mask)
            If Not p.Set(text) Then Return False
            masked = p.ToDisplayString()
            Return True
        End Function
    End Class
End Namespace
