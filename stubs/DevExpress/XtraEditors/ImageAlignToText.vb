' Stand-in for DevExpress.XtraEditors.ImageAlignToText: where a label's image sits beside its text.
Namespace DevExpress.XtraEditors
    Public Enum ImageAlignToText
        None = 0
        LeftTop = 1
        LeftCenter = 2
        LeftBottom = 3
        RightTop = 4
        RightCenter = 5
        RightBottom = 6
        TopLeft = 7
        TopCenter = 8
        TopRight = 9
        BottomLeft = 10
        BottomCenter = 11
        BottomRight = 12
    End Enum
End Namespace
