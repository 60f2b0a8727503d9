' Stand-in for GrapeCity.Win.Spread.InputMan.CellType.GcComboBoxCellType: a combo cell over a multi-column list.
' The cell shows the item's TextSubItemIndex part and keeps its ValueSubItemIndex part (the text while that is below 0).
Imports FarPoint.Win.Spread.CellType

Namespace GrapeCity.Win.Spread.InputMan.CellType
    Public Class GcComboBoxCellType
        Inherits BaseCellType

        Public ReadOnly Property Items As New ListItemInfoCollection
        Public ReadOnly Property ListColumns As New ListColumnInfoCollection
        Public ReadOnly Property DropDown As New DropDownSettings
        Public Property DropDownMaxHeight As Integer
        Public Property TextSubItemIndex As Integer
        Public Property ValueSubItemIndex As Integer = -1
        ''' <summary>What the cell keeps: the chosen item's value part, or its text.</summary>
        Public Property EditorValue As EditorValue = EditorValue.Value

        Public Overrides ReadOnly Property EditKind As CellEditKind
            Get
                Return CellEditKind.Combo
            End Get
        End Property

        Public Overrides ReadOnly Property EditItems As String()
            Get
                Return Items.Select(Function(i) TextOf(i)).ToArray()
            End Get
        End Property

        Friend Function TextOf(item As ListItemInfo) As String
            Return If(item.SubItem(TextSubItemIndex), "").ToString()
        End Function

        Friend Function ValueOf(item As ListItemInfo) As Object
            Return If(ValueSubItemIndex < 0, TextOf(item), item.SubItem(ValueSubItemIndex))
        End Function

        Public Overrides Function FormatValue(value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            Dim hit = Items.FirstOrDefault(Function(i) Object.Equals(ValueOf(i)?.ToString(), value.ToString()))
            Return If(hit Is Nothing, value.ToString(), TextOf(hit))
        End Function

        Public Overrides Function ParseText(text As String) As Object
            Dim hit = Items.FirstOrDefault(Function(i) TextOf(i) = text)
            Return If(hit Is Nothing OrElse EditorValue = EditorValue.Text, text, ValueOf(hit))
        End Function

        Public Overrides Function CreateEditingControl() As System.Windows.Forms.Control
            Return New GcComboBoxEditingControl(Me)
        End Function

    End Class

    Public Enum EditorValue
        Text
        Value
    End Enum
End Namespace
