' Stand-in for FarPoint.Win.Spread.StyleInfo: the look and lock state of cells (colours, font, alignment,
' border, cell type...). An unset entry falls through to the row, column, named style and sheet default.
Imports FarPoint.Win.Spread.CellType

Namespace FarPoint.Win.Spread
    Public Class StyleInfo
        Friend _h As CellHorizontalAlignment?
        Friend _v As CellVerticalAlignment?
        Friend _locked As Boolean?

        Public Property BackColor As Color
        Public Property ForeColor As Color
        Public Property Font As Font
        Public Property CellType As BaseCellType
        Public Property Border As IBorder
        Public Property VisualStyles As VisualStyles
        Public Property NoteIndicatorColor As Color
        Public Property Parent As String
        Public Property Renderer As Object
        Public Property StyleName As String
        Public Property TabStop As Boolean = True
        Public Property ImeMode As ImeMode

        Public Property HorizontalAlignment As CellHorizontalAlignment
            Get
                Return _h.GetValueOrDefault(CellHorizontalAlignment.General)
            End Get
            Set(value As CellHorizontalAlignment)
                _h = value
            End Set
        End Property

        Public Property VerticalAlignment As CellVerticalAlignment
            Get
                Return _v.GetValueOrDefault(CellVerticalAlignment.General)
            End Get
            Set(value As CellVerticalAlignment)
                _v = value
            End Set
        End Property

        Public Property Locked As Boolean
            Get
                Return _locked.GetValueOrDefault()
            End Get
            Set(value As Boolean)
                _locked = value
            End Set
        End Property

        Friend Function CopyStyle() As StyleInfo
            Return DirectCast(MemberwiseClone(), StyleInfo)
        End Function
    End Class
End Namespace
