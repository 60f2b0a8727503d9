' Stand-in for the OptionsView, OptionsBehavior and Appearance groups of a DevExpress TreeList, kept as set.
Namespace DevExpress.XtraTreeList
    Public Class TreeListOptionsView
        Public Property ShowColumns As Boolean = True
        Public Property ShowIndicator As Boolean = True
    End Class

    Public Class TreeListOptionsBehavior
        Public Property Editable As Boolean = True
    End Class

    Public Class TreeListAppearanceCollection
        Public ReadOnly Property FocusedCell As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property FocusedRow As New DevExpress.Utils.AppearanceObject
    End Class
End Namespace
