' Stand-in for DevExpress.XtraEditors.SimpleButton: a Button with the DevExpress appearance, image and skin
' settings.
Namespace DevExpress.XtraEditors
    Public Class SimpleButton
        Inherits Button

        Public Sub New()
            Appearance = New DevExpress.Utils.AppearanceObject(Me)
            ImageOptions = New ImageOptions(Me)
        End Sub

        Public ReadOnly Property Appearance As DevExpress.Utils.AppearanceObject
        Public ReadOnly Property ImageOptions As ImageOptions
        Public ReadOnly Property LookAndFeel As New DevExpress.LookAndFeel.UserLookAndFeel
        Public Property ButtonStyle As DevExpress.XtraEditors.Controls.BorderStyles
    End Class
End Namespace
