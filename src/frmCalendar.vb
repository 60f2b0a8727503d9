Option Strict Off
Option Explicit On
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCalendar
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base form release its handle and child controls even if disposing
        ' the component list throws.
        Try
            ' Components are released only on an explicit Dispose, not from the finalizer. The
            ' container stays Nothing when no non-visual components were added.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnPulv0 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btn_ChojaeG10 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnChojaeC As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnChojaeD As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnChojaeE As DevComponents.DotNetBar.ButtonItem

    Public ChangeCal As Boolean
    ''' <summary>
    ''' This is typed as Object under Option Strict Off, so calls on it bind late and a wrong member
    ''' name fails only at run time.
    ''' </summary>
    Public Public_Main As Object
    ''' <summary>
    ''' The cell of each day of the shown month, by day number (1 to 31); CalMaking makes it on first use.
    ''' </summary>
    Public CalendarDays() As CalendarCell
    Public DBNAME As String
    Public JRTABLE As String
    Public JITEM As String
    Public DCAuth As Boolean
    Private OpenFlag As Boolean
    Private CellDB As Boolean
    Public CalSetting As Boolean

End Class
