' Stand-in for DevExpress.Utils.TextOptions: the horizontal alignment of an editor's text.
Namespace DevExpress.Utils
    Public Class TextOptions
        Private ReadOnly owner As AppearanceObject
        Private h As HorzAlignment

        Friend Sub New(owner As AppearanceObject)
            Me.owner = owner
        End Sub

        Public Property HAlignment As HorzAlignment
            Get
                Return h
            End Get
            Set(value As HorzAlignment)
                h = value
                ' Applied even when Options.UseTextOptions is false, unlike DevExpress.
                owner.ApplyAlignment(value)
            End Set
        End Property
    End Class
End Namespace
