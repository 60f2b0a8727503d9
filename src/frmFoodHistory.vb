' Declares the designer-side half of the form: a panel holding date-range inputs, command buttons,
' a checkbox and a spread grid with two sheet views. It also declares public fields that outside
' code can set on the instance, plus a private user record. Dispose releases the designer
' component container before handing off to the base form.
Imports System.ComponentModel
Imports cspModComSpread.ComSpreadSub
Imports DevExpress.XtraEditors.TextEdit
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports cspModCommon
Imports cspModComRecord

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmFoodHistory
    Inherits DevComponents.DotNetBar.OfficeForm

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form's Dispose still runs even if disposing the
        ' components throws.
        Try
            ' When disposing is False, the components are left alone, and components stays Nothing
            ' when the designer added none.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pnlFoodHistory As DevComponents.DotNetBar.PanelEx
    Friend WithEvents panSelect As DevComponents.DotNetBar.PanelEx
    Friend WithEvents cmdTime As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdExcel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdPrint As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmdFind As DevComponents.DotNetBar.ButtonX
    Friend WithEvents dtpEymd As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents LabelX As DevComponents.DotNetBar.LabelX
    Friend WithEvents sprFoodHistory As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprFoodHistory_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents dtpSymd As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents lblInfo As DevComponents.DotNetBar.LabelX
    Friend WithEvents sprFoodHistory_Sheet2 As FarPoint.Win.Spread.SheetView
    Friend WithEvents chkDispCode As DevExpress.XtraEditors.CheckEdit

    ''' <summary>
    ''' These are public fields with no validation here.
    ''' </summary>
    Public Symd As String
    Public Eymd As String
    Public Chart As String
    Public Suname As String
    Public Saup As String
    Public onlySeek As Boolean

    '起動中フラグ
    Dim dataLoading As Boolean

    Private fUsrR As cspVarSetup.clsVarSetup.userRecord '使用者情報

End Class
