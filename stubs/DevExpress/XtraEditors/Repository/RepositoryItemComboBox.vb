' Stand-in for DevExpress.XtraEditors.Repository.RepositoryItemComboBox: the settings of a combo editor;
' its items are the owning combo's items.
Imports DevExpress.XtraEditors.Controls

Namespace DevExpress.XtraEditors.Repository
    Public Class RepositoryItemComboBox
        Inherits RepositoryItemButtonEdit

        Private style As TextEditStyles
        Private ReadOnly ownItems As ComboBoxItemCollection

        Public Sub New()
            Me.New(New ComboBox)
        End Sub

        Public Sub New(owner As ComboBox)
            MyBase.New(owner)
            ownItems = New ComboBoxItemCollection(owner)
        End Sub

        Public ReadOnly Property Items As ComboBoxItemCollection
            Get
                Return ownItems
            End Get
        End Property

        Public Overrides Property TextEditStyle As TextEditStyles
            Get
                Return style
            End Get
            Set(value As TextEditStyles)
                style = value
                ' Any style but Standard becomes DropDownList, so HideTextEditor still shows the
                ' text part, unlike DevExpress.
                DirectCast(Owner, ComboBox).DropDownStyle = If(value = TextEditStyles.Standard, ComboBoxStyle.DropDown, ComboBoxStyle.DropDownList)
            End Set
        End Property
    End Class
End Namespace
