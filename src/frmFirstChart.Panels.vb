' Persists and restores the left-side panel layout of the first-chart form through My.Settings,
' and hands focus and clipboard actions from the form's rich text boxes to shared helpers.
' SavePanelSettings writes pnlLeft's width plus a name,width,height entry for each child Panel.
' LoadSettings applies the saved control sizes via ControlsSize_Load, then LoadPanelSettings
' parses those entries back onto the named panels. The reset handler blanks the same keys, so the
' next load skips the panel step. Each text box's Enter handler retargets the single font
' controller, and the context-menu handlers act on whichever RichTextBox opened the menu.
Imports ComPublic.clsRichTextReSizer
Imports cspControls.RichTextBoxFontControler
Imports System.CodeDom


Imports cspModCommon.modCommon
Imports System.Drawing.Printing
Imports cspModels.modDocRelated
Imports cspModels.modCspData
Imports cspModels
Imports cspModComRecord
Imports Newtonsoft.Json
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports ComPublic.XraMessageBoxHelper
Imports cspModComSpread

Partial Public Class frmFirstChart
    Inherits Form

    Private Sub bBtn화면초기화_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bBtn화면초기화.ItemClick
        ' Blanking FirstChart_PanelsCount is what makes LoadPanelSettings exit early, so the width
        ' and size strings are never parsed after a reset.
        With My.Settings
            '메인화면 
            .FirstChart_PnlLeftWidth = ""
            ' 패널 크기 전체 설정
            .FirstChart_PanelsSizes = ""
            .FirstChart_PanelsCount = ""

            .Save()
        End With
        ' The saved screen layout lives on a separate MySettings instance, so it is cleared and
        ' saved through its own object rather than through My.Settings.
        With New My.MySettings()
            .FirstChart_화면저장 = Nothing
            .Save()
        End With
        Msg("화면 초기화되었습니다.", MessageBoxButtons.OK, 1, "")
    End Sub
    Private Sub SavePanelSettings()
        ' pnlLeft 너비 저장
        My.Settings.FirstChart_PnlLeftWidth = pnlLeft.Width

        ' pnlLeft의 모든 패널 크기 저장 (너비, 높이)
        Dim panels = pnlLeft.Controls.OfType(Of Panel)().ToList()
        ' The Integer count is stored in a string setting, and LoadPanelSettings only checks it
        ' for empty, using it as the flag that a layout was saved.
        My.Settings.FirstChart_PanelsCount = panels.Count ' 패널 수도 저장 (선택 사항)

        Dim panelSizes As New List(Of String)

        For Each pnl As Panel In panels
            ' Each entry is name,width,height; for example a 300 by 120 pnlCC is stored as
            ' "pnlCC,300,120", and entries are later joined with ";".
            panelSizes.Add($"{pnl.Name},{pnl.Width},{pnl.Height}")
        Next

        My.Settings.FirstChart_PanelsSizes = String.Join(";", panelSizes)

        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Runs after ControlsSize_Load in LoadSettings, so the per-panel sizes saved here take
    ''' precedence over anything that call set on the same panels.
    ''' </summary>
    Private Sub LoadPanelSettings()
        If My.Settings.FirstChart_PanelsCount = "" Then Exit Sub
        pnlLeft.Width = CInt(My.Settings.FirstChart_PnlLeftWidth)

        ' For "pnlCC,300,120;pnlPI,300,200" this yields two entries, giving pnlCC width 300 and
        ' height 120 and pnlPI width 300 and height 200.
        Dim sizesArray = My.Settings.FirstChart_PanelsSizes.Split(";"c)
        For Each sizeString As String In sizesArray
            Dim parts = sizeString.Split(","c)
            Dim panelName = parts(0)
            Dim panelWidth = Integer.Parse(parts(1))
            Dim panelHeight = Integer.Parse(parts(2))
            ' Only the ten listed panel names are applied; any other saved name is parsed and then
            ' ignored.
            Select Case panelName
                Case "pnlCC"
                    pnlCC.Width = panelWidth
                    pnlCC.Height = panelHeight
                Case "pnlPI"
                    pnlPI.Width = panelWidth
                    pnlPI.Height = panelHeight
                Case "pnlPHX"
                    pnlPHX.Width = panelWidth
                    pnlPHX.Height = panelHeight
                Case "pnlSHX"
                    pnlSHX.Width = panelWidth
                    pnlSHX.Height = panelHeight
                Case "pnlFHX"
                    pnlFHX.Width = panelWidth
                    pnlFHX.Height = panelHeight
                Case "pnlROS"
                    pnlROS.Width = panelWidth
                    pnlROS.Height = panelHeight
                Case "pnlPLAN"
                    pnlPLAN.Width = panelWidth
                    pnlPLAN.Height = panelHeight
                Case "pnlSE"
                    pnlSE.Width = panelWidth
                    pnlSE.Height = panelHeight
                Case "pnlLAB"
                    pnlLAB.Width = panelWidth
                    pnlLAB.Height = panelHeight
                Case "pnlDIAG"
                    pnlDIAG.Width = panelWidth
                    pnlDIAG.Height = panelHeight
            End Select
        Next
    End Sub

    ''' <summary>
    ''' 화면 사이즈조절 load
    ''' </summary>
    Private Sub LoadSettings()
        Dim st As New My.MySettings

        ControlsSize_Load(Me, st.FirstChart_화면저장)
        Call LoadPanelSettings()
    End Sub

    ''' <summary>
    ''' Each Enter handler points the shared font controller at the box that just gained focus, so
    ''' its font commands change only the most recently entered section.
    ''' </summary>
    Private Sub txtCC_Enter(sender As Object, e As EventArgs) Handles txtCC.Enter
        RichTextBoxFontControler1.MyControl = txtCC
    End Sub

    Private Sub txtPI_Enter(sender As Object, e As EventArgs) Handles txtPI.Enter
        RichTextBoxFontControler1.MyControl = txtPI
    End Sub

    Private Sub txtPHx_Enter(sender As Object, e As EventArgs) Handles txtPHX.Enter
        RichTextBoxFontControler1.MyControl = txtPHX
    End Sub

    Private Sub txtSHx_Enter(sender As Object, e As EventArgs) Handles txtSHX.Enter
        RichTextBoxFontControler1.MyControl = txtSHX
    End Sub

    Private Sub txtFHx_Enter(sender As Object, e As EventArgs) Handles txtFHX.Enter
        RichTextBoxFontControler1.MyControl = txtFHX
    End Sub

    Private Sub txtROS_Enter(sender As Object, e As EventArgs) Handles txtROS.Enter
        RichTextBoxFontControler1.MyControl = txtROS
    End Sub

    Private Sub txtPLAN_Enter(sender As Object, e As EventArgs) Handles txtPLAN.Enter
        RichTextBoxFontControler1.MyControl = txtPLAN
    End Sub

    Private Sub txtSE_Enter(sender As Object, e As EventArgs) Handles txtSE.Enter
        RichTextBoxFontControler1.MyControl = txtSE
    End Sub

    Private Sub txtLAB_Enter(sender As Object, e As EventArgs) Handles txtLAB.Enter
        RichTextBoxFontControler1.MyControl = txtLAB
    End Sub

    Private Sub txtDIAG_Enter(sender As Object, e As EventArgs) Handles txtDIAG.Enter
        RichTextBoxFontControler1.MyControl = txtDIAG
    End Sub

    ''' <summary>
    ''' Delegates to the controller's own Reset, which acts on whichever box MyControl currently
    ''' targets.
    ''' </summary>
    Private Sub btnFontReset_Click(sender As Object, e As EventArgs) Handles btnFontReset.Click
        RichTextBoxFontControler1.Reset()
    End Sub

    ''' <summary>
    ''' Holds one chart row: a plain-text field and a matching Rtf field for each of the ten
    ''' sections, plus user, date and sign fields for input, update and DC.
    ''' </summary>
    Private Structure fcRecord
        Dim auto As Integer
        Dim Saup As String
        Dim Chart As String
        Dim Suname As String
        Dim Weibgu As String
        Dim Yuhyung As String
        Dim fymd As String
        Dim Time As String
        Dim Jinchal As String
        Dim Sex As String
        Dim Age As String
        Dim cc As String
        Dim Pi As String
        Dim phx As String
        Dim shx As String
        Dim fhx As String
        Dim ros As String
        Dim plan As String
        Dim Se As String
        Dim Lab As String
        Dim Diag As String
        Dim ccRtf As String
        Dim PiRtf As String
        Dim phxRtf As String
        Dim shxRtf As String
        Dim fhxRtf As String
        Dim rosRtf As String
        Dim planRtf As String
        Dim SeRtf As String
        Dim LabRtf As String
        Dim DiagRtf As String
        Dim InUser As String
        Dim InDate As String
        Dim InSign As String
        Dim UpUser As String
        Dim UpDate As String
        Dim UpSign As String
        Dim DcUser As String
        Dim DcDate As String
        Dim DcSign As String
        Dim DC As String
        Dim Etc1 As String
        Dim Etc2 As String
        Dim Etc3 As String
        Dim Etc4 As String
        Dim Etc5 As String
    End Structure

#Region " 복사/잘라내기/붙여넣기/삭제/전체선택 "
    ''' <summary>
    ''' The sender must be a ToolStripMenuItem whose owner is a ContextMenuStrip; otherwise
    ''' DirectCast throws. It returns Nothing only when the strip's SourceControl is Nothing.
    ''' </summary>
    Private Function GetActiveRichTextBox(sender As Object) As RichTextBox
        Return DirectCast(DirectCast(DirectCast(sender, ToolStripMenuItem).Owner, ContextMenuStrip).SourceControl, RichTextBox)
    End Function

    Private Sub ContextMenu_Copy(sender As Object, e As EventArgs)
        Dim rtb = GetActiveRichTextBox(sender)
        ' An empty selection is skipped, so Copy leaves the clipboard's existing contents
        ' unchanged.
        If rtb IsNot Nothing AndAlso rtb.SelectedText.Length > 0 Then
            rtb.Copy()
        End If
    End Sub

    Private Sub ContextMenu_Paste(sender As Object, e As EventArgs)
        Dim rtb = GetActiveRichTextBox(sender)
        ' Paste runs only when the clipboard holds text, so other clipboard formats are never
        ' inserted.
        If rtb IsNot Nothing AndAlso Clipboard.ContainsText() Then
            rtb.Paste()
        End If
    End Sub
    Private Sub ContextMenu_Cut(sender As Object, e As EventArgs)
        Dim rtb = GetActiveRichTextBox(sender)
        If rtb IsNot Nothing AndAlso rtb.SelectedText.Length > 0 Then
            rtb.Cut()
        End If
    End Sub

    Private Sub ContextMenu_Delete(sender As Object, e As EventArgs)
        Dim rtb = GetActiveRichTextBox(sender)
        If rtb IsNot Nothing AndAlso rtb.SelectedText.Length > 0 Then
            ' Assigning an empty string removes the selection without touching the clipboard,
            ' unlike Cut.
            rtb.SelectedText = ""
        End If
    End Sub

    Private Sub ContextMenu_SelectAll(sender As Object, e As EventArgs)
        Dim rtb = GetActiveRichTextBox(sender)
        If rtb IsNot Nothing Then
            rtb.SelectAll()
        End If
    End Sub
#End Region

End Class
