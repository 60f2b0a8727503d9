' Stand-in for DevExpress.Utils.AppearanceObject: colours and font of a control part. What is set is kept,
' and the colours and font are put on the owning control at once so the user sees them.
Namespace DevExpress.Utils
    Public Class AppearanceObject
        Private ReadOnly owner As Control
        Private back, fore As Color
        Private fnt As Font

        Public Sub New()
        End Sub

        Public Sub New(owner As Control)
            Me.owner = owner
        End Sub

        Public ReadOnly Property Options As New AppearanceOptions
        Public ReadOnly Property TextOptions As TextOptions = New TextOptions(Me)
        Public Property BackColor2 As Color
        Public Property BorderColor As Color

        Public Property BackColor As Color
            Get
                Return back
            End Get
            Set(value As Color)
                back = value
                If owner IsNot Nothing AndAlso Not value.IsEmpty Then
                    Try
                        owner.BackColor = value
                    Catch ex As ArgumentException ' a control that takes no transparent colour keeps its own
                    End Try
                End If
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return fore
            End Get
            Set(value As Color)
                fore = value
                If owner IsNot Nothing AndAlso Not value.IsEmpty Then owner.ForeColor = value
            End Set
        End Property

        Public Property Font As Font
            Get
                Return If(fnt, If(owner IsNot Nothing, owner.Font, Control.DefaultFont))
            End Get
            Set(value As Font)
                fnt = value
                If owner IsNot Nothing AndAlso value IsNot Nothing Then owner.Font = value
            End Set
        End Property

        Friend Sub ApplyAlignment(h As HorzAlignment)
            Dim al = If(h = HorzAlignment.Center, HorizontalAlignment.Center, If(h = HorzAlignment.Far, HorizontalAlignment.Right, HorizontalAlignment.Left))
            If TypeOf owner Is TextBox Then DirectCast(owner, TextBox).TextAlign = al
        End Sub
    End Class
End Namespace
