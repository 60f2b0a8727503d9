' Stand-in for FarPoint.Win.Spread.CellType.NumberCellType: a number cell shown with its decimal places.
Imports System.Globalization

Namespace FarPoint.Win.Spread.CellType
    Public Class NumberCellType
        Inherits BaseCellType

        ''' <summary>Decimal places shown and kept; below 0 the number is shown as it is.</summary>
        Public Property DecimalPlaces As Integer = -1
        ''' <summary>True shows every decimal place, False drops trailing zeros.</summary>
        Public Property FixedPoint As Boolean = True
        Public Property MinimumValue As Double = -99999999999999.0
        Public Property MaximumValue As Double = 99999999999999.0
        Public Property SpinButton As Boolean

        Private ReadOnly Property Pattern As String
            Get
                If DecimalPlaces < 0 Then Return "0.###############"
                If DecimalPlaces = 0 Then Return "0"
                Return "0." & New String(If(FixedPoint, "0"c, "#"c), DecimalPlaces)
            End Get
        End Property

        Public Overrides Function FormatValue(value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            Dim d As Double
            If Not Double.TryParse(value.ToString(), NumberStyles.Any, CultureInfo.CurrentCulture, d) Then Return value.ToString()
            Return d.ToString(Pattern, CultureInfo.CurrentCulture)
        End Function

        ''' <summary>The typed number, rounded to the decimal places and held within the minimum and maximum;
        ''' Nothing for an empty text or one that reads as no number.</summary>
        Public Overrides Function ParseText(text As String) As Object
            Dim d As Double
            If text Is Nothing OrElse Not Double.TryParse(text.Trim(), NumberStyles.Any, CultureInfo.CurrentCulture, d) Then Return Nothing
            If DecimalPlaces >= 0 Then d = Math.Round(d, DecimalPlaces, MidpointRounding.AwayFromZero)
            Return Math.Min(MaximumValue, Math.Max(MinimumValue, d))
        End Function
    End Class
End Namespace
