' Stand-in for DevExpress.XtraEditors.Repository.RepositoryItem: the settings object behind an editor
' (its Properties). Settings that show are put on the owning control; the rest are kept as set.
Imports DevExpress.Utils

Namespace DevExpress.XtraEditors.Repository
    Public Class RepositoryItem
        Inherits System.ComponentModel.Component
        Implements System.ComponentModel.ISupportInitialize

        Protected ReadOnly Owner As Control

        Public Sub New()
            Me.New(Nothing)
        End Sub

        Public Sub New(owner As Control)
            Me.Owner = owner
            Appearance = New AppearanceObject(owner)
        End Sub

        Public Property Name As String = ""
        Public Property AutoHeight As Boolean = True
        Public ReadOnly Property Appearance As AppearanceObject
        Public ReadOnly Property LookAndFeel As New DevExpress.LookAndFeel.UserLookAndFeel

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
