' Stand-in for DevExpress.LookAndFeel.UserLookAndFeel: the skin settings of a control, kept as set.
Namespace DevExpress.LookAndFeel
    Public Class UserLookAndFeel
        Public Property SkinName As String = ""
        Public Property UseDefaultLookAndFeel As Boolean = True
    End Class
End Namespace
