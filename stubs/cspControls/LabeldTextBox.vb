' Stand-in for the maker's cspControls.LabeldTextBox: a caption label beside a text box, in one control.
Imports DevComponents.DotNetBar.Controls

Namespace cspControls
    Public Class LabeldTextBox
        Inherits UserControl

        Private ReadOnly _label As New Label With {.Dock = DockStyle.Left, .TextAlign = ContentAlignment.MiddleLeft, .AutoSize = False}

        Public Sub New()
            TextBoxX = New TextBoxX With {.Dock = DockStyle.Fill}
            Controls.Add(TextBoxX)
            Controls.Add(_label)
            Size = New Size(200, 21)
            AddHandler TextBoxX.KeyDown, Sub(s, e) OnKeyDown(e)
            AddHandler TextBoxX.KeyPress, Sub(s, e) OnKeyPress(e)
            AddHandler TextBoxX.KeyUp, Sub(s, e) OnKeyUp(e)
            AddHandler TextBoxX.TextChanged, Sub(s, e) OnTextChanged(e)
        End Sub

        ''' <summary>The text box part.</summary>
        Public ReadOnly Property TextBoxX As TextBoxX

        <System.ComponentModel.Browsable(True), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)>
        Public Overrides Property Text As String
            Get
                Return TextBoxX.Text
            End Get
            Set(value As String)
                TextBoxX.Text = value
            End Set
        End Property

        Public Property LabelText As String
            Get
                Return _label.Text
            End Get
            Set(value As String)
                _label.Text = value
            End Set
        End Property

        Public Property LabelWidth As Integer
            Get
                Return _label.Width
            End Get
            Set(value As Integer)
                _label.Width = value
            End Set
        End Property

        Public Property LabelFont As Font
            Get
                Return _label.Font
            End Get
            Set(value As Font)
                _label.Font = value
            End Set
        End Property

        Public Property LabelForeColor As Color
            Get
                Return _label.ForeColor
            End Get
            Set(value As Color)
                _label.ForeColor = value
            End Set
        End Property

        Public Property LabelBackColor As Color
            Get
                Return _label.BackColor
            End Get
            Set(value As Color)
                If value = Color.Transparent Then value = If(Parent?.BackColor, SystemColors.Control)
                _label.BackColor = value
            End Set
        End Property

        Public Property TextFont As Font
            Get
                Return TextBoxX.Font
            End Get
            Set(value As Font)
                TextBoxX.Font = value
            End Set
        End Property

        Public Property TextForeColor As Color
            Get
                Return TextBoxX.ForeColor
            End Get
            Set(value As Color)
                TextBoxX.ForeColor = value
            End Set
        End Property

        Public Property TextBackColor As Color
            Get
                Return TextBoxX.BackColor
            End Get
            Set(value As Color)
                TextBoxX.BackColor = value
            End Set
        End Property

        Public Property [ReadOnly] As Boolean
            Get
                Return TextBoxX.ReadOnly
            End Get
            Set(value As Boolean)
                TextBoxX.ReadOnly = value
            End Set
        End Property
    End Class
End Namespace
