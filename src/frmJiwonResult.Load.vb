' Loads and drives a result-viewing form whose tabs each show one category of results for a chosen
' date. Load fixes the window's position and size, runs Environment_Setting and only then sets
' FormLoadChk, which the date-combo handler checks before it searches. The date handlers map the
' selected tab index to a category code and call JiwonResult or bloodList, while tab clicks and
' the list/day options call mSearch instead. On the imaging grid, one button column opens the PACS
' viewer with a record built from that row, and a separate button queues rows into spr_Reading and
' opens an editing panel. Choosing a lab fills a second combo with codes read from the kgs table.
Imports cspModCommon.modCommon
Imports cspVarSetup.varSetup

Imports FarPoint.Win.Spread

Imports cspControls
Imports cspModComSpread.modComSpread

Imports System.Data
Imports System.Windows
Imports System.Windows.Forms
Imports System.Runtime.InteropServices


Partial Public Class frmJiwonResult
    Inherits DevComponents.DotNetBar.OfficeForm

    Public WithEvents txt_Byungsil As DevComponents.DotNetBar.Controls.TextBoxX
    Public WithEvents txt_Jumin As DevComponents.DotNetBar.Controls.TextBoxX
    Public WithEvents txt_SuName As DevComponents.DotNetBar.Controls.TextBoxX
    Public WithEvents txt_Chart As DevComponents.DotNetBar.Controls.TextBoxX
    Public WithEvents txt_age As DevComponents.DotNetBar.Controls.TextBoxX
    Public WithEvents Tab_Main As DevComponents.DotNetBar.SuperTabControl
    Public WithEvents com_Ymd As DevComponents.DotNetBar.Controls.ComboBoxEx
    Public WithEvents dt_STymd As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Public WithEvents TabItem_Gaumsa As DevComponents.DotNetBar.SuperTabItem
    Public WithEvents TabItem_Bangsa As DevComponents.DotNetBar.SuperTabItem
    Public WithEvents TabItem_Pandok As DevComponents.DotNetBar.SuperTabItem
    Public WithEvents TabItem_Blood As DevComponents.DotNetBar.SuperTabItem

    Private ReadOnly Property frmChamgo As frmConsultation
        Get
            ' CType throws InvalidCastException if Public_Main.frmChamgo holds an object that is
            ' not a frmConsultation.
            Return CType(Public_Main.frmChamgo, frmConsultation)
        End Get
    End Property

#Region "Form Load"
    Private Sub frmJiwonResult_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SpreadSetCursor(Me)

        ' Every load places the form at the top-left corner at a fixed 1280x900, whatever size it
        ' was last given.
        Me.DesktopLocation = New Point(0, 0)
        Me.Size = New Size(1280, 900)

        Dim DbInfo() As String = IbInformation.Split({ChrW(0), ","c})

        Call Environment_Setting()

        ' Set last, so date-combo selection changes raised earlier in Load, including any during
        ' Environment_Setting, do not start a search.
        FormLoadChk = True
    End Sub
#End Region

#Region "Text 변경 --> List Display"
    Private Sub com_Labs_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles com_Labs.SelectionChangeCommitted
        Dim dtTemp As New DataTable

        ' When "00" is selected nothing is queried, and com_LabCode keeps whatever list it already
        ' had.
        If com_Labs.SelectedValue <> "00" Then
            Dim strSql As String = ""

            strSql &= vbLf & "SELECT  CONCAT(gs_code, "","",gs_subcode) as Code, gs_submyung as Myung"
            strSql &= vbLf & "FROM kgs "
            ' Backslashes and single quotes are doubled before the value is placed inside the
            ' quoted SQL literal.
            strSql &= vbLf & "WHERE gs_labs = '" & Replace(Replace(CStr(com_Labs.SelectedValue), "\", "\\"), "'", "''") & "' "
            strSql &= vbLf & "ORDER BY gs_code ASC, gs_dup ASC "

            dtTemp = My_SELECT(DbConnection, strSql, WSREC.DBDir)

            If dtTemp.Rows.Count > 0 Then
                ' The first entry is the "all" choice with key "00,00"; each later key is
                ' "gs_code,gs_subcode" from the query. Dictionary.Add throws on a repeated key, so
                ' two rows with the same code pair, or a row whose pair is "00,00", would stop the
                ' fill.
                Dim data As New Dictionary(Of String, String)
                data.Add("00,00", "전    체")
                For i As Integer = 0 To dtTemp.Rows.Count - 1
                    data.Add(dtTemp.Rows(i)("Code"), dtTemp.Rows(i)("Myung"))
                Next
                com_LabCode.DataSource = New BindingSource(data, Nothing)
                com_LabCode.DisplayMember = "Value"
                com_LabCode.ValueMember = "Key"

                ' Leaves nothing selected after rebinding, so the user has to pick a code on
                ' purpose.
                com_LabCode.SelectedIndex = -1

                com_Labs.DropDownHeight = 200
            End If

            ' When the query returns no rows, com_LabCode keeps its earlier list.
            dtTemp = Nothing
        End If

    End Sub

    Private Sub chk_His_CheckedChanged(sender As Object, e As EventArgs) Handles chk_His.CheckedChanged
        Dim strYmd As String = ""

        ' The picker's date is turned into eight digits with no separators, the same form the
        ' date-combo handler produces.
        strYmd = Format(dt_STymd.Value, "yyyyMMdd")

        ' Tabs 0 to 2 pass category codes "03", "05" and "09" to JiwonResult, and tab 3 calls
        ' bloodList instead. Only tab 1 leaves btn_PanDokSend visible.
        Select Case Tab_Main.SelectedTabIndex
            Case 0      '// 가슴
                btn_PanDokSend.Visible = False
                Call JiwonResult(strYmd, "03", False)
            Case 1      '// 방사선과
                Call JiwonResult(strYmd, "05", False)
            Case 2      ''초음파 
                btn_PanDokSend.Visible = False
                Call JiwonResult(strYmd, "09", False)
            Case 3      '// 혈액 
                btn_PanDokSend.Visible = False
                Call bloodList(strYmd, True)
        End Select

    End Sub

    Private Sub com_Ymd_SelectedIndexChanged(sender As Object, e As EventArgs) Handles com_Ymd.SelectedIndexChanged
        Dim SearchYmd As String

        If FormLoadChk = True Then
            ' Keeps the first ten characters (a dashed date) and strips the dashes, leaving eight
            ' digits for the search.
            SearchYmd = Replace(Strings.Left(com_Ymd.Text, 10), "-", "")

            Select Case Tab_Main.SelectedTabIndex
                Case 0      '// 가슴
                    btn_PanDokSend.Visible = False
                    Call JiwonResult(SearchYmd, "03", False)
                Case 1      '// 방사선과
                    Call JiwonResult(SearchYmd, "05", False)
                Case 2      ''초음파 
                    btn_PanDokSend.Visible = False
                    Call JiwonResult(SearchYmd, "09", False)
                Case 3      '// 혈액 
                    btn_PanDokSend.Visible = False
                    Call bloodList(SearchYmd, True)
            End Select

            ' Puts the dashes back and drops anything after the tenth character, e.g. 12345678 is
            ' shown as 1234-56-78.
            com_Ymd.Text = Format(Val(SearchYmd), "0000-00-00")
        End If
    End Sub
#End Region

#Region " CheckBox 상태 변경 = "
    Private Sub opt_List_CheckValueChanged(sender As Object, e As EventArgs) Handles opt_List.CheckValueChanged, _
            opt_Day.CheckValueChanged
        ' Both option controls come here, so the result depends only on opt_List. List mode shows
        ' sheet 0 and turns off the lab filters, and day mode shows sheet 1 and turns them on.
        If opt_List.Checked Then
            spr_GamsaResult.Visible = True
            spr_GamsaResult.ActiveSheetIndex = 0
            com_Labs.Enabled = False
            com_LabCode.Enabled = False
            Call mSearch()
        Else
            spr_GamsaResult.ActiveSheetIndex = 1
            com_Labs.Enabled = True
            com_LabCode.Enabled = True
            Call mSearch()
        End If
    End Sub
#End Region

#Region "방사선('03'), 유방('05') 건강검진 진찰 결과 영상보기"
    Private Sub spr_BangsaResult_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles spr_BangsaResult.ButtonClicked
        Dim r As Integer = spr_BangsaResult.Sheets(0).ActiveRowIndex
        Dim PacsRecord As PACSViewerRecord
        ' The column that was clicked decides the action. Other button columns do nothing.
        Select Case spr_BangsaResult.Sheets(0).ActiveColumnIndex
            Case 4      '// 판독상태 선택
                ' The column-4 flag is written as True only when column 9 starts with "판독완료".
                ' Otherwise the handler returns without writing it.
                If Mid(spr_BangsaResult.Sheets(0).Cells(r, 9).Value, 1, 4) <> "판독완료" Then Exit Sub
                spr_BangsaResult.Sheets(0).Cells(r, 4).Value = True
            Case 10     '// Pacs 영상 Call
                ' A row with a blank column 5 has nothing to show, so no viewer is opened.
                If Trim(spr_BangsaResult.Sheets(0).Cells(r, 5).Value) = "" Then Exit Sub
                PacsRecord.ysCode = spr_BangsaResult.Sheets(0).Cells(r, 5).Value
                PacsRecord.ysMyung = Trim(spr_BangsaResult.Sheets(0).Cells(r, 6).Value)
                PacsRecord.Saup = Trim(spr_BangsaResult.Sheets(0).Cells(r, 12).Value)
                PacsRecord.Weibgu = Trim(spr_BangsaResult.Sheets(0).Cells(r, 13).Value)
                PacsRecord.Yuhyung = Trim(spr_BangsaResult.Sheets(0).Cells(r, 14).Value)
                PacsRecord.Jinchal = Trim(spr_BangsaResult.Sheets(0).Cells(r, 15).Value)
                PacsRecord.Ymd = Replace(Trim(spr_BangsaResult.Sheets(0).Cells(r, 16).Value), "-", "")
                PacsRecord.Gubun = Trim(spr_BangsaResult.Sheets(0).Cells(r, 17).Value)
                PacsRecord.SebuGubun = Trim(spr_BangsaResult.Sheets(0).Cells(r, 18).Value)
                ' Columns 19 to 23 carry numeric keys; any non-numeric value becomes 0, not an
                ' error.
                If IsNumeric(spr_BangsaResult.Sheets(0).Cells(r, 19).Value) Then
                    PacsRecord.gdAuto = CDec(spr_BangsaResult.Sheets(0).Cells(r, 19).Value)
                Else
                    PacsRecord.gdAuto = 0
                End If
                If IsNumeric(spr_BangsaResult.Sheets(0).Cells(r, 20).Value) Then
                    PacsRecord.chAuto = CDec(spr_BangsaResult.Sheets(0).Cells(r, 20).Value)
                Else
                    PacsRecord.chAuto = 0
                End If
                If IsNumeric(spr_BangsaResult.Sheets(0).Cells(r, 21).Value) Then
                    PacsRecord.jrAuto = CDec(spr_BangsaResult.Sheets(0).Cells(r, 21).Value)
                Else
                    PacsRecord.jrAuto = 0
                End If
                If IsNumeric(spr_BangsaResult.Sheets(0).Cells(r, 22).Value) Then
                    PacsRecord.jyAuto = CDec(spr_BangsaResult.Sheets(0).Cells(r, 22).Value)
                Else
                    PacsRecord.jyAuto = 0
                End If
                If IsNumeric(spr_BangsaResult.Sheets(0).Cells(r, 23).Value) Then
                    PacsRecord.Dup = CInt(spr_BangsaResult.Sheets(0).Cells(r, 23).Value)
                Else
                    PacsRecord.Dup = 0
                End If

                PacsRecord.Chart = txt_Chart.Text
                PacsRecord.Suname = txt_SuName.Text
                ' Sex is filled from txt_age, and the last three fields are sent empty.
                PacsRecord.Sex = txt_age.Text

                PacsRecord.AccessNumber = ""
                PacsRecord.Modality = ""
                PacsRecord.bodyPart = ""

                Call PACSViewerCall(PacsRecord)
        End Select

    End Sub

    Private Sub spr_BangsaResult_MouseDown(sender As Object, e As MouseEventArgs) Handles spr_BangsaResult.MouseDown
        If e.Button = MouseButtons.Right Then
            ' A right-click attaches the reading menu only while WSREC.PandokYn is False. When it
            ' is True the current menu assignment is left unchanged.
            If WSREC.PandokYn = False Then
                ContextMenuBar1.SetContextMenuEx(spr_BangsaResult, btn_POPPanDok)
            End If
        Else
            ' Any other button clears the menu, so a left click removes a menu left by an earlier
            ' right-click.
            ContextMenuBar1.SetContextMenuEx(spr_BangsaResult, Nothing)
        End If
    End Sub

    Private Sub btn_PanDokInput_Click(sender As Object, e As EventArgs) Handles btn_PanDokInput.Click
        Dim j As Integer
        Dim c As String = ""
        Dim p As String

        p = ""
        ' Each input starts from an empty queue (the sheet is laid out with blank rows), so the
        ' checks below see only the rows queued now.
        spr_Reading.Sheets(0).RowCount = 0

        ' With any selection present, every row whose column 5 is non-empty is queued, not only
        ' the selected rows. With no selection, only the active row is queued.
        If spr_BangsaResult.Sheets(0).SelectionCount > 0 Then
            For j = 0 To spr_BangsaResult.Sheets(0).RowCount - 1
                If spr_BangsaResult.Sheets(0).Cells(j, 5).Value <> "" Then
                    Call readingRowInsert(j)
                End If
            Next
        Else
            j = spr_BangsaResult.Sheets(0).ActiveRowIndex
            Call readingRowInsert(j)
        End If

        ' An empty queue shows a message and returns, so the reading panel stays hidden.
        If spr_Reading.Sheets(0).RowCount = 0 Then
            MsgBox("판독할 대상을 선택하세요.!!", vbInformation, "한 빛 시 스 템 (주)")
            Exit Sub
        End If
        pnl_PandoxReading.Visible = True
        p = ""

        ' One queued row pre-fills the editor with its existing text (queue column 2), or with its
        ' column-1 code in brackets when that text is blank. With several rows the editor starts
        ' empty.
        If spr_Reading.Sheets(0).RowCount = 1 Then
            c = Trim(spr_Reading.Sheets(0).Cells(0, 1).Value)
            p = RTrim(spr_Reading.Sheets(0).Cells(0, 2).Value)

            If Trim(p) = "" Then
                p = "【 " & c & " 】"
            End If
        End If

        txt_Reading.Text = p
        ' Moves the caret to the end, so typing continues after any pre-filled text.
        txt_Reading.SelectionStart = Len(txt_Reading.Text)
        txt_Reading.Focus()
    End Sub
#End Region


#Region "Tab 변경"
    ''' <summary>
    ''' A click on the tab strip re-runs mSearch, so the grid reflects the tab being shown.
    ''' </summary>
    Private Sub Tab_Main_TabStripMouseClick(sender As Object, e As MouseEventArgs) Handles Tab_Main.TabStripMouseClick
        mSearch()
    End Sub

#End Region

End Class
