' Stand-in for DevExpress.XtraEditors.Controls.EditorButton: a button of a button editor, of a given kind.
Namespace DevExpress.XtraEditors.Controls
    Public Class EditorButton
        Public Sub New()
            Me.New(ButtonPredefines.Ellipsis)
        End Sub

        Public Sub New(kind As ButtonPredefines)
            Me.Kind = kind
        End Sub

        Public Property Kind As ButtonPredefines
        Public Property Caption As String = ""
        Public Property Visible As Boolean = True
        Public Property Enabled As Boolean = True
        Public Property Tag As Object

        Friend ReadOnly Property Glyph As String
            Get
                If Caption <> "" Then Return Caption
                Select Case Kind
                    Case ButtonPredefines.Combo, ButtonPredefines.DropDown : Return "▼"
                    Case ButtonPredefines.Close, ButtonPredefines.Delete : Return "×"
                    Case ButtonPredefines.Plus : Return "+"
                    Case ButtonPredefines.Minus : Return "-"
                    Case ButtonPredefines.OK : Return "OK"
                    ' A Glyph-kind button with no caption shows "..." here, where the library
                    ' draws the button's image.
                    Case Else : Return "..."
                End Select
            End Get
        End Property
    End Class
End Namespace
