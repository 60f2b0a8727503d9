' Stand-in for FarPoint.Win.Spread.BestFitColumnRule: fit a printed sheet by sizing its columns to their contents.
Namespace FarPoint.Win.Spread
    Public Class BestFitColumnRule
        Inherits SmartPrintRule

        Public Sub New(resetOption As ResetOption)
            MyBase.New(resetOption)
        End Sub
    End Class
End Namespace
