' Stand-in for FarPoint.Win.Spread.SheetTabStrip: the grid's sheet tabs (their buttons and per-sheet tabs).
Namespace FarPoint.Win.Spread
    Public Class SheetTabStrip
        Private ReadOnly _tabs As New Dictionary(Of Integer, SheetTab)

        Public Property ButtonPolicy As TabStripButtonPolicy

        Default Public ReadOnly Property Item(index As Integer) As SheetTab
            Get
                Dim t As SheetTab = Nothing
                If Not _tabs.TryGetValue(index, t) Then t = New SheetTab : _tabs(index) = t
                Return t
            End Get
        End Property
    End Class
End Namespace
