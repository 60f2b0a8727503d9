' Stand-in for DevExpress.XtraEditors.Repository.RepositoryItemTextEdit: the settings of a text editor.
Imports DevExpress.XtraEditors.Controls

Namespace DevExpress.XtraEditors.Repository
    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem

        Private ro As Boolean

        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(owner As Control)
            MyBase.New(owner)
        End Sub

        Public Property NullText As String = ""
        Public Property NullValuePrompt As String = ""
        Public Property EditValueChangedDelay As Integer
        Public Property EditValueChangedFiringMode As EditValueChangedFiringMode
        Public ReadOnly Property MaskSettings As New MaskProperties

        Public Property [ReadOnly] As Boolean
            Get
                Return ro
            End Get
            Set(value As Boolean)
                ro = value
                If TypeOf Owner Is TextBoxBase Then DirectCast(Owner, TextBoxBase).ReadOnly = value
                ' These controls get disabled, greyed and unfocusable; read-only DevExpress
                ' editors stay enabled and focusable.
                If TypeOf Owner Is ComboBox OrElse TypeOf Owner Is DateTimePicker OrElse TypeOf Owner Is NumericUpDown Then Owner.Enabled = Not value
            End Set
        End Property
    End Class
End Namespace
