' Stand-in for DevComponents.DotNetBar.ColorPickerDropDown: a button item that lets the user pick a colour in a
' ColorDialog and raises SelectedColorChanged.
Namespace DevComponents.DotNetBar
    Public Class ColorPickerDropDown
        Inherits ButtonItem

        Private mColor As Color

        Public Event SelectedColorChanged As EventHandler

        Public Property SelectedColorImageRectangle As Rectangle
        Public Property ShowSubItems As Boolean = True

        Public Property SelectedColor As Color
            Get
                Return mColor
            End Get
            Set(v As Color)
                If v = mColor Then Return
                mColor = v
                RaiseEvent SelectedColorChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            ' Opens the system ColorDialog on each click, where DotNetBar drops down its own
            ' colour palette.
            Using dlg As New ColorDialog With {.Color = mColor, .FullOpen = True}
                If dlg.ShowDialog() = DialogResult.OK Then SelectedColor = dlg.Color
            End Using
        End Sub
    End Class
End Namespace
