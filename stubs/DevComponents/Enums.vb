' Stand-in for the DevComponents.DotNetBar enumerations that the screens set.
Namespace DevComponents.DotNetBar
    Public Enum eCornerType
        [Default]
        Square
        Rounded
        Diagonal
        Inherit
    End Enum

    Public Enum eStyleTextAlignment
        Near
        Center
        Far
    End Enum

    Public Enum eDotNetBarStyle
        OfficeXP
        Office2003
        VS2005
        Office2007
        StyleManagerControlled
        Metro
        Windows7
        Office2010
    End Enum
End Namespace
