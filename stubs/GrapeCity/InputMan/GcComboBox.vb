' Stand-in for GrapeCity.Win.Spread.InputMan.CellType.GcComboBox: a combo box over the items of a GcComboBoxCellType,
' built on the standard ComboBox; SelectedValue is the chosen item's value part.
Namespace GrapeCity.Win.Spread.InputMan.CellType
    Public Class GcComboBox
        Inherits System.Windows.Forms.ComboBox

        Private ReadOnly _list As New List(Of ListItemInfo)
        Private _cellType As GcComboBoxCellType

        Public Sub New()
        End Sub

        Public Sub New(cellType As GcComboBoxCellType)
            _cellType = cellType
            If cellType.DropDown.Width > 0 Then DropDownWidth = cellType.DropDown.Width
            If cellType.DropDownMaxHeight > 0 Then DropDownHeight = cellType.DropDownMaxHeight
            For Each item In cellType.Items
                _list.Add(item)
                Items.Add(cellType.TextOf(item))
            Next
        End Sub

        Private ReadOnly Property SelectedItemInfo As ListItemInfo
            Get
                If SelectedIndex < 0 OrElse SelectedIndex >= _list.Count Then Return Nothing
                Return _list(SelectedIndex)
            End Get
        End Property

        Public Shadows Property SelectedValue As Object
            Get
                Dim item = SelectedItemInfo
                If item Is Nothing Then Return If(_cellType Is Nothing, MyBase.SelectedValue, Nothing)
                Return _cellType.ValueOf(item)
            End Get
            Set(value As Object)
                If _cellType Is Nothing Then MyBase.SelectedValue = value : Return
                SelectedIndex = _list.FindIndex(Function(i) Object.Equals(_cellType.ValueOf(i)?.ToString(), value?.ToString()))
            End Set
        End Property

        ''' <summary>The text of the chosen item, or the typed text where none is chosen.</summary>
        Public Shadows ReadOnly Property SelectedText As String
            Get
                Dim item = SelectedItemInfo
                Return If(item Is Nothing, Text, _cellType.TextOf(item))
            End Get
        End Property
    End Class
End Namespace
