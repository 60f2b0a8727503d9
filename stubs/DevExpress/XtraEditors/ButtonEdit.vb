' Stand-in for DevExpress.XtraEditors.ButtonEdit: a text editor with buttons at its right edge; pressing one
' raises ButtonPressed and ButtonClick with that button. The buttons sit beside the text box in its parent
' (a text box does not show child controls on every platform) and follow it when it moves.
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors
    Public Class ButtonEdit
        Inherits TextEdit

        Private ReadOnly shownButtons As New List(Of Button)

        Public Event ButtonClick As ButtonPressedEventHandler
        Public Event ButtonPressed As ButtonPressedEventHandler

        Protected Overrides Function CreateProperties() As RepositoryItemTextEdit
            Dim p As New RepositoryItemButtonEdit(Me)
            p.Buttons.Changed = AddressOf MakeButtons
            Return p
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemButtonEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemButtonEdit)
            End Get
        End Property

        ''' <summary>
        ''' Runs only when the Buttons collection changes, so later edits to a button's Visible,
        ''' Enabled or Caption never show, unlike the library.
        ''' </summary>
        Private Sub MakeButtons()
            For Each b In shownButtons
                b.Parent?.Controls.Remove(b)
                b.Dispose()
            Next
            shownButtons.Clear()
            For Each eb In Properties.Buttons.Where(Function(x) x.Visible)
                Dim b As New Button With {.Text = eb.Glyph, .Width = 22, .Enabled = eb.Enabled, .Tag = eb, .TabStop = False,
                                          .Margin = New Padding(0, Margin.Top, Margin.Right, Margin.Bottom)}
                AddHandler b.Click, Sub(s, e) OnButtonPressed(DirectCast(DirectCast(s, Button).Tag, EditorButton))
                shownButtons.Add(b)
            Next
            PlaceButtons()
        End Sub

        Private Sub PlaceButtons()
            If Parent Is Nothing Then Return
            Dim x = Right
            For i = shownButtons.Count - 1 To 0 Step -1
                Dim b = shownButtons(i)
                If b.Parent IsNot Parent Then Parent.Controls.Add(b)
                b.Visible = Visible
                If TypeOf Parent Is FlowLayoutPanel Then
                    Parent.Controls.SetChildIndex(b, Parent.Controls.GetChildIndex(Me) + 1)
                    b.Height = Height
                Else
                    x -= b.Width
                    b.SetBounds(x, Top, b.Width, Height)
                    b.BringToFront()
                End If
            Next
        End Sub

        Protected Overrides Sub OnParentChanged(e As EventArgs)
            MyBase.OnParentChanged(e)
            PlaceButtons()
        End Sub

        Protected Overrides Sub OnLocationChanged(e As EventArgs)
            MyBase.OnLocationChanged(e)
            PlaceButtons()
        End Sub

        Protected Overrides Sub OnSizeChanged(e As EventArgs)
            MyBase.OnSizeChanged(e)
            PlaceButtons()
        End Sub

        Protected Overrides Sub OnVisibleChanged(e As EventArgs)
            MyBase.OnVisibleChanged(e)
            PlaceButtons()
        End Sub

        ''' <summary>
        ''' Both events fire together on a click here; in the library ButtonPressed fires on mouse
        ''' down, before ButtonClick.
        ''' </summary>
        Protected Overridable Sub OnButtonPressed(button As EditorButton)
            Dim e As New ButtonPressedEventArgs(button)
            RaiseEvent ButtonPressed(Me, e)
            RaiseEvent ButtonClick(Me, e)
        End Sub
    End Class
End Namespace
