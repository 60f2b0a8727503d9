' Stand-in for DevExpress.XtraTreeList.Columns.TreeListColumn: one field of the bound rows; hiding it takes
' its value out of the node text.
Namespace DevExpress.XtraTreeList.Columns
    Public Class TreeListColumn
        Private ReadOnly owner As TreeList
        Private shown As Boolean = True

        Friend Sub New(owner As TreeList, fieldName As String)
            Me.owner = owner
            Me.FieldName = fieldName
            Caption = fieldName
        End Sub

        Public ReadOnly Property FieldName As String
        Public Property Caption As String

        Public Property Visible As Boolean
            Get
                Return shown
            End Get
            Set(value As Boolean)
                shown = value
                owner.RefreshNodeTexts()
            End Set
        End Property
    End Class
End Namespace
