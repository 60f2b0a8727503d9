' Stand-in for DevExpress.XtraEditors.ProgressBarControl: a ProgressBar whose Position and EditValue are its value.
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors
    Public Class ProgressBarControl
        Inherits ProgressBar

        Public Sub New()
            Properties = New RepositoryItemProgressBar(Me)
        End Sub

        Public ReadOnly Property Properties As RepositoryItemProgressBar

        Public Property Position As Integer
            Get
                Return Value
            End Get
            Set(v As Integer)
                Value = Math.Min(Maximum, Math.Max(Minimum, v))
            End Set
        End Property

        Public Property EditValue As Object
            Get
                Return Value
            End Get
            Set(v As Object)
                Position = If(v Is Nothing OrElse IsDBNull(v), 0, CInt(v))
            End Set
        End Property
    End Class
End Namespace
