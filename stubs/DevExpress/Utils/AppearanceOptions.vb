' Stand-in for DevExpress.Utils.AppearanceOptions: the Use* flags of an appearance, kept as set.
Namespace DevExpress.Utils
    Public Class AppearanceOptions
        Public Property UseBackColor As Boolean
        Public Property UseForeColor As Boolean
        Public Property UseFont As Boolean
        Public Property UseBorderColor As Boolean
        Public Property UseTextOptions As Boolean
    End Class
End Namespace
