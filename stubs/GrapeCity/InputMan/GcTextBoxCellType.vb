' Stand-in for GrapeCity.Win.Spread.InputMan.CellType.GcTextBoxCellType: a text cell that keeps its shortcut keys
' (e.g. F2 "ShortcutClear") for the grid to read.
Imports FarPoint.Win.Spread.CellType

Namespace GrapeCity.Win.Spread.InputMan.CellType
    Public Class GcTextBoxCellType
        Inherits BaseCellType

        Public Property [ReadOnly] As Boolean
        Public Property Multiline As Boolean
        Public Property ClearCollection As Boolean
        ''' <summary>A FarPoint.Win.Picture (typed Object until that type is in).</summary>
        Public Property BackgroundImage As Object
        Public ReadOnly Property ShortcutKeys As New ShortcutDictionary

        Public Overrides ReadOnly Property EditKind As CellEditKind
            Get
                Return If([ReadOnly], CellEditKind.None, CellEditKind.Text)
            End Get
        End Property

        Public Overrides Function ParseText(text As String) As Object
            If text IsNot Nothing AndAlso Not Multiline Then text = text.Replace(vbCr, "").Replace(vbLf, "")
            Return text
        End Function
    End Class
End Namespace
