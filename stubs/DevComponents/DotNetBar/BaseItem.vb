' Stand-in for DevComponents.DotNetBar.BaseItem: an item of a bar, menu or tab strip. The container that shows it
' builds a ToolStrip item from it; a click there raises the item's Click.
Namespace DevComponents.DotNetBar
    Public Class BaseItem
        Inherits System.ComponentModel.Component

        Private mText As String = ""
        Private mEnabled As Boolean = True
        Private mVisible As Boolean = True
        Private mBeginGroup As Boolean
        Private mSymbol As String

        Public Sub New()
            AddHandler SubItems.Changed, Sub(s, e) OnChanged()
        End Sub

        Public Event Click As EventHandler
        Friend Event Changed As EventHandler
        Friend Property Container As BaseItemCollection

        Public ReadOnly Property SubItems As New BaseItemCollection
        Public Property Name As String
        Public Property Tag As Object
        Public Property GlobalItem As Boolean
        ''' <summary>
        ''' Stored only, so every strip item keeps the strip's default alignment here, whereas in
        ''' DotNetBar Far puts the item at the far end.
        ''' </summary>
        Public Property ItemAlignment As eItemAlignment
        Public Property Tooltip As String
        ''' <summary>
        ''' SymbolSize and SymbolColor are stored only: MakeStripItem draws the glyph at the strip's
        ''' font size and colour, whereas DotNetBar sizes and colours the symbol by them.
        ''' </summary>
        Public Property SymbolSize As Single
        Public Property SymbolColor As Color
        Public Property SymbolSet As eSymbolSet

        Public Overridable Property Text As String
            Get
                Return mText
            End Get
            Set(v As String)
                mText = v
                OnChanged()
            End Set
        End Property

        ' An icon-font glyph (FontAwesome; in the Material set its code as a number), shown where ShowsSymbol says.
        Public Property Symbol As String
            Get
                Return mSymbol
            End Get
            Set(v As String)
                mSymbol = v
                OnChanged()
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return mEnabled
            End Get
            Set(v As Boolean)
                mEnabled = v
                OnChanged()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(v As Boolean)
                mVisible = v
                OnChanged()
            End Set
        End Property

        Public Property BeginGroup As Boolean
            Get
                Return mBeginGroup
            End Get
            Set(v As Boolean)
                mBeginGroup = v
                OnChanged()
            End Set
        End Property

        Protected Sub OnChanged()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Public Overridable Sub RaiseClick()
            OnClick(EventArgs.Empty)
        End Sub

        Protected Overridable Sub OnClick(e As EventArgs)
            RaiseEvent Click(Me, e)
        End Sub

        ' Adds the strip items that show this item (a menu entry when inMenu) to a strip or a drop-down.
        Friend Overridable Sub AddTo(target As ToolStripItemCollection, inMenu As Boolean)
            target.Add(MakeStripItem(inMenu))
        End Sub

        Friend Overridable Function MakeStripItem(inMenu As Boolean) As ToolStripItem
            Dim t As ToolStripItem
            If inMenu OrElse SubItems.Count > 0 Then
                Dim d As ToolStripDropDownItem = If(inMenu, New ToolStripMenuItem(mText), CType(New ToolStripDropDownButton(mText), ToolStripDropDownItem))
                AddItems(d.DropDownItems, SubItems, True)
                t = d
            Else
                t = New ToolStripButton(mText)
            End If
            If ShowsSymbol(inMenu) AndAlso Not String.IsNullOrEmpty(mSymbol) Then t.Text = If(SymbolSet = eSymbolSet.Material, ChrW(CInt(mSymbol)), mSymbol) : t.Font = New Font(If(SymbolSet = eSymbolSet.Material, "Material Icons", "FontAwesome"), t.Font.Size)
            t.Enabled = mEnabled
            t.Available = mVisible
            t.ToolTipText = Tooltip
            t.Tag = Me
            AddHandler t.Click, Sub(s, e) RaiseClick()
            Return t
        End Function

        ' Whether the symbol is shown in place of the text: where the item has no text.
        Friend Overridable Function ShowsSymbol(inMenu As Boolean) As Boolean
            ' The glyph takes the place of the text here, so this base never shows text and symbol
            ' together, whereas DotNetBar draws a symbol beside the text.
            Return mText = ""
        End Function

        Friend Shared Sub AddItems(target As ToolStripItemCollection, items As IEnumerable(Of BaseItem), inMenu As Boolean)
            For Each it In items
                If it.BeginGroup AndAlso target.Count > 0 Then target.Add(New ToolStripSeparator)
                it.AddTo(target, inMenu)
            Next
        End Sub
    End Class
End Namespace
