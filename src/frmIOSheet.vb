' Declares the designer-made part of a UserControl: an input panel with text boxes, labels and
' Save, Delete and Cancel buttons, two FarPoint Spread grids that each carry one SheetView, and a
' ContextMenuStrip with menu items. Dispose frees the designer's component container before the
' base control is disposed. Two private fields hold a userRecord and a GanhoRec for the control.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports cspModels.cspClassLibrary.Common

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmIOSheet
    Inherits System.Windows.Forms.UserControl

    'UserControl은 구성 요소 목록을 정리하는 Dispose를 재정의합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Dispose still runs if disposing the container
        ' throws.
        Try
            ' The container is freed only on an explicit Dispose call, not when run from the
            ' finalizer, and is skipped when no components were ever created.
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
    ''' WithEvents lets methods with Handles clauses receive these controls' events.
    ''' </summary>
    Friend WithEvents InputPanel As System.Windows.Forms.Panel
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents lblPrevGigan As System.Windows.Forms.Label
    Friend WithEvents btnCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents lblDay As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblHistory As DevComponents.DotNetBar.LabelX
    Friend WithEvents sprIO As FarPoint.Win.Spread.FpSpread
    ''' <summary>
    ''' Rows and cells of the sprIO grid are read and written through this sheet view, not through
    ''' the grid itself.
    ''' </summary>
    Friend WithEvents sprIO_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprIOHistory As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprIOHistory_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ctmsDel As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 줄삭제 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtGigan As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtWater As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtFluid As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnSave As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnDelete As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmsBtn_Etc내용등록 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsBtn_Fulid종류등록 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Diet종류등록ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' This is not a designer control.
    ''' </summary>
    Private _currentUser As cspVarSetup.clsVarSetup.userRecord
    Private WardRecord As modEMRWardRecord.GanhoRec
End Class
