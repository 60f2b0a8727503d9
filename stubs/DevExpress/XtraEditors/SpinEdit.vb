' Stand-in for DevExpress.XtraEditors.SpinEdit: a NumericUpDown whose EditValue is its value.
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors
    Public Class SpinEdit
        Inherits NumericUpDown

        Public Event EditValueChanged As EventHandler

        Public Sub New()
            Properties = New RepositoryItemSpinEdit(Me)
        End Sub

        Public ReadOnly Property Properties As RepositoryItemSpinEdit
        Public Property MenuManager As Object

        Public Property EditValue As Object
            Get
                Return Value
            End Get
            Set(v As Object)
                ' Nothing or DBNull becomes 0 here and reads back as 0; DevExpress keeps the null.
                Dim d As Decimal = If(v Is Nothing OrElse IsDBNull(v), 0D, CDec(v))
                Value = Math.Min(Maximum, Math.Max(Minimum, d))
            End Set
        End Property

        Protected Overrides Sub OnValueChanged(e As EventArgs)
            MyBase.OnValueChanged(e)
            RaiseEvent EditValueChanged(Me, e)
        End Sub
    End Class
End Namespace
