' Stand-in for DevComponents.DotNetBar.Controls.SwitchButton: an on/off switch, a push-like CheckBox showing
' OnText or OffText; a click flips Value and raises ValueChanged.
Namespace DevComponents.DotNetBar.Controls
    Public Class SwitchButton
        Inherits System.Windows.Forms.CheckBox

        Private mOnText As String = "ON"
        Private mOffText As String = "OFF"

        Public Sub New()
            Appearance = Appearance.Button
            TextAlign = ContentAlignment.MiddleCenter
            Text = mOffText
        End Sub

        Public Event ValueChanged As EventHandler

        Public ReadOnly Property BackgroundStyle As New DevComponents.DotNetBar.ElementStyle
        Public Property Style As DevComponents.DotNetBar.eDotNetBarStyle
        ''' <summary>
        ''' Stored only, so the switch here keeps its own width, whereas in DotNetBar's SwitchButton
        ''' this sets the width of the sliding switch part.
        ''' </summary>
        Public Property SwitchWidth As Integer

        Public Property Value As Boolean
            Get
                Return Checked
            End Get
            Set(v As Boolean)
                Checked = v
            End Set
        End Property

        Public Property OnText As String
            Get
                Return mOnText
            End Get
            Set(v As String)
                mOnText = v
                Text = If(Checked, mOnText, mOffText)
            End Set
        End Property

        Public Property OffText As String
            Get
                Return mOffText
            End Get
            Set(v As String)
                mOffText = v
                Text = If(Checked, mOnText, mOffText)
            End Set
        End Property

        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            Text = If(Checked, mOnText, mOffText)
            MyBase.OnCheckedChanged(e)
            RaiseEvent ValueChanged(Me, e)
        End Sub
    End Class
End Namespace
