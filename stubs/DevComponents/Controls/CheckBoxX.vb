' Stand-in for DevComponents.DotNetBar.Controls.CheckBoxX: a CheckBox that can also act as a radio button and
' carries a check value.
Namespace DevComponents.DotNetBar.Controls
    Public Class CheckBoxX
        Inherits System.Windows.Forms.CheckBox

        Private mTextColor As Color
        Private mStyle As DevComponents.DotNetBar.eCheckBoxStyle
        Private mPosition As DevComponents.DotNetBar.eCheckBoxPosition

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        End Sub

        Public Event CheckValueChanged As EventHandler

        Public ReadOnly Property BackgroundStyle As New DevComponents.DotNetBar.ElementStyle
        Public Property Style As DevComponents.DotNetBar.eDotNetBarStyle
        Public Property CheckValueChecked As Object = "Y"
        Public Property CheckValueUnchecked As Object = "N"

        Public Property TextColor As Color
            Get
                Return mTextColor
            End Get
            Set(v As Color)
                mTextColor = v
                If Not v.IsEmpty Then ForeColor = v
            End Set
        End Property

        ' Radio style: checking this box unchecks the other radio-style boxes of the same parent.
        Public Property CheckBoxStyle As DevComponents.DotNetBar.eCheckBoxStyle
            Get
                Return mStyle
            End Get
            Set(v As DevComponents.DotNetBar.eCheckBoxStyle)
                mStyle = v
                AutoCheck = v <> DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
            End Set
        End Property

        Public Property CheckBoxPosition As DevComponents.DotNetBar.eCheckBoxPosition
            Get
                Return mPosition
            End Get
            Set(v As DevComponents.DotNetBar.eCheckBoxPosition)
                mPosition = v
                CheckAlign = If(v = DevComponents.DotNetBar.eCheckBoxPosition.Right, ContentAlignment.MiddleRight, ContentAlignment.MiddleLeft)
            End Set
        End Property

        Public Property CheckValue As Object
            Get
                Return If(Checked, CheckValueChecked, CheckValueUnchecked)
            End Get
            Set(v As Object)
                Checked = Object.Equals(v, CheckValueChecked) OrElse (v IsNot Nothing AndAlso CheckValueChecked IsNot Nothing AndAlso v.ToString() = CheckValueChecked.ToString())
            End Set
        End Property

        Protected Overrides Sub OnClick(e As EventArgs)
            If mStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton AndAlso Not Checked Then Checked = True
            MyBase.OnClick(e)
        End Sub

        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            If Checked AndAlso mStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton AndAlso Parent IsNot Nothing Then
                For Each c In Parent.Controls.OfType(Of CheckBoxX)()
                    If c IsNot Me AndAlso c.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton Then c.Checked = False
                Next
            End If
            MyBase.OnCheckedChanged(e)
            RaiseEvent CheckValueChanged(Me, e)
        End Sub
    End Class
End Namespace
