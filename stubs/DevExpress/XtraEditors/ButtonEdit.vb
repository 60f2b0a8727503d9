' Stand-in for DevExpress.XtraEditors.ButtonEdit: a text editor with buttons inside its right edge; pressing
' one raises ButtonPressed and ButtonClick with that button.
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors
    Public Class ButtonEdit
        Inherits TextEdit

        Public Event ButtonClick As ButtonPressedEventHandler
        Public Event ButtonPressed As ButtonPressedEventHandler

        Protected Overrides Function CreateProperties() As RepositoryItemTextEdit
            Dim p As New RepositoryItemButtonEdit(Me)
            p.Buttons.Changed = AddressOf ShowButtons
            Return p
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemButtonEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemButtonEdit)
            End Get
        End Property

        Private Sub ShowButtons()
            For Each b In Controls.OfType(Of Button)().ToList()
                Controls.Remove(b)
            Next
            For Each eb In Properties.Buttons.Where(Function(x) x.Visible)
                Dim b As New Button With {.Text = eb.Glyph, .Dock = DockStyle.Right, .Width = 20, .Cursor = Cursors.Default,
                                          .Enabled = eb.Enabled, .Tag = eb, .TabStop = False, .FlatStyle = FlatStyle.Flat}
                b.FlatAppearance.BorderSize = 0
                AddHandler b.Click, Sub(s, e) OnButtonPressed(DirectCast(DirectCast(s, Button).Tag, EditorButton))
                Controls.Add(b)
            Next
        End Sub

        Protected Overridable Sub OnButtonPressed(button As EditorButton)
            Dim e As New ButtonPressedEventArgs(button)
            RaiseEvent ButtonPressed(Me, e)
            RaiseEvent ButtonClick(Me, e)
        End Sub
    End Class
End Namespace
