' Stand-in for DevExpress.XtraEditors.LabelControl: a Label with the DevExpress appearance and image settings.
Namespace DevExpress.XtraEditors
    Public Class LabelControl
        Inherits Label

        Private alignToText As ImageAlignToText

        Public Sub New()
            Appearance = New DevExpress.Utils.AppearanceObject(Me)
            ImageOptions = New ImageOptions(Me)
        End Sub

        Public ReadOnly Property Appearance As DevExpress.Utils.AppearanceObject
        Public ReadOnly Property ImageOptions As ImageOptions

        Public Property ImageAlignToText As ImageAlignToText
            Get
                Return alignToText
            End Get
            Set(value As ImageAlignToText)
                alignToText = value
                ' Top and Bottom values change nothing here; the library puts the image above or
                ' below the text.
                Select Case value
                    Case ImageAlignToText.LeftTop, ImageAlignToText.LeftCenter, ImageAlignToText.LeftBottom
                        ImageAlign = ContentAlignment.MiddleLeft : TextAlign = ContentAlignment.MiddleRight
                    Case ImageAlignToText.RightTop, ImageAlignToText.RightCenter, ImageAlignToText.RightBottom
                        ImageAlign = ContentAlignment.MiddleRight : TextAlign = ContentAlignment.MiddleLeft
                End Select
            End Set
        End Property
    End Class
End Namespace
