' Sets up the chart-entry form and reports whether its text has been edited. The constructor runs
' in a fixed order: it lays out the controls, calls LoadSettings, makes sure the "firstchart" and
' "firstchartlog" tables exist, and then gives ten note text boxes one shared edit context menu.
' ValueChanged compares those same ten boxes with the fields of SavedFirstChart, so the two lists
' must stay in step when a field is added or removed.
#Region "Imports"

Imports cspCalculateStructure.clsCalculateStructure
Imports cspModels.models
Imports FarPoint.Win.Spread
Imports Newtonsoft.Json

Imports cspModCommon
Imports cspModCommon.modCommon
Imports cspModComSpread.modComSpread
Imports cspVarSetup.WSSetup
Imports cspModComRecord.modCommonRecord
#End Region '--------------------------------------------------------------------------------------------------------------------------------------

Partial Public Class frmFirstChart
    Inherits System.Windows.Forms.Form


#Region "Record Class And WS Declaration"

#End Region '--------------------------------------------------------------------------------------------------------------------------------------

#Region "Local Variable"

    Private FormLoadChk As Boolean = False

#End Region '--------------------------------------------------------------------------------------------------------------------------------------

#Region "주관식(Subject) Declaration"

    'Progress Note에 보고서를 전송한다
    Dim _progressNoteSubject As IProgressNoteSubject = Bootstrapper.Services.GetService(GetType(IProgressNoteSubject))

#End Region

    Public Sub New()
        InitializeComponent()
        SpreadSetCursor(Me)

        Call LoadSettings()


        ' Both tables are created under WSREC.DBDir before the form is used, so this runs after
        ' LoadSettings in case the settings supply that directory.
        TableCreate(DbConnection, "", WSREC.DBDir, "firstchart")
        TableCreate(DbConnection, "", WSREC.DBDir, "firstchartlog")

        ' A single ContextMenuStrip instance serves all ten text boxes, so any item added here
        ' shows up in every box.
        Dim cm As New ContextMenuStrip()

        ' 컨텍스트 메뉴 아이템 추가
        Dim m_copy As New ToolStripMenuItem("복사")
        AddHandler m_copy.Click, AddressOf ContextMenu_Copy
        Dim m_paste As New ToolStripMenuItem("붙여넣기")
        AddHandler m_paste.Click, AddressOf ContextMenu_Paste
        Dim m_cut As New ToolStripMenuItem("잘라내기")
        AddHandler m_cut.Click, AddressOf ContextMenu_Cut

        Dim m_delete As New ToolStripMenuItem("삭제")
        AddHandler m_delete.Click, AddressOf ContextMenu_Delete
        Dim ms_separate As New ToolStripSeparator()
        Dim m_selectAll As New ToolStripMenuItem("모두 선택")
        AddHandler m_selectAll.Click, AddressOf ContextMenu_SelectAll

        ' AddRange keeps this order, so the separator sits between Delete and Select All.
        cm.Items.AddRange({m_copy, m_paste, m_cut, m_delete, ms_separate, m_selectAll})

        '컨텍스트 메뉴 적용
        Me.txtCC.ContextMenuStrip = cm
        Me.txtPI.ContextMenuStrip = cm
        Me.txtPHX.ContextMenuStrip = cm
        Me.txtSHX.ContextMenuStrip = cm
        Me.txtFHX.ContextMenuStrip = cm
        Me.txtROS.ContextMenuStrip = cm
        Me.txtPLAN.ContextMenuStrip = cm
        Me.txtSE.ContextMenuStrip = cm
        Me.txtLAB.ContextMenuStrip = cm
        Me.txtDIAG.ContextMenuStrip = cm

    End Sub
#Region "Form Event Function"

    Friend Function ValueChanged() As Boolean


        ' With no chart loaded, the method reports no change, whatever the boxes hold.
        If Not ChartRecord.Chart = "" Then
            ' A single differing field is enough, for example CC edited while the other nine
            ' match. Each field is compared as exact text, and "Or" checks all ten.
            If Not SavedFirstChart.cc = txtCC.Text _
                Or Not SavedFirstChart.Pi = txtPI.Text _
                Or Not SavedFirstChart.phx = txtPHX.Text _
                Or Not SavedFirstChart.shx = txtSHX.Text _
                Or Not SavedFirstChart.fhx = txtFHX.Text _
                Or Not SavedFirstChart.ros = txtROS.Text _
                Or Not SavedFirstChart.plan = txtPLAN.Text _
                Or Not SavedFirstChart.Se = txtSE.Text _
                Or Not SavedFirstChart.Lab = txtLAB.Text _
                Or Not SavedFirstChart.Diag = txtDIAG.Text _
                Then
                Return True
            End If
        End If
        ' Reached when no chart is loaded or when all ten fields match.
        Return False
    End Function


#End Region '--------------------------------------------------------------------------------------------------------------------------------------

End Class
