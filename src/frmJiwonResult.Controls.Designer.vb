Partial Class frmJiwonResult
    Inherits DevComponents.DotNetBar.OfficeForm

    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents opt_Col As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents opt_Row As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_His As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents lab_Chart As DevComponents.DotNetBar.LabelX
    Friend WithEvents btn_mSearch As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_mExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_mExcel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_mPrint As DevComponents.DotNetBar.ButtonX
    Friend WithEvents PanelEx2 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents SuperTabControlPanel1 As DevComponents.DotNetBar.SuperTabControlPanel

    Friend WithEvents PanelEx3 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents com_LabCode As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents com_Labs As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents GroupPanel2 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents opt_Day As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents opt_List As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents dt_Geymd As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents ReportStartDate As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents LabelX9 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents SuperTabControlPanel2 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents SuperTabControlPanel3 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents SuperTabControlPanel4 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents spr_GamsaResult As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr_GamsaResult_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents PanelEx4 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents com_Part As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents BangsaEndDate As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents dt_BSymd As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents LabelX12 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX13 As DevComponents.DotNetBar.LabelX
    Friend WithEvents spr_BangsaResult As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr_BangsaResult_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents spr_PanDokResult As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr_PanDokResult_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents spr_BloodResult As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr_BloodResult_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btn_Pacs As DevComponents.DotNetBar.ButtonX

    Friend WithEvents btn_PanDokSend As DevComponents.DotNetBar.ButtonX
    Friend WithEvents pnl_PandoxReading As DevComponents.DotNetBar.PanelEx
    Friend WithEvents btn_ReadingSave As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_ReadingSeek As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_ReadingCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_ReadingSearch As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txt_Reading As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents spr_Reading As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr_Reading_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ContextMenuBar1 As DevComponents.DotNetBar.ContextMenuBar
End Class
