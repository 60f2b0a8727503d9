' Stand-in for DevExpress.XtraEditors.Repository.RepositoryItemColorEdit: marks a bar item whose value is a
' colour the user picks.
Namespace DevExpress.XtraEditors.Repository
    Public Class RepositoryItemColorEdit
        Inherits RepositoryItemButtonEdit
    End Class
End Namespace
