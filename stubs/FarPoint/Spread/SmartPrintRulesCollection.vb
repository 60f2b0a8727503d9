' Stand-in for FarPoint.Win.Spread.SmartPrintRulesCollection: the rules tried in turn to fit a printed sheet.
Namespace FarPoint.Win.Spread
    Public Class SmartPrintRulesCollection
        Inherits System.Collections.ObjectModel.Collection(Of SmartPrintRule)
    End Class
End Namespace
