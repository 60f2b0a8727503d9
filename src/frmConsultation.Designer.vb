Imports FarPoint.Win.Spread
Imports System.Drawing.Printing
Imports FarPoint.Win
Imports System.Drawing
Imports cspModCommon.clsModCommon

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmConsultation
    Inherits DevComponents.DotNetBar.OfficeForm

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    'Form Designer에서 수정 가능함
    Friend WithEvents btn_mChamAdd As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_mAdd As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_mExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents PanelEx7 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents PanelEx6 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents PanelEx8 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents SuperTabItem3 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabItem4 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents PanelEx16 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents PanelEx3 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents PanelEx4 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents lbl_Format As DevComponents.DotNetBar.LabelX
    Friend WithEvents PanelEx5 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents mbarChamgo As DevComponents.DotNetBar.ContextMenuBar
    Friend WithEvents pop_Cham As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btn_ChamDelete As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents pop_Chamgo As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btn_ChamGoDelete As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents sprCode As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprCode_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprCham0 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprCham0_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprChamgo As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprChamgo_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents mTxt_chamgo As AxXtremeSuiteControls.AxFlatEdit
    Friend WithEvents sprCham1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnHisSearch As cspControls.ButtonXP
    Friend WithEvents EndDateInput As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents dtiSymd As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Private isReIbwon As Boolean
    Friend WithEvents ReInCheckBox As DevExpress.XtraEditors.CheckEdit
    Public ParentLocation As Point
    Friend WithEvents bBtn재입원등록 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents bBtn재입원취소 As DevComponents.DotNetBar.ButtonItem

End Class
