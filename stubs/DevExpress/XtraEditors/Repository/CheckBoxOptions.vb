' Stand-in for the CheckBoxOptions of a DevExpress check editor: the glyph style, kept as set.
Namespace DevExpress.XtraEditors.Repository
    Public Class CheckBoxOptions
        Public Property Style As DevExpress.XtraEditors.Controls.CheckBoxStyle
    End Class
End Namespace
