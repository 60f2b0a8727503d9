' Partial form class, built on the DotNetBar OfficeForm, that declares toolbar buttons, save and
' print dialogs, a Spread sheet view, two labels and a context menu with one item, plus public
' fields callers can set. The constructor runs InitializeComponent, and Dispose releases the
' component container before the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmJiwonResult
    Inherits DevComponents.DotNetBar.OfficeForm

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ButtonItem1 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btn_POPPanDok As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btn_PanDokInput As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem3 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem4 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents PrintDialog1 As PrintDialog
    Friend WithEvents spr_GamsaResult_Sheet2 As FarPoint.Win.Spread.SheetView
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ctmsTest As ContextMenuStrip
    Friend WithEvents tsmi참고사항등록 As ToolStripMenuItem

    Public Public_Main As New System.Object
    Public DoctorTrue As Boolean = False
    Public cSetup128 As String = ""
    Public IbInformation As String = ""
    Public CurrentUser As cspVarSetup.clsVarSetup.userRecord
    ''' <summary>
    ''' Private flag that starts False; only this form can change it.
    ''' </summary>
    Dim FormLoadChk As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even when components.Dispose throws.
        Try
            ' When disposing is False, the managed container is skipped, and a container that is
            ' Nothing is also left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
