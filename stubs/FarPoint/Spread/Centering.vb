' Stand-in for FarPoint.Win.Spread.Centering: how a printed sheet is centred on the page.
Namespace FarPoint.Win.Spread
    <Flags>
    Public Enum Centering
        None = 0
        Horizontal = 1
        Vertical = 2
        Both = 3
    End Enum
End Namespace
