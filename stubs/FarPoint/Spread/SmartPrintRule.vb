' Stand-in for FarPoint.Win.Spread.SmartPrintRule: a rule for fitting a sheet onto the printed pages.
Namespace FarPoint.Win.Spread
    Public MustInherit Class SmartPrintRule
        Public Property ResetOption As ResetOption

        Protected Sub New(resetOption As ResetOption)
            Me.ResetOption = resetOption
        End Sub
    End Class
End Namespace
