' Stand-in for DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit: the settings of a number spinner,
' put on the owning NumericUpDown.
Namespace DevExpress.XtraEditors.Repository
    Public Class RepositoryItemSpinEdit
        Inherits RepositoryItemButtonEdit

        Private isFloat As Boolean = True

        Public Sub New(owner As NumericUpDown)
            MyBase.New(owner)
        End Sub

        Private ReadOnly Property Spin As NumericUpDown
            Get
                Return DirectCast(Owner, NumericUpDown)
            End Get
        End Property

        Public Property IsFloatValue As Boolean
            Get
                Return isFloat
            End Get
            Set(value As Boolean)
                isFloat = value
                Spin.DecimalPlaces = If(value, 2, 0)
            End Set
        End Property

        Public Property MaxValue As Decimal
            Get
                Return Spin.Maximum
            End Get
            Set(value As Decimal)
                ' A 0 lifts only the upper limit here; DevExpress drops both limits when MinValue
                ' and MaxValue are both 0.
                Spin.Maximum = If(value = 0, Decimal.MaxValue, value)
            End Set
        End Property

        Public Property MinValue As Decimal
            Get
                Return Spin.Minimum
            End Get
            Set(value As Decimal)
                Spin.Minimum = value
            End Set
        End Property
    End Class
End Namespace
