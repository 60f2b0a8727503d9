' Declares the designer half of a partial user control: a Dispose override that releases the
' designer's component container, the WithEvents control fields the designer wires up, and state
' fields shared with the rest of the partial class.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmNurseRecords
    Inherits System.Windows.Forms.UserControl

    'UserControl은 구성 요소 목록을 정리하는 Dispose를 재정의합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes the base Dispose run even if releasing the components throws.
        Try
            ' Components are released only on explicit disposal (disposing True). The Nothing
            ' check covers a control whose designer created no components.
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
    ''' WithEvents lets Handles clauses in the rest of the class attach to these controls' events.
    ''' </summary>
    Friend WithEvents 선택시간삭제 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 선택일삭제 As ToolStripMenuItem
    Friend WithEvents btnSave1Next As DevComponents.DotNetBar.ButtonX
    Friend WithEvents dtiFixHm As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents lblFixTime As Label
    Friend WithEvents 선택반복 As ToolStripMenuItem
    Friend WithEvents chkFix As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents pnlTop As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents cmbWriter As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents btnIbHistory As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ctms2 As ContextMenuStrip
    Friend WithEvents 선택반복2 As ToolStripMenuItem
    Friend WithEvents tabiHistory As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents sprHisYmd1 As FarPoint.Win.Spread.FpSpread
    Friend WithEvents mtxtPastYmd As MaskedTextBox

    ''' <summary>
    ''' Public fields can be read and replaced by any caller outside the control.
    ''' </summary>
    Public spread0 As FarPoint.Win.Spread.SheetView

    Public ImportantChk As Boolean
    Public Event PanelClicked As PanelClickedEventHandler

    Private CurrentRecord As GanhoRecord
    Private CurrentUser As cspVarSetup.clsVarSetup.userRecord

    Private nShiftObject As Object
    Private StopLoading As Boolean

    Private FormLoadChk As Boolean

    Private EMRSIGN As Integer
    Private EMRSignFile As String
    Private EMRSignAuto As String

    Public OptionIndex As Integer                           '//경구 비교, 기타일때
    Public Public_Main As Object                            '//커스텀

    Private isOnlyHistory As Boolean

    Private frmJdIb As JdIbForm

End Class
