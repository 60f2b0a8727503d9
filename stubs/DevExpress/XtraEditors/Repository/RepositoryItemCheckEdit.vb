' Stand-in for DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit: the settings of a check editor;
' the caption is the owning check box's text.
Namespace DevExpress.XtraEditors.Repository
    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem

        Public Sub New(owner As CheckBox)
            MyBase.New(owner)
        End Sub

        ''' <summary>
        ''' Only kept here; unlike DevExpress, check boxes that share an index don't form a radio
        ''' group.
        ''' </summary>
        Public Property RadioGroupIndex As Integer = -1
        Public ReadOnly Property CheckBoxOptions As New CheckBoxOptions

        Public Property Caption As String
            Get
                Return Owner.Text
            End Get
            Set(value As String)
                Owner.Text = value
            End Set
        End Property

        Public Property AutoWidth As Boolean
            Get
                Return Owner.AutoSize
            End Get
            Set(value As Boolean)
                Owner.AutoSize = value
            End Set
        End Property
    End Class
End Namespace
