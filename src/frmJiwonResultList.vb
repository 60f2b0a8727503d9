' Declares the designer half of a partial form: tabbed FpSpread grids, search, print, Excel and
' exit buttons, two combo boxes, and print and save dialogs. Public fields let other code hand
' values to the form. The constructor builds the controls through InitializeComponent. Dispose
' releases the components container before the base form cleans up.
Imports System.Runtime.InteropServices

Imports FarPoint.Win.Spread

Imports cspCalculateStructure.calStructure
Imports cspModels.Models
Imports cspVarSetup.clsVarSetup

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmJiwonResultList
    Inherits DevComponents.DotNetBar.OfficeForm

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring the controls WithEvents lets methods with Handles clauses in the other half of the
    ''' class receive their events.
    ''' </summary>
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents lab_Chart As DevComponents.DotNetBar.LabelX
    Friend WithEvents btn_mSearch As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_mExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_mPrint As DevComponents.DotNetBar.ButtonX
    Friend WithEvents tab_Main As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel2 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents spr_BangsaResult As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr_BangsaResult_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents SuperTabItem2 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel3 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents spr_PanDokResult As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr_PanDokResult_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents SuperTabItem3 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel1 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents spr_GamsaResult As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr_GamsaResult_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents SuperTabItem1 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel4 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents SuperTabItem4 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents spr_BloodResult As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr_BloodResult_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents cmbByungDong As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents cmbJinchal As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents btn_mExcel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog

    ''' <summary>
    ''' Public_Main has no As clause, so it is typed Object and member calls on it are late bound.
    ''' </summary>
    Public Public_Main

    ''' <summary>
    ''' These fields have no initializer, so the strings stay Nothing until other code assigns them.
    ''' </summary>
    Public VisitType As String
    Public sJinchal As String
    Public sByungDong As String
    Public JiwonRusrR As userRecord

    ''' <summary>
    ''' InitializeComponent has to run first, because every control field is Nothing until it
    ''' creates them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block still runs MyBase.Dispose even if components.Dispose throws.
        Try
            ' When disposing is False, the call comes from finalization and the container is left
            ' alone. The container is also skipped when it was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
