' Stand-in for the DevComponents.Editors.DateTimeAdv enumerations that the screens set.
Namespace DevComponents.Editors.DateTimeAdv
    Public Enum eDateTimeSelectorVisibility
        [Default]
        Hidden
        Visible
    End Enum
End Namespace
