' Stand-in for DevExpress.XtraEditors.GroupControl: a GroupBox whose Text is its caption.
Namespace DevExpress.XtraEditors
    Public Class GroupControl
        Inherits GroupBox
        Implements System.ComponentModel.ISupportInitialize

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            Appearance = New DevExpress.Utils.AppearanceObject(Me)
            AppearanceCaption = New DevExpress.Utils.AppearanceObject(Me)
        End Sub

        Public ReadOnly Property Appearance As DevExpress.Utils.AppearanceObject
        Public ReadOnly Property AppearanceCaption As DevExpress.Utils.AppearanceObject
        ''' <summary>
        ''' It has no owner, so a caption image set here is never drawn, unlike in the library.
        ''' </summary>
        Public ReadOnly Property CaptionImageOptions As New ImageOptions
        Public ReadOnly Property LookAndFeel As New DevExpress.LookAndFeel.UserLookAndFeel

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
