' A user control for a code-search screen that hands nearly every UI event to an SkController
' built around the control itself, so the controller owns the tree, the two spread sheets and the
' search combo. Clicking a tree node loads a list, clicking a sprSeek1 row loads detail rows, and
' double-clicking a sprSeek2 row sends that row onward to the prescription side. FormLoadChk is
' the shared guard: it stays false until Load and is lowered while settings are applied or the
' screen is cleared, so the guarded change handlers skip their work. Searches run only after
' Public_Main has been assigned.
Imports System.ComponentModel
Imports ComPublic.CodeSearch.Controller
Imports cspModCommon
Imports cspModComSpread

Namespace CodeSearch
Public Class UserSkCodeSearch
    Public Public_Main As Object
    Public ReadOnly Property IPublicMain As IPublicMain
        Get
            Return Public_Main
        End Get
    End Property

    Private ctr As SkController
    Public Sub New()
        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()
        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.
        If LicenseManager.UsageMode <> LicenseUsageMode.Designtime Then
            ctr = New SkController(Me)
            Call modComSpread.SpreadSetCursor(Me)
            Call modCommon.TxtSelectALL(txtSeek2, txtSeek2_2)
            ctr.SetComboBox()
        End If

    End Sub
    Private Sub frmCodeSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Change events raised before Load, such as those from SetComboBox in the constructor, are
        ' ignored until the flag is raised here.
        FormLoadChk = True
    End Sub
    Private FormLoadChk As Boolean = False
    Public Sub Environment_Setting()
        ' The flag is lowered so that setting the option from WSREC.Jinsk does not start a search
        ' in any flag-guarded handler.
        FormLoadChk = False
        opt진료상병.Checked = WSREC.Jinsk
        FormLoadChk = True
    End Sub
    Public Sub mCancle()
        ' The guarded handlers stay idle while the controller clears the screen and resets the
        ' combo text.
        FormLoadChk = False
        ctr.Clear()
        ctr.SetSearchComboText()
        FormLoadChk = True
    End Sub
    Public Sub CodeSearch()
        ' Nothing is searched until the main object is attached.
        If Public_Main Is Nothing Then Exit Sub
        ctr.AddNode()
        ctr.SetSearchComboText()
    End Sub
    Private Sub tvwCode_NodeClick(sender As Object, e As DevComponents.AdvTree.TreeNodeMouseEventArgs) Handles tvwCode.NodeClick
        ' The first character of the node Tag is dropped and the rest is trimmed to form the key.
        ' For example, "M A01 " becomes "A01".
        Dim mjKey As String = Trim(Mid(e.Node.Tag, 2))
        ctr.LoadList(mjKey)
    End Sub

    Private Sub sprSeek1_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprSeek1.CellClick
        ' A left click on a column header only sorts the sheet and returns.
        If e.ColumnHeader And e.Button = Windows.Forms.MouseButtons.Left Then
            SpreadSort(sprSeek1, e)
            Exit Sub
        End If
        ' Right clicks are ignored here. Any other click loads the clicked row and refreshes the
        ' combo text.
        If e.Button = Windows.Forms.MouseButtons.Right Then
        Else
            ctr.LoadDataFromSprSeek1_CellClick(e.Row)
            ctr.SetSearchComboText()
        End If

    End Sub

    Private Sub opt_jSang1_CheckedChanged(sender As Object, e As EventArgs) Handles opt전체상병.CheckedChanged
        If FormLoadChk Then
            ' A search runs only when a chart is loaded, so an empty Chart exits without
            ' searching.
            If Public_Main Is Nothing OrElse Public_Main.JR.Chart = "" Then Exit Sub
            CodeSearch()
        End If
    End Sub


    Private Sub chk_Engmyung_CheckedChanged(sender As Object, e As EventArgs) Handles chk_Engmyung.CheckedChanged
        If FormLoadChk Then
            If Public_Main Is Nothing OrElse Public_Main.JR.Chart = "" Then Exit Sub
            CodeSearch()
        End If
    End Sub

    ''' <summary>
    ''' Both search boxes share this handler and the KeyDown handler.
    ''' </summary>
    Private Sub txtSeek2_Enter(sender As Object, e As EventArgs) Handles txtSeek2.Enter, txtSeek2_2.Enter
        ctr.SetSearchTextIMEMode()
    End Sub

    Private Sub txtSeek2_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSeek2.KeyDown, txtSeek2_2.KeyDown
        If e.KeyCode = Keys.Enter Then
            ctr.LoadDataFromSprSeek1()
        End If
    End Sub

    Private Sub sprSeek2_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprSeek2.CellDoubleClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If Not e.ColumnHeader Then
                Dim sv = ctr.DetailSheet
                ' The sheet's active row is sent rather than e.Row, and e.Cancel stops the
                ' spread's own handling of the double-click.
                If sv.RowCount = 0 Then Exit Sub
                ctr.SendDataToPrescription(sv.ActiveRowIndex)
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub sprSeek2_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprSeek2.CellClick
        If e.ColumnHeader And e.Button = Windows.Forms.MouseButtons.Left Then
            SpreadSort(sprSeek2, e)
            Exit Sub
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' The clicked cell is made active first, so the context menu acts on that row.
            ctr.DetailSheet.SetActiveCell(e.Row, e.Column)
            ctr.ShowContextMenu()
        End If
    End Sub

    Private Sub 진료실상병으로저장_Click(sender As Object, e As EventArgs) Handles 진료실상병으로저장.Click
        ctr.진료실상병으로저장()
    End Sub

    Private Sub 진료실상병삭제_Click(sender As Object, e As EventArgs) Handles 진료실상병삭제.Click
        ctr.진료실상병삭제()
    End Sub

    Private Sub btnAndOR_Click(sender As Object, e As EventArgs) Handles btnAndOR.Click
        ctr.ChangeButtonText_AndOr()
    End Sub

    Private Sub cmbSeek2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSeek2.SelectedIndexChanged
        If FormLoadChk Then
            ctr.ChangeButtonVisible_AndOr()
        End If
    End Sub

    Private Sub sprSeek2_TopChange(sender As Object, e As FarPoint.Win.Spread.TopChangeEventArgs) Handles sprSeek2.TopChange
        ctr.Event_SprSeek2_TopChange(e)
    End Sub
    Private Sub txtSeek2_TextChanged(sender As Object, e As EventArgs) Handles txtSeek2.TextChanged
        ' Only txtSeek2 drives the automatic combo selection, not txtSeek2_2.
        ctr.AutoSelectSearchComboBox()
    End Sub
    Private Sub sprSeek2_TextTipFetch(sender As Object, e As FarPoint.Win.Spread.TextTipFetchEventArgs) Handles sprSeek2.TextTipFetch
        ctr.Event_SprSeek2_TextTipFetch(e)
    End Sub
    Private Sub sprSeek1_TextTipFetch(sender As Object, e As FarPoint.Win.Spread.TextTipFetchEventArgs) Handles sprSeek1.TextTipFetch
        ctr.Event_SprSeek1_TextTipFetch(e)
    End Sub
End Class
End Namespace
