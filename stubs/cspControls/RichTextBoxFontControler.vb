' Stand-in for the maker's cspControls.RichTextBoxFontControler: a small bar that sets the font size, bold,
' underline and colour of the selection in the rich text box it is given (MyControl); Reset puts the box's own
' font and colour back on the selection.
Namespace cspControls
    Public Class RichTextBoxFontControler
        Inherits UserControl

        Private ReadOnly _size As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 48, .Dock = DockStyle.Left}
        Private ReadOnly _bar As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .WrapContents = False}

        ''' <summary>Mono's table of fonts takes a font already there as it is before the boxes the bar formats lay out their
        ''' text, as for RichTextBoxEx (see there).</summary>
        Shared Sub New()
            DevComponents.DotNetBar.Controls.RichTextBoxEx.KeepKerningFonts()
        End Sub

        Public Sub New()
            For Each s In {8, 9, 10, 11, 12, 14, 16, 18, 20}
                _size.Items.Add(s)
            Next
            AddHandler _size.SelectedIndexChanged, Sub(s, e) If MyControl IsNot Nothing AndAlso _size.SelectedItem IsNot Nothing Then Apply(Function(f) New Font(f.FontFamily, CSng(_size.SelectedItem), f.Style))
            AddButton("B", Sub() Apply(Function(f) New Font(f, f.Style Xor FontStyle.Bold)))
            AddButton("U", Sub() Apply(Function(f) New Font(f, f.Style Xor FontStyle.Underline)))
            AddButton("A", Sub()
                               If MyControl Is Nothing Then Return
                               Using d As New ColorDialog With {.Color = MyControl.SelectionColor}
                                   If d.ShowDialog() = DialogResult.OK Then MyControl.SelectionColor = d.Color
                               End Using
                           End Sub)
            Controls.Add(_bar)
            Controls.Add(_size)
            Size = New Size(180, 24)
        End Sub

        ''' <summary>The rich text box whose selection the bar formats.</summary>
        Public Property MyControl As RichTextBox

        Private Sub AddButton(text As String, action As Action)
            Dim b As New Button With {.Text = text, .Width = 24, .Height = 22, .Margin = New Padding(1)}
            AddHandler b.Click, Sub(s, e) action()
            _bar.Controls.Add(b)
        End Sub

        Private Sub Apply(change As Func(Of Font, Font))
            If MyControl Is Nothing Then Return
            MyControl.SelectionFont = change(If(DevComponents.DotNetBar.Controls.RichTextBoxEx.SelectedFont(MyControl), MyControl.Font))
            MyControl.Focus()
        End Sub

        ''' <summary>Gives the selection the box's own font and colour again.</summary>
        Public Sub Reset()
            If MyControl Is Nothing Then Return
            MyControl.SelectionFont = MyControl.Font
            MyControl.SelectionColor = MyControl.ForeColor
        End Sub
    End Class
End Namespace
