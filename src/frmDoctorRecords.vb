' Declares the designer-generated part of a doctor-records user control that implements
' IDoctorRecord and the progress-note observer interface, and disposes its component container
' before the base control is disposed.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDoctorRecords
    Inherits System.Windows.Forms.UserControl
    Implements IDoctorRecord
    Implements cspModCommon.IProgressNoteObserver

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose call, not on the finalizer path,
            ' and the check skips disposal when no container was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, the base control's disposal still runs even if disposing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents sprHisYmd1_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents mtxtPastYmd As System.Windows.Forms.MaskedTextBox
    Friend WithEvents 변경이력확인 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btn한영 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents chkSetFont As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents cmbJinchal As DevComponents.DotNetBar.Controls.ComboBoxEx

    Private ProgGubun As String
    Private MinusImage As Image
    Private PlusImage As Image
    Private MinusHImage As Image
    Private MinusSImage As Image
    Private PlusHImage As Image
    Private PlusSImage As Image

    Private HistoryKeywordSearched As Boolean

    Private _progressNoteSubject As cspModCommon.IProgressNoteSubject


    Private _loadingText As String ' 로딩텍스트 전역변수 설정

    Public Public_Main As Object
End Class
