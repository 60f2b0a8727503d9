' Stand-in for FarPoint.Win.Spread.PrintInfo: how a sheet is printed (header text, margins, orientation, what is shown, fitting).
Namespace FarPoint.Win.Spread
    Public Class PrintInfo
        Public Property Header As String = ""
        Public Property Footer As String = ""
        Public Property HeaderHeight As Integer
        Public Property FooterHeight As Integer
        Public Property JobName As String = ""
        Public Property Margin As New PrintMargin
        Public Property Orientation As PrintOrientation
        Public Property PrintType As PrintType
        Public Property PageStart As Integer
        Public Property PageEnd As Integer
        Public Property Centering As Centering
        Public Property ShowBorder As Boolean = True
        Public Property ShowColor As Boolean = True
        Public Property ShowGrid As Boolean = True
        Public Property ShowShadows As Boolean = True
        Public Property ShowRowHeader As PrintHeader
        Public Property ShowColumnHeader As PrintHeader
        Public Property ShowPrintDialog As Boolean
        Public Property Preview As Boolean
        Public Property UseMax As Boolean
        Public Property ZoomFactor As Single = 1
        Public Property UseSmartPrint As Boolean
        Public Property SmartPrintPagesTall As Integer = 1
        Public Property SmartPrintPagesWide As Integer = 1
        Public Property SmartPrintRules As New SmartPrintRulesCollection
        Public Property Printer As String
    End Class
End Namespace
