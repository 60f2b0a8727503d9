' Stand-in for DevExpress.XtraEditors.Repository.RepositoryItemProgressBar: the settings of a progress bar;
' its range is the owning ProgressBar's.
Namespace DevExpress.XtraEditors.Repository
    Public Class RepositoryItemProgressBar
        Inherits RepositoryItem

        Public Sub New(owner As ProgressBar)
            MyBase.New(owner)
        End Sub

        Public Property Maximum As Integer
            Get
                Return DirectCast(Owner, ProgressBar).Maximum
            End Get
            Set(value As Integer)
                DirectCast(Owner, ProgressBar).Maximum = value
            End Set
        End Property

        Public Property Minimum As Integer
            Get
                Return DirectCast(Owner, ProgressBar).Minimum
            End Get
            Set(value As Integer)
                DirectCast(Owner, ProgressBar).Minimum = value
            End Set
        End Property

        ''' <summary>
        ''' Kept but never drawn; DevExpress shows the position as text on the bar.
        ''' </summary>
        Public Property ShowTitle As Boolean
    End Class
End Namespace
