' Stand-in for DevExpress.XtraEditors.XtraUserControl: a UserControl with the skin and appearance settings.
Namespace DevExpress.XtraEditors
    Public Class XtraUserControl
        Inherits UserControl

        Public Sub New()
            Appearance = New DevExpress.Utils.AppearanceObject(Me)
        End Sub

        Public ReadOnly Property Appearance As DevExpress.Utils.AppearanceObject
        Public ReadOnly Property LookAndFeel As New DevExpress.LookAndFeel.UserLookAndFeel
    End Class
End Namespace
