' Stand-in for DevExpress.XtraEditors.DateEdit: a DateTimePicker whose EditValue and DateTime are its date;
' the display format set in Properties is the picker's custom format.
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors
    Public Class DateEdit
        Inherits DateTimePicker

        Public Event EditValueChanged As EventHandler

        Public Sub New()
            Format = DateTimePickerFormat.Short
            Properties = New RepositoryItemDateEdit(Me)
        End Sub

        Public ReadOnly Property Properties As RepositoryItemDateEdit
        Public Property MenuManager As Object

        Public Property DateTime As Date
            Get
                Return Value
            End Get
            Set(v As Date)
                Value = Clamp(v)
            End Set
        End Property

        Public Property EditValue As Object
            Get
                Return Value
            End Get
            Set(v As Object)
                If v Is Nothing OrElse IsDBNull(v) Then Return ' the picker always shows a date
                Value = Clamp(CDate(v))
            End Set
        End Property

        Private Function Clamp(d As Date) As Date
            If d < MinDate Then Return MinDate
            If d > MaxDate Then Return MaxDate
            Return d
        End Function

        Protected Overrides Sub OnValueChanged(eventargs As EventArgs)
            MyBase.OnValueChanged(eventargs)
            RaiseEvent EditValueChanged(Me, eventargs)
        End Sub
    End Class
End Namespace
