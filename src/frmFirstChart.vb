' Declares the designer half of a form whose layout is a stack of titled text sections. Each
' section is a Panel that holds a DotNetBar PanelEx title and, for most sections, a RichTextBox,
' with a Splitter beside it. The class also holds chart and user records, a program name and flags
' for the form's logic to use. Dispose releases the designer's component container and then always
' runs the base form's cleanup.
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread.CellType
Imports cspCalculateStructure.clsCalculateStructure
Imports DevExpress.XtraEditors
Imports cspModCommon
Imports cspVarSetup

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmFirstChart
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure MyBase.Dispose still runs if disposing the components throws.
        Try
            ' Components are released only on an explicit dispose, not from the finalizer, and
            ' components stays Nothing when the designer created none.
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
    ''' WithEvents lets Handles clauses in this class bind to these controls' events, and Friend
    ''' lets code in the same assembly reach them.
    ''' </summary>
    Friend WithEvents pnlDIAGTitle As DevComponents.DotNetBar.PanelEx
    Friend WithEvents txtPHX As System.Windows.Forms.RichTextBox
    Friend WithEvents pnlPHXTitle As DevComponents.DotNetBar.PanelEx
    Friend WithEvents pnlSHXTitle As DevComponents.DotNetBar.PanelEx
    Friend WithEvents txtSE As System.Windows.Forms.RichTextBox
    Friend WithEvents pnlSETitle As DevComponents.DotNetBar.PanelEx
    Friend WithEvents txtFHX As System.Windows.Forms.RichTextBox
    Friend WithEvents pnlFHXTitle As DevComponents.DotNetBar.PanelEx
    Friend WithEvents txtROS As System.Windows.Forms.RichTextBox
    Friend WithEvents pnlROSTitle As DevComponents.DotNetBar.PanelEx
    Friend WithEvents txtPLAN As System.Windows.Forms.RichTextBox
    Friend WithEvents pnlPLANTitle As DevComponents.DotNetBar.PanelEx
    Friend WithEvents txtLAB As System.Windows.Forms.RichTextBox
    Friend WithEvents pnlLABTitle As DevComponents.DotNetBar.PanelEx
    Friend WithEvents txtSHX As System.Windows.Forms.RichTextBox
    Friend WithEvents txtPI As System.Windows.Forms.RichTextBox
    Friend WithEvents SplitterLAB As System.Windows.Forms.Splitter
    Friend WithEvents pnlLAB As System.Windows.Forms.Panel
    Friend WithEvents pnlDIAG As System.Windows.Forms.Panel
    Friend WithEvents pnlSE As System.Windows.Forms.Panel
    Friend WithEvents SplitterSE As System.Windows.Forms.Splitter
    Friend WithEvents pnlROS As System.Windows.Forms.Panel
    Friend WithEvents SplitterROS As System.Windows.Forms.Splitter
    Friend WithEvents pnlPLAN As System.Windows.Forms.Panel
    Friend WithEvents SplitterPLAN As System.Windows.Forms.Splitter
    Friend WithEvents pnlPITitle As DevComponents.DotNetBar.PanelEx
    Friend WithEvents pnlPI As System.Windows.Forms.Panel
    Friend WithEvents SplitterPI As System.Windows.Forms.Splitter
    Friend WithEvents pnlPHX As System.Windows.Forms.Panel
    Friend WithEvents SplitterPHX As System.Windows.Forms.Splitter
    Friend WithEvents pnlSHX As System.Windows.Forms.Panel
    Friend WithEvents SplitterSHX As System.Windows.Forms.Splitter
    Friend WithEvents pnlFHX As System.Windows.Forms.Panel
    Friend WithEvents SplitterFHX As System.Windows.Forms.Splitter
    ''' <summary>
    ''' Of the sections declared here, only the CC and DIAG sections have no RichTextBox.
    ''' </summary>
    Friend WithEvents pnlCC As System.Windows.Forms.Panel
    Friend WithEvents SplitterCC As System.Windows.Forms.Splitter
    Friend WithEvents SplitterDIAG As System.Windows.Forms.Splitter

    ''' <summary>
    ''' These Friend fields can be set by code in the same assembly.
    ''' </summary>
    Friend ChartRecord As jrRecord
    Friend mUsrR As clsVarSetup.userRecord
    Friend PGName As String
    Friend EMRSignAuto As String    '전자서명시 자동서명
    Friend ByEntryOpen As Boolean

    ''' <summary>
    ''' Dim at class level makes this field Private.
    ''' </summary>
    Dim SavedFirstChart As fcRecord

    Private Code As String
    Private CodeText As String

End Class
