' Stand-in for DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit: the settings of an editor with buttons.
Imports DevExpress.XtraEditors.Controls

Namespace DevExpress.XtraEditors.Repository
    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit

        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(owner As Control)
            MyBase.New(owner)
        End Sub

        Public ReadOnly Property Buttons As New EditorButtonCollection
        Public Overridable Property TextEditStyle As TextEditStyles
    End Class
End Namespace
