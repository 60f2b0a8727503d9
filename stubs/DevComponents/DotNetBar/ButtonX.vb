' Stand-in for DevComponents.DotNetBar.ButtonX: a Button with the DotNetBar styling properties and a symbol glyph.
Namespace DevComponents.DotNetBar
    Public Class ButtonX
        Inherits System.Windows.Forms.Button

        Private mChecked As Boolean
        Private mTextColor As Color

        ' The text is centred on the whole height of the face, as the DotNetBar button draws it: Mono's Button keeps it
        ' 4 pixels in from the top and bottom and draws no line that does not fit whole there, so a button 18 to 21
        ' pixels high showed no label.
        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            Padding = New Padding(0, -4, 0, -4)
        End Sub

        Public Property ColorTable As eButtonColor
        Public Property Style As eDotNetBarStyle
        Public Property Shape As RoundRectangleShapeDescriptor
        Public Property Symbol As String
        Public Property SymbolSize As Single
        Public Property SymbolColor As Color
        Public Property SymbolSet As eSymbolSet
        Public Property ImagePosition As eImagePosition
        Public Property SubItemsExpandWidth As Integer
        Public Property CustomColorName As String
        Public Property AutoCheckOnClick As Boolean

        Public Property TextColor As Color
            Get
                Return mTextColor
            End Get
            Set(v As Color)
                mTextColor = v
                If Not v.IsEmpty Then ForeColor = v
            End Set
        End Property

        Public Property TextAlignment As eButtonTextAlignment
            Get
                Select Case TextAlign
                    Case ContentAlignment.MiddleLeft : Return eButtonTextAlignment.Left
                    Case ContentAlignment.MiddleRight : Return eButtonTextAlignment.Right
                    Case Else : Return eButtonTextAlignment.Center
                End Select
            End Get
            Set(v As eButtonTextAlignment)
                TextAlign = If(v = eButtonTextAlignment.Left, ContentAlignment.MiddleLeft,
                               If(v = eButtonTextAlignment.Right, ContentAlignment.MiddleRight, ContentAlignment.MiddleCenter))
            End Set
        End Property

        ' A checked button is drawn pressed.
        Public Property Checked As Boolean
            Get
                Return mChecked
            End Get
            Set(v As Boolean)
                mChecked = v
                FlatStyle = If(v, FlatStyle.Flat, FlatStyle.Standard)
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnClick(e As EventArgs)
            If AutoCheckOnClick Then Checked = Not Checked
            MyBase.OnClick(e)
        End Sub
    End Class
End Namespace
