' Designer half of a DevExpress/DotNetBar Office-style form: it declares the table-layout panels,
' splitters, buttons, popup menu and bar manager that make up the window, plus the fields holding
' the records and settings it works with. Disposal releases the designer component container
' before the base form is torn down.
Imports cspModCommon
Imports cspModCommon.CommonFunction
Imports DevComponents.DotNetBar
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Menu
Imports cspControls
Imports FarPoint.Win.Spread

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmFirstChart_

    Inherits DevComponents.DotNetBar.OfficeForm

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base form is always disposed, even if disposing the component
        ' container throws.
        Try
            ' The container is Nothing when the designer created no components, and it is skipped
            ' on finalizer calls, where disposing is False.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base class disposes the child controls and releases the window handle.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents TableLayoutPanel8 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Splitter7 As System.Windows.Forms.Splitter
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Splitter3 As System.Windows.Forms.Splitter
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Splitter5 As System.Windows.Forms.Splitter
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Splitter6 As System.Windows.Forms.Splitter
    Friend WithEvents TableLayoutPanel7 As System.Windows.Forms.TableLayoutPanel
    ''' <summary>
    ''' WithEvents lets Handles clauses in the form's other partial code bind to these controls'
    ''' events.
    ''' </summary>
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnExit As DevExpress.XtraEditors.DropDownButton
    Friend WithEvents pop화면저장 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents bBtn화면저장 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents bBtn화면초기화 As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' The four dock controls are the edge surfaces this bar manager docks bars into.
    ''' </summary>
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents 경과기록으로전송 As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' None of these fields has an initializer, so the strings start as Nothing and ByEntryOpen as
    ''' False until other code in the assembly assigns them.
    ''' </summary>
    Friend CalculationRecord As cspCalculateStructure.clsCalculateStructure.jrRecord
    Friend UserRecord As cspVarSetup.clsVarSetup.userRecord
    Friend PGName As String
    Friend EMRSignAuto As String
    Friend ByEntryOpen As Boolean
    ''' <summary>
    ''' Private, so only this class's own code can read or replace the record.
    ''' </summary>
    Private _firstChartRecord As fcRecord

    Private Code As String
    Private CodeText As String
End Class
