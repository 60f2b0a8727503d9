' Holds the designer-managed declarations of a UserControl that implements
' IByEntrySettingsObserver and IPatientListView: menu items, context menus, spreadsheet sheet
' views and a search combo box, all WithEvents, plus private state fields. Dispose frees the
' designer's component container before disposing the base control. Option Strict and Option
' Explicit require declared variables and explicit narrowing conversions throughout the class.
Option Strict On
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class JdIbForm
    Inherits System.Windows.Forms.UserControl
    Implements IByEntrySettingsObserver, IPatientListView

    'UserControl은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the container throws.
        Try
            ' The container is freed only on an explicit Dispose call, where disposing is True,
            ' and only if it was ever created.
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
    ''' WithEvents lets handler methods bind to these controls' events through Handles clauses.
    ''' </summary>
    Friend WithEvents 문자전송_진료외래 As ToolStripMenuItem
    Friend WithEvents tss문자전송_진료외래 As ToolStripSeparator
    Friend WithEvents 퇴원등록BDList As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents 예약등록JInryoIb As ToolStripMenuItem
    Friend WithEvents 예약등록JinryoWe As ToolStripMenuItem
    Friend WithEvents 퇴원자료정리JinryoIb As ToolStripMenuItem
    Friend WithEvents 환자바코드출력JinWe As ToolStripMenuItem
    Friend WithEvents 퇴원예정삭제ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 코로나19국비지원등록 As ToolStripMenuItem
    Friend WithEvents sprList_Sheet10 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ctms_TewonComp As ContextMenuStrip
    Friend WithEvents 퇴원취소ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents sprList_Sheet11 As FarPoint.Win.Spread.SheetView
    Friend WithEvents 검진대상자정보JinryoWe As ToolStripMenuItem
    Friend WithEvents ctms_Gumjin As ContextMenuStrip
    Friend WithEvents 검진대상자정보JinryoGJ As ToolStripMenuItem
    Friend WithEvents cmbSearch As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents sprList_Sheet12 As FarPoint.Win.Spread.SheetView
    Friend WithEvents tsmi열람요청 As ToolStripMenuItem
    Friend WithEvents 완료취소JinryoWe As ToolStripMenuItem
    Friend WithEvents ctms_DCList As ContextMenuStrip
    Friend WithEvents DC환자별Pickup As ToolStripMenuItem

    Private RememberChart As String

    Public Public_Main As Object

    Private _searchDays As Integer
    Private _isTabChanged As Boolean
    Private _isSearched As Boolean

    ''' <summary>
    ''' Both reference fields stay Nothing until something assigns them.
    ''' </summary>
    Private DicGongsang As Dictionary(Of String, String)
    Private SafeBarcode As String

    ''' <summary>
    ''' The array is Nothing, not empty, until it is assigned.
    ''' </summary>
    Private _saupRecords() As SaupRecord

End Class
