' Partial code for a treatment-order control that handles two groups of option checkboxes, a chuna
' history tab, an acupuncture-type combo and a cupping code field. Each checkbox group acts like
' radio buttons: checking one box clears the others and turns its text magenta. It then uses
' cbSpreadCount to ask whether items of the same category, or the box's fee code held in its Tag,
' already exceed a daily limit, and unchecks the box if the user answers No. Switching tab pages
' dispatches by page caption, either to the selection list or to loading chuna records for
' CurrentJr and CurrentWj into sprChunaList. The acupuncture combo rebuilds its code list on every
' Enter, with labels chosen by the visit date in CurrentJr.Ymd, and the cupping code is normalised
' on Leave and saved to SettingsText.
Imports cspAI.AIBase
Imports ComPublic.cspJin
Imports cspCalculateStructure
Imports cspModCommon
Imports cspModComSpread
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports DevExpress.Utils.Extensions
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Capture
Imports DevExpress.XtraTab.Serialization
Imports DevExpress.XtraTreeList.StyleFormatConditions
Imports System.ComponentModel.DataAnnotations.Schema

Partial Public Class frmHsubOrder
    Inherits DevExpress.XtraEditors.XtraUserControl

#Region "Mapping Table"

    ''' <summary>
    ''' Maps the ys_code and jk_kormyung columns onto properties; both default to an empty string
    ''' rather than Nothing.
    ''' </summary>
    Public Class HYSJ
        <Column("ys_code")> Public Property ysCode As String = ""
        <Column("jk_kormyung")> Public Property jkKorMyung As String = ""
    End Class


#End Region

#Region "성향 체크박스 설정"

    ''' <summary>
    ''' Shared handler for the four chk_Gusul boxes. A box's position comes from its Name, and its
    ''' Tag holds the fee code checked against the daily count. The checks run only when a box
    ''' becomes checked.
    ''' </summary>
    Private Sub chk_Gusul0_CheckedChanged(sender As Object, e As EventArgs) Handles chk_Gusul3.CheckedChanged, chk_Gusul2.CheckedChanged, chk_Gusul1.CheckedChanged, chk_Gusul0.CheckedChanged
        Dim Check각GusulIndex As Integer = 0
        Dim 수가코드 As String = ""
        Dim 합산건수 As Integer = 0

        If sender.Name = "chk_Gusul0" Then
            Check각GusulIndex = 0
        ElseIf sender.Name = "chk_Gusul1" Then
            Check각GusulIndex = 1
        ElseIf sender.Name = "chk_Gusul2" Then
            Check각GusulIndex = 2
        ElseIf sender.Name = "chk_Gusul3" Then
            Check각GusulIndex = 3
        End If

        ' Unchecking only restores the text colour. This branch also absorbs the re-entrant calls
        ' made when the loop below or a declined prompt unchecks a box, so those calls show no
        ' prompt.
        If sender.Checked = False Then
            sender.TextColor = Color.Black
            Exit Sub
        Else
            sender.TextColor = Color.Magenta
        End If

        If sender.Checked = True Then
            ' Keeps at most one box of the group checked.
            For i As Integer = 0 To 3
                If Check각GusulIndex <> i Then CType(FindControlByName("chk_Gusul" & i & "", Me), CheckBoxX).Checked = False
            Next i
        End If

        ' A category 2 count above zero means another item of this kind is already on the order;
        ' declining unchecks the box.
        If cbSpreadCount(2, "") > 0 Then
            If Msg("구술은 1일 1종까지 인정됩니다.!!" & vbCrLf & " 그래도, 계속하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.No Then
                sender.Checked = False
                Exit Sub
            End If
        End If

        수가코드 = sender.Tag

        If Trim(수가코드) <> "" Then
            합산건수 = cbSpreadCount(0, 수가코드)

            ' VB And binds tighter than Or, so this reads (Weibgu "1" and count > 1) or (Weibgu
            ' "2" and count > 0). For example, Weibgu "1" with a count of 1 passes silently and a
            ' count of 2 prompts, while Weibgu "2" prompts from a count of 1.
            If Trim(CurrentJr.Weibgu) = "1" And 합산건수 > 1 Or Trim(CurrentJr.Weibgu) = "2" And 합산건수 > 0 Then
                If Msg(sender.Text & "은 외래 1일1회, 입원 1일2회만 인정됩니다.!!" & vbCrLf & " 그래도, 계속하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.No Then
                    sender.Checked = False
                    Exit Sub
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the chk_Gusul handler, applied to the three chk_Warm boxes and using category 4
    ''' for the one-kind-per-day check.
    ''' </summary>
    Private Sub chk_Warm0_CheckedChanged(sender As Object, e As EventArgs) Handles chk_Warm1.CheckedChanged, chk_Warm2.CheckedChanged, chk_Warm0.CheckedChanged

        Dim Check각WarmGolgyungyoBobIndex As Integer = 0
        Dim 수가코드 As String = ""
        Dim 합산건수 As Integer = 0

        If sender.Name = "chk_Warm0" Then
            Check각WarmGolgyungyoBobIndex = 0
        ElseIf sender.Name = "chk_Warm1" Then
            Check각WarmGolgyungyoBobIndex = 1
        ElseIf sender.Name = "chk_Warm2" Then
            Check각WarmGolgyungyoBobIndex = 2
        End If

        If sender.Checked = False Then
            sender.TextColor = Color.Black
            Exit Sub
        Else
            sender.TextColor = Color.Magenta
        End If

        If sender.Checked = True Then
            For i As Integer = 0 To 2
                If Check각WarmGolgyungyoBobIndex <> i Then CType(FindControlByName("chk_Warm" & i & "", Me), CheckBoxX).Checked = False
            Next i
        End If

        If cbSpreadCount(4, "") > 0 Then
            If Msg("온냉경락요법은 1일 1종까지 인정됩니다.!!" & vbCrLf & " 그래도, 계속하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.No Then
                sender.Checked = False
                Exit Sub
            End If
        End If

        수가코드 = sender.Tag

        If Trim(수가코드) <> "" Then
            합산건수 = cbSpreadCount(0, 수가코드)

            If Trim(CurrentJr.Weibgu) = "1" And 합산건수 > 1 Or Trim(CurrentJr.Weibgu) = "2" And 합산건수 > 0 Then
                If Msg(sender.Text & "은 외래 1일1회, 입원 1일2회만 인정됩니다.!!" & vbCrLf & " 그래도, 계속하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.No Then
                    sender.Checked = False
                    Exit Sub
                End If
            End If
        End If
    End Sub

#End Region

#Region " 추나 관련 Event "

    Private Sub DispChunaInfo()
        Dim vList As List(Of cspModCommon.ChunaHiraHospInfoData) _
            = cspModCommon.ChunaLib.Create().
                            GetPatientDatas(CurrentJr, CurrentWj)

        Dim spr = Me.sprChunaList.Sheets(0)
        Dim row As Integer = 0

        spr.RowCount = 0
        Me.txtChunaTotCnt.Text = "0" '횟수 초기화

        ' A null list makes vList?.Count Nothing, which the If treats as False, so the sheet stays
        ' empty with a total of "0".
        If (vList?.Count > 0) Then
            spr.RowCount = vList?.Count
            ' The total is taken from the first record only; nothing is summed over the rows.
            Me.txtChunaTotCnt.Text = vList(0).TotalCount

            For Each item As cspModCommon.ChunaHiraHospInfoData In vList
                CellX(spr, row, "일자").Value = sFormat(item.Ymd, "0000-00-00")
                CellX(spr, row, "수가코드").Value = item.YCode

                row += 1
            Next
        End If
    End Sub

#End Region

    Private Sub tab_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) _
        Handles tab.SelectedPageChanged
        ' Dispatch is by the page's visible caption, so renaming a tab page stops its data from
        ' loading.
        Select Case Me.tab.SelectedTabPage.Text
            Case "선택항목"
                selectCodeList()

            Case "추나"
                DispChunaInfo()
        End Select
    End Sub

    '침술 콤보박스
    Private Sub com_Hyul8_Enter(sender As Object, e As EventArgs) Handles com_Hyul8.Enter
        ' The current value is read before rebinding, since replacing DataSource resets the
        ' selection.
        Dim vValue As String = Me.com_Hyul8.SelectedValue
        Dim dictionaryCom_Hyul8 As New Dictionary(Of String, String)
        Dim vYmd As String = CurrentJr.Ymd

        ' Dates are compared as yyyyMMdd strings, which order correctly as text. An empty date
        ' also gets the newer list of 13 codes, while older dates get 10 codes without 40129,
        ' 40131 and 40134.
        If vYmd = "" Or Trim(vYmd) >= "20170701" Then
            dictionaryCom_Hyul8.Add("40121", "분구침술-이침술")
            dictionaryCom_Hyul8.Add("40122", "분구침술-두침술")
            dictionaryCom_Hyul8.Add("40123", "분구침술-족침술")
            dictionaryCom_Hyul8.Add("40124", "분구침술-수침술")
            dictionaryCom_Hyul8.Add("40125", "분구침술-수지침술")
            dictionaryCom_Hyul8.Add("40126", "분구침술-면침술")
            dictionaryCom_Hyul8.Add("40127", "분구침술-비침술")
            dictionaryCom_Hyul8.Add("40128", "분구침술-완과침술")
            dictionaryCom_Hyul8.Add("40129", "분구침술-기타")
            dictionaryCom_Hyul8.Add("40131", "기타-피내침술")
            dictionaryCom_Hyul8.Add("40132", "기타-피부침술")
            dictionaryCom_Hyul8.Add("40133", "기타-자석침술")
            dictionaryCom_Hyul8.Add("40134", "기타-기타")

        Else
            dictionaryCom_Hyul8.Add("40121", "이침")
            dictionaryCom_Hyul8.Add("40122", "두침")
            dictionaryCom_Hyul8.Add("40123", "족침")
            dictionaryCom_Hyul8.Add("40124", "수침")
            dictionaryCom_Hyul8.Add("40125", "수지침")
            dictionaryCom_Hyul8.Add("40126", "면침")
            dictionaryCom_Hyul8.Add("40127", "비침")
            dictionaryCom_Hyul8.Add("40128", "완과침")
            dictionaryCom_Hyul8.Add("40132", "피부침")
            dictionaryCom_Hyul8.Add("40133", "자석침")

        End If

        ' Binding a Dictionary through BindingSource exposes its KeyValuePair entries, hence Value
        ' for display and Key for the stored code.
        Me.com_Hyul8.DataSource = New BindingSource(dictionaryCom_Hyul8, Nothing)

        Me.com_Hyul8.DisplayMember = "Value"

        Me.com_Hyul8.ValueMember = "Key"

        If Trim(vValue) <> "" Then
            Me.com_Hyul8.SelectedValue = vValue
        Else
            ' -1 leaves the combo blank instead of defaulting to the first entry.
            Me.com_Hyul8.SelectedIndex = -1
        End If
    End Sub

    Private Sub txt부항컵_Leave(sender As Object, e As EventArgs) Handles txtBuhangCode.Leave
        ' The normalised text is what gets persisted, so the saved setting matches what the box
        ' shows.
        Me.txtBuhangCode.Text = NumFormat(Me.txtBuhangCode.Text)

        SettingsText.한방진료실_부항술코드 = Me.txtBuhangCode.Text
    End Sub

    Private Sub txtBuhangCode_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtBuhangCode.ButtonClick
        ' Loads the search class from cspSeek.dll at run time; YsSearch returns the chosen code
        ' through vSeekData.
        Dim objSeek = DllRef("cspSeek.dll", "clsSeek")
        Dim vSeekData As String = Nothing

        objSeek.YsSearch(, , "약가구분", "8", vSeekData, YHgubun:="H")

        ' An empty result keeps the existing code. The new code reaches SettingsText only when the
        ' Leave handler runs.
        If vSeekData <> "" Then Me.txtBuhangCode.Text = vSeekData
    End Sub

#Region "부황술 코드 사용으로 변경 230425"

    Private Sub btnCodeSave_Click(sender As Object, e As EventArgs) Handles btnCodeSave.Click
        Dim frm부항코드관리화면 As New frmCuppingCodeSave
        ' The dialog is modal, so DelBool is read only after the code-management form closes.
        frm부항코드관리화면.ShowDialog()

        '// Delete 했을경우 Text Clear
        If frm부항코드관리화면.DelBool Then txtBuhangCode.Text = ""
        ' Disposed explicitly because a form shown with ShowDialog is not disposed when it closes.
        frm부항코드관리화면.Dispose()
    End Sub

#End Region
End Class
