' Stand-in for DevComponents.DotNetBar.ButtonItem: a button or menu entry of a bar, tab strip or popup menu.
Namespace DevComponents.DotNetBar
    Public Class ButtonItem
        Inherits BaseItem

        Private mChecked As Boolean

        Public Sub New()
        End Sub

        Public Sub New(name As String, text As String)
            Me.Name = name
            Me.Text = text
        End Sub

        Public Event CheckedChanged As EventHandler

        Public Property AutoCheckOnClick As Boolean
        Public Property AutoExpandOnClick As Boolean
        Public Property OptionGroup As String
        Public Property ButtonStyle As eButtonStyle
        Public Property Image As Image
        Public Property ColorTable As eButtonColor
        Public Property FontBold As Boolean
        Public Property ForeColor As Color
        Public ReadOnly Property Shortcuts As New List(Of eShortcut)

        Public Property Checked As Boolean
            Get
                Return mChecked
            End Get
            Set(v As Boolean)
                If v = mChecked Then Return
                mChecked = v
                ' Checking one button of an option group unchecks the others of its group.
                If v AndAlso Not String.IsNullOrEmpty(OptionGroup) AndAlso Container IsNot Nothing Then
                    For Each b In Container.OfType(Of ButtonItem)()
                        If b IsNot Me AndAlso b.OptionGroup = OptionGroup Then b.Checked = False
                    Next
                End If
                OnChanged()
                RaiseEvent CheckedChanged(Me, EventArgs.Empty)
            End Set
        End Property

        ' Makes this item the one that is on within its option group.
        Public Sub [Select]()
            Checked = True
        End Sub

        Protected Overrides Sub OnClick(e As EventArgs)
            If AutoCheckOnClick Then Checked = If(String.IsNullOrEmpty(OptionGroup), Not Checked, True)
            MyBase.OnClick(e)
        End Sub

        ' On a bar a button of the default style shows its symbol alone, its text only where it has no symbol.
        Friend Overrides Function ShowsSymbol(inMenu As Boolean) As Boolean
            Return MyBase.ShowsSymbol(inMenu) OrElse Not inMenu AndAlso ButtonStyle = eButtonStyle.Default
        End Function

        Friend Overrides Function MakeStripItem(inMenu As Boolean) As ToolStripItem
            Dim t = MyBase.MakeStripItem(inMenu)
            If Image IsNot Nothing Then t.Image = Image
            If Not ForeColor.IsEmpty Then t.ForeColor = ForeColor
            If FontBold Then t.Font = New Font(t.Font, FontStyle.Bold)
            If TypeOf t Is ToolStripMenuItem Then
                CType(t, ToolStripMenuItem).Checked = mChecked
            ElseIf TypeOf t Is ToolStripButton Then
                CType(t, ToolStripButton).Checked = mChecked
            End If
            Return t
        End Function
    End Class
End Namespace
