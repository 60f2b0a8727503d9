' Designer-side half of a DevExpress user control: it declares the text boxes, buttons, tab pages,
' check boxes, spin and button editors, and two FarPoint grids the control shows, plus a public
' IPublicMain field for a caller to fill in. The constructor builds the control tree, and Dispose
' releases the component container before handing off to the base control. Every control field is
' WithEvents, so handler methods can attach with Handles clauses, and assigning a new control to a
' field moves those handlers to it.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmHsubOrder
    Inherits DevExpress.XtraEditors.XtraUserControl

    'Windows 폼 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The numbered suffixes are 0, 1, 3, 4 and 9 only, so there are no fields for 2 or 5 through
    ''' 8.
    ''' </summary>
    Friend WithEvents txt_Hyul4 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txt_Hyul1 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txt_Hyul3 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txt_Hyul0 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txt_Hyul9 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btn상병조회 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btn처방으로 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btn초기화 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents grp침술 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents pnl경혈침술 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents pnl기타침술 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents tab As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage3 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl7 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GroupControl6 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents tabp추나 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents chk특수추나 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chk복잡추나80 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chk복잡추나 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chk단순추나 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl8 As DevExpress.XtraEditors.GroupControl
    ''' <summary>
    ''' Each FpSpread comes paired with a SheetView field; the sheet is what holds the rows and
    ''' cells, while the FpSpread is the visible control hosting it.
    ''' </summary>
    Friend WithEvents sprChunaList As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprChunaList_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtChunaTotCnt As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GroupControl9 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtBuhangCode As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sebuhangCount As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents chkBuhang0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents StackPanel4 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents chkBuhang1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents StackPanel3 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents chkBuhang2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkBuhang3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkBuhang4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents btnCodeSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents sprSelectOrder As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSelectOrder_Sheet1 As FarPoint.Win.Spread.SheetView

    ''' <summary>
    ''' Not set in the constructor, so it stays Nothing until outside code assigns it; anything that
    ''' uses it has to run after that assignment.
    ''' </summary>
    Public Public_Main As IPublicMain

    ''' <summary>
    ''' The control fields stay Nothing until InitializeComponent runs here, so nothing may touch
    ''' them before this call finishes.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    'UserControl은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Dispose run even if disposing the container throws.
        Try
            ' disposing is False when called from the finalizer, and then other managed objects
            ' must be left alone; components can also be Nothing when no container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
