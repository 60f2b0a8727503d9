' Designer half of the frmTreatment user control. It declares the control's parts: two date
' inputs, nurse and shift combo boxes, search, data and history buttons, panels and labels, a
' FarPoint spread with two sheet view fields, and two image fields. Dispose releases the
' designer's component container before the base control.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports System.Drawing
Imports DevComponents.DotNetBar
Imports DevComponents.Editors

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTreatment
    Inherits System.Windows.Forms.UserControl

    'UserControl은 구성 요소 목록을 정리하는 Dispose를 재정의합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is released only on an explicit Dispose, not from a finalizer, and
            ' only if the designer created one.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base control is still disposed if releasing the container
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in the partial class bind to these controls' events.
    ''' </summary>
    Friend WithEvents dtiEymd As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents dtiSymd As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents lblSymd As Label
    Friend WithEvents pnlTop As Panel
    Friend WithEvents btnHis As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnData As DevComponents.DotNetBar.ButtonX
    Friend WithEvents lblHis As Panel
    Friend WithEvents TreatmentSpread As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprNsTp_당일내역 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprNsTp_과거력 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnSearch As DevComponents.DotNetBar.ButtonX
    Friend WithEvents lblData As Panel
    Friend WithEvents cmbNurse As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents cmbShift As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents lblNusre As Label
    Friend WithEvents lblShift As Label
    Friend WithEvents pnlSave As Panel


    ''' <summary>
    ''' Dim makes these fields Private, and without WithEvents they raise no handled events; nothing
    ''' here assigns them, so they remain Nothing until set.
    ''' </summary>
    Dim chkGreen0 As Image
    Dim chkGreen1 As Image

End Class
