' Stand-in for the maker's cspControls.ChamgoEdit: the editor of a remark (참고사항) with its code: a code box over
' a multi-line remark box.
Namespace cspControls
    ''' <summary>
    ''' Setting Code or Text to null stores empty text, and edits in the remark box raise this
    ''' control's TextChanged.
    ''' </summary>
    Public Class ChamgoEdit
        Inherits DevExpress.XtraEditors.XtraUserControl

        Private ReadOnly _code As New TextBox With {.Dock = DockStyle.Top}
        Private ReadOnly _text As New TextBox With {.Dock = DockStyle.Fill, .Multiline = True, .ScrollBars = ScrollBars.Vertical, .AcceptsReturn = True}

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            Controls.Add(_text)
            Controls.Add(_code)
            AddHandler _text.TextChanged, Sub(s, e) OnTextChanged(e)
        End Sub

        ''' <summary>The remark's code.</summary>
        Public Property Code As String
            Get
                Return _code.Text
            End Get
            Set(value As String)
                _code.Text = If(value, "")
            End Set
        End Property

        <System.ComponentModel.Browsable(True), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)>
        Public Overrides Property Text As String
            Get
                Return _text.Text
            End Get
            Set(value As String)
                _text.Text = If(value, "")
            End Set
        End Property
    End Class
End Namespace
