' A user control that holds a vitals spreadsheet, a start and end date pair, a print checkbox and
' a context menu with a delete item, plus public date fields and a main-object reference for other
' code to set. The constructor builds the controls through InitializeComponent, and Dispose
' releases the component container before the base control cleans up.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class TprVitalsForm
    Inherits System.Windows.Forms.UserControl

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents VitalSpread As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr_Tpr_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents Pnl_Top As DevComponents.DotNetBar.PanelEx
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents PeriodEndInput As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents PeriodStartInput As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents chk_PrintYn As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 해당날짜기록삭제ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Nothing here assigns NowDay, StartDay or EndDay, so each starts as the default Date
    ''' (midnight, January 1, year 1) until a caller sets it.
    ''' </summary>
    Public NowDay As Date
    Public StartDay As Date
    Public EndDay As Date
    Public Public_Main As Object '메인 객체를  정의
    Private selectedColumn As Integer
    Private isKeyDownPressed As Boolean

    ''' <summary>
    ''' The WithEvents control fields are Nothing until they are assigned, so any member that
    ''' touches them needs this constructor to have run first.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'UserControl은(는) Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Cleanup is skipped when disposing is False, as on the finalizer path, or when no
            ' component container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Because this sits in Finally, the base control is disposed even if releasing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
