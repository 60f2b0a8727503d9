' Handles the inspection form's input controls. Each criterion checkbox enables its matching text
' box, and the two spread grids allow only one choice per row. The cmbSearch combo is filled from
' the ns/nsdrg tables for the current Gan chart, date and saup. Each item is a formatted time, 20
' spaces, then ns_auto, and selecting an item parses that number back out and passes it to
' nsDrgLoad. The btnGetLtcdrg button fills the C5 checkboxes, the sprD grid and the E option
' buttons from a LtcDrgListModel, using the LDRC5/LDRd/LDRe and chk_C5/txt_C5 helpers to map
' indexes to fields and letters to controls.
Imports cspModCommon
Imports cspModComSpread
Imports FarPoint.Win.Spread
Imports MySql.Data.MySqlClient

Partial Public Class InspectionForm
    Inherits System.Windows.Forms.UserControl

#Region "InspectionForm 코드[Private]"


    ''' <summary>
    ''' Shared by all fourteen criterion checkboxes. It recomputes the Enabled state of every text
    ''' box from its own checkbox, ignoring which one raised the event, so the result never depends
    ''' on event order. It also runs when InputDRGRecord sets Checked in code, so loaded values
    ''' enable or disable their text boxes too.
    ''' </summary>
    Private Sub chk_C5A_CheckedChanged(sender As Object, e As EventArgs) Handles CriterionACheckBox.CheckedChanged, CriterionBCheckBox.CheckedChanged, CriterionCCheckBox.CheckedChanged,
                                                                                CriterionDCheckBox.CheckedChanged, CriterionECheckBox.CheckedChanged, CriterionFCheckBox.CheckedChanged,
                                                                                CriterionGCheckBox.CheckedChanged, CriterionHCheckBox.CheckedChanged, CriterionICheckBox.CheckedChanged,
                                                                                CriterionJCheckBox.CheckedChanged, CriterionKCheckBox.CheckedChanged, CriterionLCheckBox.CheckedChanged,
                                                                                CriterionMCheckBox.CheckedChanged, CriterionNCheckBox.CheckedChanged
        If CriterionACheckBox.Checked = True Then
            txt_C5A.Enabled = True
        Else
            txt_C5A.Enabled = False
        End If

        If CriterionBCheckBox.Checked = True Then
            txt_C5B.Enabled = True
        Else
            txt_C5B.Enabled = False
        End If


        If CriterionCCheckBox.Checked = True Then
            txt_C5C.Enabled = True
        Else
            txt_C5C.Enabled = False
        End If


        If CriterionDCheckBox.Checked = True Then
            txt_C5D.Enabled = True
        Else
            txt_C5D.Enabled = False
        End If


        If CriterionECheckBox.Checked = True Then
            txt_C5E.Enabled = True
        Else
            txt_C5E.Enabled = False
        End If


        If CriterionFCheckBox.Checked = True Then
            txt_C5F.Enabled = True
        Else
            txt_C5F.Enabled = False
        End If


        If CriterionGCheckBox.Checked = True Then
            txt_C5G.Enabled = True
        Else
            txt_C5G.Enabled = False
        End If


        If CriterionHCheckBox.Checked = True Then
            txt_C5H.Enabled = True
        Else
            txt_C5H.Enabled = False
        End If


        If CriterionICheckBox.Checked = True Then
            txt_C5I.Enabled = True
        Else
            txt_C5I.Enabled = False
        End If


        If CriterionJCheckBox.Checked = True Then
            txt_C5J.Enabled = True
        Else
            txt_C5J.Enabled = False
        End If


        If CriterionKCheckBox.Checked = True Then
            txt_C5K.Enabled = True
        Else
            txt_C5K.Enabled = False
        End If


        If CriterionLCheckBox.Checked = True Then
            txt_C5L.Enabled = True
        Else
            txt_C5L.Enabled = False
        End If


        If CriterionMCheckBox.Checked = True Then
            txt_C5M.Enabled = True
        Else
            txt_C5M.Enabled = False
        End If

        If CriterionNCheckBox.Checked = True Then
            txt_C5N.Enabled = True
        Else
            txt_C5N.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' When the clicked cell becomes True, the other cells in columns 1 to 6 of that row are set to
    ''' False, so at most one choice per row stays checked. For example, a click in row 2, column 3
    ''' clears columns 1, 2, 4, 5 and 6 of row 2. The check applies to whichever column was clicked,
    ''' not only the one named in the comment below.
    ''' </summary>
    Private Sub sprD_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles sprD.ButtonClicked
        Dim SS As FarPoint.Win.Spread.SheetView
        Dim i As Integer

        SS = sprD.Sheets(0)

        '행위발생안함에 Click시
        If SS.Cells(e.Row, e.Column).Value = True Then
            For i = 1 To 6
                If e.Column <> i Then
                    If SS.Cells(e.Row, i).Value = True Then
                        SS.Cells(e.Row, i).Value = False
                    End If
                End If
            Next
        End If

        SS = Nothing

    End Sub

    ''' <summary>
    ''' Same single-choice rule as sprD_ButtonClicked, but limited to columns 1 to 3 of the clicked
    ''' row.
    ''' </summary>
    Private Sub sprG2_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles GroupTwoSpread.ButtonClicked
        Dim SS As FarPoint.Win.Spread.SheetView
        Dim i As Integer

        SS = GroupTwoSpread.Sheets(0)

        '행위발생안함에 Click시
        If SS.Cells(e.Row, e.Column).Value = True Then
            For i = 1 To 3
                If e.Column <> i Then
                    If SS.Cells(e.Row, i).Value = True Then
                        SS.Cells(e.Row, i).Value = False
                    End If
                End If
            Next
        End If
        SS = Nothing

    End Sub

    Private Sub cmbSearch_DropDown(sender As Object, e As EventArgs) Handles cmbSearch.DropDown

        '간호 수행기록지 시간대별 차수 콤보박스 Dropdown event
        '마우스로 클릭시 최근 데이터 Load 
        nsDrgTimeLoad()

    End Sub

    ''' <summary>
    ''' Rebuilds the combo list each time it drops down, so it reflects the latest saved records.
    ''' The blank first item gives the user a way to choose no time slot.
    ''' </summary>
    Private Sub nsDrgTimeLoad()
        Dim DT As DataTable
        Dim SQL As String
        Dim Chktime As String


        Chktime = ""
        With cmbSearch
            '기존에 선택되어진 Text가 있다면 가지고 있어야함.
            Chktime = .Text

            .Items.Clear()   '아이템 Clear후

            '기본적으로 첫번째 Row에는 "" 로 한다.
            .Items.Add("")   '첫번째에는 Empty로...
        End With


        '전체 차수 Load
        SQL = " SELECT DISTINCT ns_time, ns_auto FROM ns, nsdrg "
        ' Joins each ns row to its nsdrg rows, so only time slots that have at least one detail
        ' row are listed. DISTINCT removes the duplicates this join creates.
        SQL = SQL & " WHERE ns_auto = nsd_nsauto "
        ' The & "" turns a Nothing value into an empty string before escaping, and escaping keeps
        ' quotes in the values from breaking the SQL string.
        SQL = SQL & " AND ns_ymd = '" & MySqlHelper.EscapeString(Gan.Ymd & "") & "' "
        SQL = SQL & " AND ns_chart = '" & MySqlHelper.EscapeString(Gan.Chart & "") & "' "
        SQL = SQL & " AND ns_saup = '" & MySqlHelper.EscapeString(Gan.Saup & "") & "' "
        ' Rows flagged '1' in either table are left out of the list.
        SQL = SQL & " AND ns_dc <> '1' "
        SQL = SQL & " AND nsd_dc <> '1' "
        SQL = SQL & " ORDER BY ns_time ASC "

        DT = modCommon.My_SELECT(DbConnection, SQL, WSREC.DBDir)

        If DT.Rows.Count > 0 Then
            For Each drX1 As DataRow In DT.Rows
                ' The time is formatted with the 00:00 pattern, so a value of 930 shows as 09:30.
                ' Twenty spaces then push ns_auto out of view. NsDRGLoadOnSelectTime reads the
                ' number from character 25 onward, so this layout only parses correctly when the
                ' time part is exactly five characters.
                cmbSearch.Items.Add(Format(myVal(Trim(drX1("ns_time") & "")), "00:00") & Space(20) & drX1("ns_auto"))
            Next
        End If

        DT = Nothing


        '기존에 선택되어진 Text가 있다면
        '해당 Text를 콤보에 디스플레이 한다.

        If Chktime <> "" Then
            cmbSearch.Text = Chktime
        Else
            ' Selecting index 0 raises SelectedIndexChanged for the blank item. That clears the
            ' form without loading anything.
            cmbSearch.SelectedIndex = 0 'Empty
        End If

    End Sub

    Private Sub cmbSearch_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSearch.SelectedIndexChanged
        ' While LoadChk is False, selection changes are ignored and nothing is loaded.
        If LoadChk = False Then Exit Sub
        ' SelectedItem is Nothing when no list item is selected, so there is nothing to load.
        If cmbSearch.SelectedItem Is Nothing Then Exit Sub

        NsDRGLoadOnSelectTime()
    End Sub

    Private Sub NsDRGLoadOnSelectTime()
        Dim ComboItemSelected As String
        Dim txtNooin As String
        Dim txtOrgSeqNo As Double

        ' The ?. operator yields Nothing when there is no selection. Trim then treats Nothing as
        ' an empty string in the check below.
        ComboItemSelected = cmbSearch.SelectedItem?.ToString()

        '초기화
        nsDrgClear()

        If Trim(ComboItemSelected) <> "" Then
            txtNooin = Replace(Strings.Left(ComboItemSelected, 5), ":", "")
            ' For the item "09:30" + 20 spaces + "1234", Mid from position 25 gives " 1234". Val
            ' skips the leading space and returns 1234.
            txtOrgSeqNo = Val(Mid(ComboItemSelected, 25))
            ' A result of 0 means no number could be read, so no load is attempted.
            If txtOrgSeqNo <> 0 Then
                nsDrgLoad(Gan.Chart, Gan.Ymd, txtOrgSeqNo)
            End If
        End If
    End Sub

    Private Sub btnGetLtcdrg_Click(sender As Object, e As EventArgs) Handles btnGetLtcdrg.Click
        Dim ltcDrg As New LtcDrgListModel
        Dim Result As Boolean
        ' ltcdrgRecordChk receives ltcDrg and returns a Boolean. Only when it returns True is that
        ' model used to fill the form.
        Result = ltcdrgRecordChk(Gan.Chart, ltcDrg)

        If Result = True Then
            InputDRGRecord(ltcDrg)
        Else
            ' Tells the user that no written long-term care checklist exists.
            modCommon.Msg("작성된 장기요양점검표가 없습니다.", MessageBoxButtons.OK, 1, "")
        End If
    End Sub

    ''' <summary>
    ''' Fills three sections in order: C5 checkboxes and text, sprD rows, then the E option buttons.
    ''' </summary>
    Private Sub InputDRGRecord(LDR As LtcDrgListModel)
        ' LDR에 맞게 입력
        Dim Gubun As String = ""
        Dim E1 As String
        Dim E2 As String
        Dim C5 As String
        Dim D As String
        Dim SS As SheetView

        'C5
        For i = 0 To 13 Step 1
            ' Index i (0 to 13) maps to letters A to N. This matches LDRC5, where 0 reads C5_a and
            ' 13 reads C5_n.
            If i = 0 Then Gubun = "A"
            If i = 1 Then Gubun = "B"
            If i = 2 Then Gubun = "C"
            If i = 3 Then Gubun = "D"
            If i = 4 Then Gubun = "E"
            If i = 5 Then Gubun = "F"
            If i = 6 Then Gubun = "G"
            If i = 7 Then Gubun = "H"
            If i = 8 Then Gubun = "I"
            If i = 9 Then Gubun = "J"
            If i = 10 Then Gubun = "K"
            If i = 11 Then Gubun = "L"
            If i = 12 Then Gubun = "M"
            If i = 13 Then Gubun = "N"

            C5 = LDRC5(i, LDR)

            ' Codes 1, 2 and 3 check the box and write a fixed label. Any other value, including
            ' Nothing or "", unchecks the box and clears the text.
            Select Case C5
                Case "1"
                    chk_C5(Gubun).Checked = True '가끔
                    txt_C5(Gubun).Text = "가끔"
                Case "2"
                    chk_C5(Gubun).Checked = True '수시로
                    txt_C5(Gubun).Text = "자주"
                Case "3"
                    chk_C5(Gubun).Checked = True '매우수시로
                    txt_C5(Gubun).Text = "매우자주"
                Case Else
                    chk_C5(Gubun).Checked = False
                    txt_C5(Gubun).Text = ""
            End Select
        Next

        'D
        SS = sprD.Sheets(0)
        ' Record fields D1 to D10 go to grid rows 0 to 9, so row i - 1 receives D{i}.
        For i = 1 To 10
            D = LDRd(i, LDR)
            ' Codes 0 to 4 and 8 each set exactly one of the six columns True and the rest False.
            ' Any other code has no Case, so that row keeps its current values.
            Select Case D
                Case "0"
                    CellX(SS, i - 1, "완전자립").Value = True
                    CellX(SS, i - 1, "감독필요").Value = False
                    CellX(SS, i - 1, "약간의도움").Value = False
                    CellX(SS, i - 1, "상당한도움").Value = False
                    CellX(SS, i - 1, "전적인도움").Value = False
                    CellX(SS, i - 1, "행위발생안함").Value = False
                Case "1"
                    CellX(SS, i - 1, "완전자립").Value = False
                    CellX(SS, i - 1, "감독필요").Value = True
                    CellX(SS, i - 1, "약간의도움").Value = False
                    CellX(SS, i - 1, "상당한도움").Value = False
                    CellX(SS, i - 1, "전적인도움").Value = False
                    CellX(SS, i - 1, "행위발생안함").Value = False
                Case "2"
                    CellX(SS, i - 1, "완전자립").Value = False
                    CellX(SS, i - 1, "감독필요").Value = False
                    CellX(SS, i - 1, "약간의도움").Value = True
                    CellX(SS, i - 1, "상당한도움").Value = False
                    CellX(SS, i - 1, "전적인도움").Value = False
                    CellX(SS, i - 1, "행위발생안함").Value = False
                Case "3"
                    CellX(SS, i - 1, "완전자립").Value = False
                    CellX(SS, i - 1, "감독필요").Value = False
                    CellX(SS, i - 1, "약간의도움").Value = False
                    CellX(SS, i - 1, "상당한도움").Value = True
                    CellX(SS, i - 1, "전적인도움").Value = False
                    CellX(SS, i - 1, "행위발생안함").Value = False
                Case "4"
                    CellX(SS, i - 1, "완전자립").Value = False
                    CellX(SS, i - 1, "감독필요").Value = False
                    CellX(SS, i - 1, "약간의도움").Value = False
                    CellX(SS, i - 1, "상당한도움").Value = False
                    CellX(SS, i - 1, "전적인도움").Value = True
                    CellX(SS, i - 1, "행위발생안함").Value = False
                Case "8"
                    CellX(SS, i - 1, "완전자립").Value = False
                    CellX(SS, i - 1, "감독필요").Value = False
                    CellX(SS, i - 1, "약간의도움").Value = False
                    CellX(SS, i - 1, "상당한도움").Value = False
                    CellX(SS, i - 1, "전적인도움").Value = False
                    CellX(SS, i - 1, "행위발생안함").Value = True
            End Select
        Next
        SS = Nothing

        'E
        E1 = LDRe("1", LDR)
        E2 = LDRe("2", LDR)
        ' 0 selects the first option and any of 1, 2 or 3 selects the second. Any other value
        ' leaves both option buttons unchanged; the same holds for E2 below.
        If E1 = "0" Then
            optE1_0.Checked = True
        ElseIf E1 = "1" Or E1 = "2" Or E1 = "3" Then
            optE1_1.Checked = True
        End If
        If E2 = "0" Then
            optE2_0.Checked = True
        ElseIf E2 = "1" Or E2 = "2" Or E2 = "3" Then
            optE2_1.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Returns the C5 text box for a letter A to N, or Nothing for any other letter. InputDRGRecord
    ''' only passes A to N.
    ''' </summary>
    Private Function txt_C5(Gubun As String) As DevComponents.DotNetBar.Controls.RichTextBoxEx
        Select Case Gubun
            Case "A"
                Return txt_C5A
            Case "B"
                Return txt_C5B
            Case "C"
                Return txt_C5C
            Case "D"
                Return txt_C5D
            Case "E"
                Return txt_C5E
            Case "F"
                Return txt_C5F
            Case "G"
                Return txt_C5G
            Case "H"
                Return txt_C5H
            Case "I"
                Return txt_C5I
            Case "J"
                Return txt_C5J
            Case "K"
                Return txt_C5K
            Case "L"
                Return txt_C5L
            Case "M"
                Return txt_C5M
            Case "N"
                Return txt_C5N
            Case Else
                Return Nothing
        End Select
    End Function

    ''' <summary>
    ''' Returns the C5 checkbox for a letter A to N, or Nothing for any other letter. InputDRGRecord
    ''' only passes A to N, in the same order as txt_C5.
    ''' </summary>
    Private Function chk_C5(Gubun As String) As DevComponents.DotNetBar.Controls.CheckBoxX
        Select Case Gubun
            Case "A"
                Return CriterionACheckBox
            Case "B"
                Return CriterionBCheckBox
            Case "C"
                Return CriterionCCheckBox
            Case "D"
                Return CriterionDCheckBox
            Case "E"
                Return CriterionECheckBox
            Case "F"
                Return CriterionFCheckBox
            Case "G"
                Return CriterionGCheckBox
            Case "H"
                Return CriterionHCheckBox
            Case "I"
                Return CriterionICheckBox
            Case "J"
                Return CriterionJCheckBox
            Case "K"
                Return CriterionKCheckBox
            Case "L"
                Return CriterionLCheckBox
            Case "M"
                Return CriterionMCheckBox
            Case "N"
                Return CriterionNCheckBox
            Case Else
                Return Nothing
        End Select
    End Function

    ''' <summary>
    ''' The String argument is compared with numeric Case values, so "1" and "2" select E1 and E2.
    ''' Any other value falls through and returns Nothing.
    ''' </summary>
    Private Function LDRe(Gubun As String, LDR As LtcDrgListModel) As String
        Select Case Gubun
            Case 1
                Return LDR.E1
            Case 2
                Return LDR.E2
        End Select
    End Function

    ''' <summary>
    ''' The index is one-based: 1 to 10 map to D1 to D10, and any other value returns Nothing.
    ''' </summary>
    Private Function LDRd(Gubun As Integer, LDR As LtcDrgListModel) As String
        Select Case Gubun
            Case 1
                Return LDR.D1
            Case 2
                Return LDR.D2
            Case 3
                Return LDR.D3
            Case 4
                Return LDR.D4
            Case 5
                Return LDR.D5
            Case 6
                Return LDR.D6
            Case 7
                Return LDR.D7
            Case 8
                Return LDR.D8
            Case 9
                Return LDR.D9
            Case 10
                Return LDR.D10
        End Select
    End Function

    ''' <summary>
    ''' Unlike LDRd, the index is zero-based: 0 to 13 map to C5_a to C5_n, and any other value
    ''' returns Nothing.
    ''' </summary>
    Private Function LDRC5(Gubun As Integer, LDR As LtcDrgListModel) As String
        Select Case Gubun
            Case 0
                Return LDR.C5_a
            Case 1
                Return LDR.C5_b
            Case 2
                Return LDR.C5_c
            Case 3
                Return LDR.C5_d
            Case 4
                Return LDR.C5_e
            Case 5
                Return LDR.C5_f
            Case 6
                Return LDR.C5_g
            Case 7
                Return LDR.C5_h
            Case 8
                Return LDR.C5_i
            Case 9
                Return LDR.C5_j
            Case 10
                Return LDR.C5_k
            Case 11
                Return LDR.C5_l
            Case 12
                Return LDR.C5_m
            Case 13
                Return LDR.C5_n
        End Select
    End Function

#End Region

End Class
