' Stand-in for DevExpress.XtraEditors.XtraForm: a Form with the skin, appearance and icon settings the
' Designer parts set.
Namespace DevExpress.XtraEditors
    Public Class XtraForm
        Inherits Form

        Public Sub New()
            Appearance = New DevExpress.Utils.AppearanceObject(Me)
            IconOptions = New FormIconOptions(Me)
        End Sub

        Public ReadOnly Property Appearance As DevExpress.Utils.AppearanceObject
        Public ReadOnly Property LookAndFeel As New DevExpress.LookAndFeel.UserLookAndFeel
        Public ReadOnly Property IconOptions As FormIconOptions
    End Class
End Namespace
