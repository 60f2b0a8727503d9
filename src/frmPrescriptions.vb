' Declares part of a Windows Forms user control that implements IByEntrySettingsObserver and
' IHCheop, holding its menu items, sheet view and check box alongside per-instance state. The
' state fields are shared by whatever members of this partial class read or write them, so nothing
' here fixes an order of calls.
Imports cspAI.Contracts
Imports cspCalculateStructure.clsCalculateStructure
Imports cspVarSetup.clsVarSetup

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmPrescriptions
    Inherits System.Windows.Forms.UserControl
    Implements IByEntrySettingsObserver
    Implements IHCheop

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses bind to these menu items, and assigning a
    ''' different object to one of these fields moves those handlers to the new object.
    ''' </summary>
    Friend WithEvents PRN코드반복 As Windows.Forms.ToolStripMenuItem
    Friend WithEvents sprCb_Sheet2 As FarPoint.Win.Spread.SheetView
    Friend WithEvents 미투약사유입력 As Windows.Forms.ToolStripMenuItem
    Friend WithEvents 처방sep검체채취일자 As Windows.Forms.ToolStripSeparator
    Friend WithEvents 처방검체채취일자등록 As Windows.Forms.ToolStripMenuItem
    Friend WithEvents 처방타상병진료_상해외인 As Windows.Forms.ToolStripMenuItem
    Friend WithEvents 처방sep처방코드전송 As Windows.Forms.ToolStripSeparator
    Friend WithEvents 처방코드전송 As Windows.Forms.ToolStripMenuItem
    Friend WithEvents 처방경혈선택추가2 As Windows.Forms.ToolStripMenuItem
    Friend WithEvents PRN처방으로전송_간호 As Windows.Forms.ToolStripMenuItem
    Friend WithEvents 전체처방으로전송간호 As Windows.Forms.ToolStripMenuItem
    Friend WithEvents tss처방으로전송 As Windows.Forms.ToolStripSeparator
    Friend WithEvents 처방sep재입원 As Windows.Forms.ToolStripSeparator
    Friend WithEvents 처방재입원등록 As Windows.Forms.ToolStripMenuItem
    Friend WithEvents 처방재입원등록취소 As Windows.Forms.ToolStripMenuItem
    Friend WithEvents 처방경과기록에입력 As Windows.Forms.ToolStripMenuItem
    Friend WithEvents 처방sep처방경과기록에입력 As Windows.Forms.ToolStripSeparator
    Friend WithEvents chkOrderDay As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents 처방투석실입력취소 As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctms참고사항 As Windows.Forms.ContextMenuStrip
    Friend WithEvents 참고사항등록 As Windows.Forms.ToolStripMenuItem
    Friend WithEvents 처방sepAI As Windows.Forms.ToolStripSeparator
    Friend WithEvents 처방AI상병추천 As Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Public fields here can be read and changed by any code holding this control, not only by its
    ''' own members.
    ''' </summary>
    Public JcReading As Boolean
    Private PJINCHAL As String
    Private EMRSignAuto As String
    Private EMRDocSignAuto As String
    Private _controlKeyPressed As Boolean
    Private _searchDays As Integer
    Private PDSFail As Boolean
    ''' <summary>
    ''' Dim at class level makes these fields private, and an array declared without a size stays
    ''' Nothing until one is assigned, so code must check it before indexing.
    ''' </summary>
    Dim _jyRecords() As jyRecord
    Dim SETUPGROUPTREE As String
    Dim JINSU As Boolean, EmrInsuranceCode As Integer
    Dim _currentUser As userRecord
    Dim NoteData As jnRecord
    Dim OrderData As wjtRecord
    Dim _itemRecord As ittRecord
    ''' <summary>
    ''' Typed as Object, so any object can be stored here and callers must cast it or use late
    ''' binding to reach its members.
    ''' </summary>
    Public Public_Main As Object
    Public frmConsultation As frmConsultation
    Public frmSkCodes As frmSkCodes
    Public KBYS As kibonRecord
    Dim MinusImage As Image
    Dim PlusImage As Image
    Dim ChkRed0 As Image
    Dim ChkRed1 As Image
    Dim ChkGray1 As Image
    Dim ChkGreen0 As Image
    Dim ChkGreen1 As Image
    Dim ChkYellow0 As Image
    Dim ChkYellow1 As Image
    Dim PRNExists As Boolean
    Dim InsulinExists As Boolean
    Dim TaOrderExists As Boolean
    Dim _saupRecords() As SaupRecord
    ''' <summary>
    ''' Shared means one cell type instance is used by every copy of this control, so changing its
    ''' properties affects them all.
    ''' </summary>
    Shared imgCell As New FarPoint.Win.Spread.CellType.ImageCellType()
End Class
