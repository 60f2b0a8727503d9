' Stand-in for DevExpress.Utils.Layout.StackPanelLayoutDirection: the way a StackPanel lines up its children.
Namespace DevExpress.Utils.Layout
    Public Enum StackPanelLayoutDirection
        LeftToRight = 0
        RightToLeft = 1
        TopDown = 2
        BottomUp = 3
    End Enum
End Namespace
