' Consultation-notes form with two tabbed spread sheets that places itself relative to its parent
' when loaded, then calls Tab_Display for the selected tab and mSearch. The FormLoad flag is set
' only at the end of loading, so combo selection changes refresh the info text only after that.
' Delete buttons either remove the active row of the current tab's sheet or hand off to ChamDelete
' with a mode chosen in a dialog.
Imports cspModCommon
Imports cspModCommon.modCommon
Imports cspModComSpread.modComSpread
Imports FarPoint.Win.Spread

Partial Public Class frmConsultation
    Inherits DevComponents.DotNetBar.OfficeForm

    Public WithEvents tab_Main As DevComponents.DotNetBar.SuperTabStrip
    Public WithEvents txt_Ysmyung As DevComponents.DotNetBar.Controls.TextBoxX
    Public WithEvents txt_JyDup As DevComponents.DotNetBar.Controls.TextBoxX
    Public WithEvents txt_Yscode As DevComponents.DotNetBar.Controls.TextBoxX
    Public WithEvents com_Chamgo As DevComponents.DotNetBar.Controls.ComboBoxEx
    Public WithEvents txt_Info As DevComponents.DotNetBar.Controls.RichTextBoxEx
    Public WithEvents sprCham1 As FarPoint.Win.Spread.FpSpread

    Public Public_Main As Object = New Object
    Public CurrentUser As cspVarSetup.clsVarSetup.userRecord = New cspVarSetup.clsVarSetup.userRecord
    Public strCurrency As String = ""
    Public acceptableKey As Boolean = False
    Public HANBANG As Boolean = False
    Public DBNAME As String = ""
    Public JITEM As String = ""
    Public JRTABLE As String = ""
    Public JCTABLE As String = ""
    ''' <summary>
    ''' Stays False until Load finishes, so SelectedIndexChanged events raised while the form is
    ''' being filled do not call InfoDisplay.
    ''' </summary>
    Private FormLoad As Boolean = False

    Public Sub New()
        InitializeComponent()
        ControlEvent.TextBoxMouseRightClick_BaseEvent(txt_Info)
    End Sub

    ''' <summary>
    ''' Scans sprCham1 top to bottom and removes only the first row whose trimmed 약수가코드 cell equals
    ''' ysCode ignoring case and whose Dup cell equals jyDup; does nothing if no row matches.
    ''' </summary>
    Public Sub RemoveJinryoChamgo(ysCode As String, jyDup As Integer)
        Dim sp As SheetView
        Dim mrow As Integer = 0

        sp = sprCham1.ActiveSheet
        Dim chkCode As String = ""
        Dim chkDup As Integer = 0
        For mrow = 0 To sp.RowCount - 1
            chkCode = Trim(sp.Cells(mrow, sp.Columns("약수가코드").Index).Value)
            ' Val turns a blank or non-numeric Dup cell into 0.
            chkDup = Val(sp.Cells(mrow, sp.Columns("Dup").Index).Value)
            If ysCode?.ToUpper() = chkCode?.ToUpper() AndAlso jyDup = chkDup Then
                sp.RemoveRows(mrow, 1)
                ' Returning right after RemoveRows stops the loop before it reads rows past the
                ' new, smaller RowCount.
                Return
            End If
        Next
    End Sub

    Private Sub frmConsultation_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim X As Double, Y As Double
        X = ParentLocation.X
        Y = ParentLocation.Y
        ' Puts the form 100 pixels right of and 20 pixels below ParentLocation.
        DesktopLocation = New Point(X + 100, Y + 20)
        Tab_Display(tab_Main.SelectedTabIndex)
        mSearch()
        SpreadSetCursor(Me)
        FormLoad = True
    End Sub

    Private Sub tab_Main_ItemClick(sender As Object, e As EventArgs) Handles tab_Main.ItemClick
        Tab_Display(tab_Main.SelectedTabIndex)
    End Sub

    Private Sub com_Chamgo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles com_Chamgo.SelectedIndexChanged
        If FormLoad = True Then
            ' Passes only the first five characters of the combo text, so "A0012 note" gives
            ' "A0012".
            InfoDisplay(Mid(com_Chamgo.Text, 1, 5))
        End If
    End Sub

    Private Sub btn_ChamDelete_Click(sender As Object, e As EventArgs) Handles btn_ChamDelete.Click
        ' Tab 0 uses sprCham0 and any other tab uses sprCham1.
        If tab_Main.SelectedTabIndex = 0 Then
            With sprCham0.ActiveSheet
                .RemoveRows(.ActiveRowIndex, 1)
            End With
        Else
            With sprCham1.ActiveSheet
                .RemoveRows(.ActiveRowIndex, 1)
            End With
        End If
    End Sub

    Private Sub btn_ChamGoDelete_Click(sender As Object, e As EventArgs) Handles btn_ChamGoDelete.Click
        Dim mAns As DialogResult = DialogResult.None
        mAns = Msg(" 일자전체 참고사항을 삭제 하시겠습니까?" & vbCrLf &
                                                " 예-일자전체삭제,아니오-선택줄만삭제,취소-취소", MessageBoxButtons.YesNoCancel, 1, "")
        ' Per the prompt, Yes deletes the notes for the whole date through ChamDelete(0), and No
        ' deletes only the selected line through ChamDelete(1).
        Select Case mAns
            Case DialogResult.Yes
                ChamDelete(0)
            Case DialogResult.No
                ChamDelete(1)
            Case DialogResult.Cancel
                Exit Sub
        End Select
    End Sub
End Class
