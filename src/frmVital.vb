' Declares the designer half of a user control and the private state beside it. It holds
' WithEvents references to a tab strip, panels, a chart, fourteen series check boxes, date inputs,
' spreadsheet sheets and a cell context menu, so Handles clauses can bind to their events. Dispose
' releases the designer component container before the base control. Five private fields carry a
' user record, an admission record, a name string and two signing values.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVital
    Inherits System.Windows.Forms.UserControl

    'UserControl은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is released only on the explicit disposing path, not from a finalizer.
            ' It is also skipped when it is Nothing, which is the case if no component was ever
            ' added to it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base UserControl is disposed even if releasing the
            ' container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents tab_main As DevComponents.DotNetBar.SuperTabStrip
    Friend WithEvents SuperTabItem3 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabItem4 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents pnl_Data As DevComponents.DotNetBar.PanelEx
    Friend WithEvents PanelEx3 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents pnl_Graph As DevComponents.DotNetBar.PanelEx
    ''' <summary>
    ''' A single chart control, so the fourteen check boxes and both date inputs share it.
    ''' </summary>
    Friend WithEvents chtVital As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents pnlGraph_Top As DevComponents.DotNetBar.PanelEx
    Friend WithEvents btnPrint As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnChtSearch As DevComponents.DotNetBar.ButtonX
    ''' <summary>
    ''' The boxes are numbered 13 down to 0, one field each, and no array groups them, so code
    ''' touching all of them must name each field.
    ''' </summary>
    Friend WithEvents SeriesCheck13 As System.Windows.Forms.CheckBox
    Friend WithEvents SeriesCheck12 As System.Windows.Forms.CheckBox
    Friend WithEvents SeriesCheck11 As System.Windows.Forms.CheckBox
    Friend WithEvents SeriesCheck10 As System.Windows.Forms.CheckBox
    Friend WithEvents SeriesCheck9 As System.Windows.Forms.CheckBox
    Friend WithEvents SeriesCheck8 As System.Windows.Forms.CheckBox
    Friend WithEvents SeriesCheck7 As System.Windows.Forms.CheckBox
    Friend WithEvents SeriesCheck6 As System.Windows.Forms.CheckBox
    Friend WithEvents SeriesCheck5 As System.Windows.Forms.CheckBox
    Friend WithEvents SeriesCheck4 As System.Windows.Forms.CheckBox
    Friend WithEvents SeriesCheck3 As System.Windows.Forms.CheckBox
    Friend WithEvents SeriesCheck2 As System.Windows.Forms.CheckBox
    Friend WithEvents SeriesCheck1 As System.Windows.Forms.CheckBox
    Friend WithEvents SeriesCheck0 As System.Windows.Forms.CheckBox
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents EndDateInput As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents dtiSymd As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents HistoryPanel As System.Windows.Forms.Panel
    Friend WithEvents sprVitalHis_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents lblHistory As DevComponents.DotNetBar.LabelX
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents pnlNow As System.Windows.Forms.Panel
    Friend WithEvents sprVital As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprVital_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents lblDay As DevComponents.DotNetBar.LabelX
    ''' <summary>
    ''' The menu items 삭제 through 열위치변경 are declared as separate fields, and two separators divide
    ''' them into groups.
    ''' </summary>
    Friend WithEvents CellContextMenu As ContextMenuStrip
    Friend WithEvents 삭제 As ToolStripMenuItem
    Friend WithEvents 줄삭제 As ToolStripMenuItem
    Friend WithEvents btnCancel As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents 클립보드복사 As ToolStripMenuItem
    Friend WithEvents 간호기록으로저장 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents 열위치변경 As ToolStripMenuItem
    Friend WithEvents pnlTop As Panel
    Friend WithEvents dtiFixHm As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents Label1 As Label
    Friend WithEvents btnChkSave As DevComponents.DotNetBar.ButtonX

    ''' <summary>
    ''' These fields are not WithEvents, so no Handles clause can attach to them. The two
    ''' structure-typed fields start as default values until assigned.
    ''' </summary>
    Private _currentUser As cspVarSetup.clsVarSetup.userRecord
    Private _admission As modEMRWardRecord.GanhoRec
    Private PGName As String
    ''' <summary>
    ''' An Integer that reads 0 until set, while the String beside it reads Nothing.
    ''' </summary>
    Private EMRSign As Integer
    Private EMRSignAuto As String

End Class
