Partial Class frmCalendar
    Inherits System.Windows.Forms.Form

    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents CalendarSpread As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr_Cal_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btn_toDay As DevComponents.DotNetBar.ButtonX
    Public WithEvents opt_We As DevComponents.DotNetBar.Controls.CheckBoxX
    Public WithEvents opt_Ib As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents ContextMenuBar1 As DevComponents.DotNetBar.ContextMenuBar
    Friend WithEvents ButtonItem1 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btn_CalList As DevComponents.DotNetBar.ButtonItem
    Public WithEvents DateSelector As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents btn_DayDelete As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnChojae1 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnChojae2 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnChojae3 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnChojae4 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnChojae5 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnChojae6 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnChojae7 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnChojae8 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnChojae9 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnChojaeA As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents SwBtn_Hanbang As DevComponents.DotNetBar.Controls.SwitchButton
    Friend WithEvents PulverizeButton As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents pulvButton0 As DevComponents.DotNetBar.ButtonItem
    Public WithEvents opt_er As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents btn감염X As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btn감염X취소 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnChojaeB As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btn_ChojaeG1 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btn_ChojaeG2 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btn_ChojaeG3 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btn_ChojaeG4 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btn_ChojaeG5 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btn_ChojaeG6 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btn_ChojaeG7 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btn_ChojaeG8 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btn_ChojaeG9 As DevComponents.DotNetBar.ButtonItem
End Class
