' The designer-generated half of a form that declares three spread grids, each with its own sheet,
' along with labels, buttons, panels and a context menu, plus two public fields that hold a
' calendar form reference and a record.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCalendarList
    Inherits DevComponents.DotNetBar.OfficeForm

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the component container throws.
        Try
            ' Components are released only on an explicit Dispose (disposing True) and only if the
            ' designer created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each FpSpread is followed by the SheetView that is its own Sheet1.
    ''' </summary>
    Friend WithEvents spr_Previous As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr_Previous_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents spr_Now As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr_Now_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents spr_Next As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr_Next_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ContextMenuBar1 As DevComponents.DotNetBar.ContextMenuBar
    Friend WithEvents pop_Menu As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents lbl_Previous As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents lbl_Next As DevComponents.DotNetBar.LabelX
    Friend WithEvents btn_Previous As DevComponents.DotNetBar.ButtonX
    Friend WithEvents lbl_NowYM As DevComponents.DotNetBar.LabelX
    Friend WithEvents btn_Next As DevComponents.DotNetBar.ButtonX
    Friend WithEvents lbl_PreviousYM As DevComponents.DotNetBar.LabelX
    Friend WithEvents lbl_NextYM As DevComponents.DotNetBar.LabelX
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents PanelEx2 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents 예약등록 As DevComponents.DotNetBar.ButtonItem

    ''' <summary>
    ''' This field has no initializer, so it stays Nothing until some caller assigns a frmCalendar.
    ''' </summary>
    Public Private_Main As frmCalendar  ' Main OBJECT (FrmCalendar)
    Public JR As cspCalculateStructure.clsCalculateStructure.jrRecord
End Class
