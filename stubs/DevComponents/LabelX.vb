' Stand-in for DevComponents.DotNetBar.LabelX: a Label with the DotNetBar styling properties.
Namespace DevComponents.DotNetBar
    Public Class LabelX
        Inherits System.Windows.Forms.Label

        Public ReadOnly Property BackgroundStyle As New ElementStyle

        Public Property TextAlignment As StringAlignment
            Get
                Select Case TextAlign
                    Case ContentAlignment.MiddleCenter : Return StringAlignment.Center
                    Case ContentAlignment.MiddleRight : Return StringAlignment.Far
                    Case Else : Return StringAlignment.Near
                End Select
            End Get
            Set(v As StringAlignment)
                TextAlign = If(v = StringAlignment.Center, ContentAlignment.MiddleCenter,
                               If(v = StringAlignment.Far, ContentAlignment.MiddleRight, ContentAlignment.MiddleLeft))
            End Set
        End Property
    End Class
End Namespace
