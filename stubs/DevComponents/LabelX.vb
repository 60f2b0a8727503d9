' Stand-in for DevComponents.DotNetBar.LabelX: a Label with the DotNetBar styling properties; it paints the
' background colours and border lines of its BackgroundStyle.
Namespace DevComponents.DotNetBar
    Public Class LabelX
        Inherits System.Windows.Forms.Label

        Private mAlign As StringAlignment = StringAlignment.Near
        Private mLineAlign As StringAlignment = StringAlignment.Center

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.ResizeRedraw, True)
            TextAlign = ContentAlignment.MiddleLeft
        End Sub

        Public ReadOnly Property BackgroundStyle As New ElementStyle
        ''' <summary>
        ''' Symbol, SymbolSize, SymbolColor and ImagePosition are only stored in this stub and never
        ''' drawn, unlike DotNetBar's LabelX, which paints the symbol next to its text.
        ''' </summary>
        Public Property Symbol As String
        Public Property SymbolSize As Single
        Public Property SymbolColor As Color
        Public Property ImagePosition As eImagePosition

        Public Property FontBold As Boolean
            Get
                Return Font.Bold
            End Get
            Set(v As Boolean)
                Font = New Font(Font, If(v, Font.Style Or FontStyle.Bold, Font.Style And Not FontStyle.Bold))
            End Set
        End Property

        Public Property TextAlignment As StringAlignment
            Get
                Return mAlign
            End Get
            Set(v As StringAlignment)
                mAlign = v
                SetAlign()
            End Set
        End Property

        Public Property TextLineAlignment As StringAlignment
            Get
                Return mLineAlign
            End Get
            Set(v As StringAlignment)
                mLineAlign = v
                SetAlign()
            End Set
        End Property

        Private Sub SetAlign()
            Dim a() As ContentAlignment
            Select Case mLineAlign
                Case StringAlignment.Near : a = {ContentAlignment.TopLeft, ContentAlignment.TopCenter, ContentAlignment.TopRight}
                Case StringAlignment.Far : a = {ContentAlignment.BottomLeft, ContentAlignment.BottomCenter, ContentAlignment.BottomRight}
                Case Else : a = {ContentAlignment.MiddleLeft, ContentAlignment.MiddleCenter, ContentAlignment.MiddleRight}
            End Select
            TextAlign = a(CInt(mAlign))
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            BackgroundStyle.Paint(e.Graphics, ClientRectangle)
            MyBase.OnPaint(e)
        End Sub
    End Class
End Namespace
