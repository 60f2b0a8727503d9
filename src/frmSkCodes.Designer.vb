<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSkCodes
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

    Friend WithEvents ctms As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 줄지우기 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 모두지우기 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 주상병으로이동 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 면허변경Sep As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 면허변경 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tabiSk As DevComponents.DotNetBar.TabItem
    Friend WithEvents tabiKicho As DevComponents.DotNetBar.TabItem
    Friend WithEvents tabiNmsg As DevComponents.DotNetBar.TabItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents sprCBSk_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprCBSk_Sheet2 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprCBSk_Sheet3 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 위로이동 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 아래로이동 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctmsResult As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 과목수정 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 결과수정 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 상해외인수정 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmi감염병질환정보조회 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 재입원Sep As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 재입원등록 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 재입원등록취소 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctmsTest As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmi참고사항등록 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 열위치변경ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Public Public_Main As Object
End Class
