<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmReading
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

    Friend WithEvents PanelEx2 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents CymdDatePicker As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents btn_Save As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_Exit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_Delete As DevComponents.DotNetBar.ButtonX
    Friend WithEvents tdb_RTime As DevComponents.DotNetBar.Controls.MaskedTextBoxAdv
    Friend WithEvents JrymdLabel As DevComponents.DotNetBar.LabelX
    Friend WithEvents lab_Bscode As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents lab_SexAge As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents YuhyungLabel As DevComponents.DotNetBar.LabelX
    Friend WithEvents lab_Chart As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents lab_Suname As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents dtp_Rymd As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents PanelEx3 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents PanelEx4 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents Bar1 As DevComponents.DotNetBar.Bar
    Friend WithEvents LabelItem1 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents mnuRightClick As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuCancel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmbPandokJinchal As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents tab_main As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel1 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents tab_Reading0 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel2 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents PanelEx5 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents PanelEx6 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents lblYsMyung As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents btn_sCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_sDelet As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_sOK As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_sSoSave As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_sSoResult As DevComponents.DotNetBar.ButtonX
    Friend WithEvents tab_Reading1 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents sprReading As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprReading_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprHis As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprHis_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents ctmsReading As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 판독취소 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnPrint As DevComponents.DotNetBar.ButtonX

    Public mUsrR As cspVarSetup.clsVarSetup.userRecord

    Public xrayR As XrayRecord

    Private rtfText As DevComponents.DotNetBar.Controls.RichTextBoxEx
End Class
