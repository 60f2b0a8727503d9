' Stand-in for FarPoint.Win.Spread.SpreadSkin: a named set of styles and renderers for the whole grid. The grid keeps the skin it is given and
' takes the data-area colours from it.
Namespace FarPoint.Win.Spread
    Public Class SpreadSkin
        Public Property Name As String
        Public Property DefaultStyle As NamedStyle
        Public Property ColumnHeaderDefaultStyle As NamedStyle
        Public Property ColumnFooterDefaultStyle As NamedStyle
        Public Property RowHeaderDefaultStyle As NamedStyle
        Public Property CornerDefaultStyle As NamedStyle
        Public Property FilterBarDefaultStyle As NamedStyle
        Public Property FilterBarHeaderDefaultStyle As NamedStyle
        Public Property FocusRenderer As Object
        Public Property InterfaceRenderer As Object
        Public Property ScrollBarRenderer As IScrollBarRenderer
        Public Property SelectionRenderer As Object
        Public Property StatusBarSkin As StatusBarSkin

        Public Sub New()
        End Sub

        Friend Sub New(name As String)
            Me.Name = name
        End Sub
    End Class
End Namespace
