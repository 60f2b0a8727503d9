' Stand-in for FarPoint.Win.Spread.ScaleRule: fit a printed sheet by scaling it down from a start to an end factor in steps.
Namespace FarPoint.Win.Spread
    Public Class ScaleRule
        Inherits SmartPrintRule

        Public Property StartFactor As Single
        Public Property EndFactor As Single
        Public Property Interval As Single

        Public Sub New(resetOption As ResetOption, startFactor As Single, endFactor As Single, interval As Single)
            MyBase.New(resetOption)
            Me.StartFactor = startFactor : Me.EndFactor = endFactor : Me.Interval = interval
        End Sub
    End Class
End Namespace
