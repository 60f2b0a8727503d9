Imports cspModCommon.clsCommData
Imports Enities = cspModels.DR.Entities
Imports FarPoint.Win.Spread
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmHistorys
    Inherits System.Windows.Forms.UserControl

    'UserControl은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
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

    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents cmbHistory As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents cmbHCode As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents cmbJinchal As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents cmbHisYmd As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents ctmsRepeat As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Repeat1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Repeat2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Repeat3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Repeat4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Repeat5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Repeat6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctmsColor As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 주요증상지정 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 현진료실색지정 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 색지정 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctmsMulti As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 전체추가 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 묶음추가 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 약수가추가 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 상병추가 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 참고사항추가 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 증상추가 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanelEx2 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents btnStrip6 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnStrip5 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnStrip4 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnStrip3 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnStrip2 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnStrip1 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnStrip0 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents sprHistory As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprHistory_ALL As FarPoint.Win.Spread.SheetView
    Friend WithEvents 의약품정보조회 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtMyung As cspControls.LabeldTextBox

    Public Public_Main As Object
    Friend Const code_capture As String = "Capture"
    Friend Const code_tablet_pc As String = "T_TabletPc"
    Friend Const code_screen_shot As String = "Z_ScreenShot"
    Dim _mUsrR As cspVarSetup.clsVarSetup.userRecord
    Dim _JR As cspCalculateStructure.clsCalculateStructure.jrRecord

    Dim _hanbang As Boolean
End Class
