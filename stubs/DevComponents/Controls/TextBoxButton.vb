' Stand-in for the settings of a DotNetBar text box's own button (ButtonCustom, ButtonDropDown): a small Button
' shown at the box's right edge while Visible is set.
Namespace DevComponents.DotNetBar.Controls
    Public Class TextBoxButton
        Friend ReadOnly Button As New System.Windows.Forms.Button With {.Width = 20,
            .Anchor = AnchorStyles.Top Or AnchorStyles.Right Or AnchorStyles.Bottom,
            .Visible = False, .TabStop = False, .FlatStyle = FlatStyle.Flat, .Cursor = Cursors.Default}
        Private mSymbol As String

        Friend Sub New(owner As Control)
            Button.FlatAppearance.BorderSize = 0
            owner.Controls.Add(Button)
            AddHandler owner.Resize, Sub(s, e) Place()
            Place()
        End Sub

        ' Sits at the right edge of the box; a second visible button goes to the left of the first.
        Private Sub Place()
            Dim o = Button.Parent
            If o Is Nothing Then Return
            Dim x = o.ClientSize.Width
            For Each c As Control In o.Controls
                If TypeOf c Is System.Windows.Forms.Button AndAlso c.Visible AndAlso o.Controls.IndexOf(c) < o.Controls.IndexOf(Button) Then x -= c.Width
            Next
            Button.SetBounds(x - Button.Width, 0, Button.Width, o.ClientSize.Height)
        End Sub

        Public Property Visible As Boolean
            Get
                Return Button.Visible
            End Get
            Set(v As Boolean)
                Button.Visible = v
                Place()
            End Set
        End Property

        Public Property Text As String
            Get
                Return Button.Text
            End Get
            Set(v As String)
                Button.Text = v
                If Not String.IsNullOrEmpty(v) Then Button.Width = Math.Max(20, TextRenderer.MeasureText(v, Button.Font).Width + 6)
                Place()
            End Set
        End Property

        ' The symbol is an icon-font glyph; with no such font here the button shows "..." for it.
        Public Property Symbol As String
            Get
                Return mSymbol
            End Get
            Set(v As String)
                mSymbol = v
                If String.IsNullOrEmpty(Button.Text) Then Button.Text = "..."
            End Set
        End Property

        Public Property SymbolColor As Color
            Get
                Return Button.ForeColor
            End Get
            Set(v As Color)
                Button.ForeColor = v
            End Set
        End Property
    End Class
End Namespace
