' Manages reference-note entry for a consultation form, in two modes that each have their own
' grid: the statement grid sprCham0 on tab 0 and the treatment-detail grid sprCham1 on tab 1. The
' button handler and the public entry points normalise type, code, item code and sequence, then
' hand each row to ChamgoAdd_Row. Tab_Display switches the visible grid and labels, and reloads
' the code combo only when the mode changes, using the combo's Tag as the record of which list is
' loaded. Com_spCode fills that combo, and InfoDisplay shows the format and help text for a chosen
' code.
Imports System.Data.OleDb
Imports DevComponents.DotNetBar
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports cspModCommon.modCommon
Imports cspVarSetup.clsVarSetup

Partial Public Class frmConsultation
    Inherits DevComponents.DotNetBar.OfficeForm

    Private Sub btn_mChamAdd_Click(sender As Object, e As EventArgs) Handles btn_mChamAdd.Click
        Dim objSearch As Object

        ' The class is loaded by reflection and called late-bound, so Soapp is resolved only at
        ' run time, with the entered text and the fixed argument 4.
        objSearch = DllReflection("cspKicho.dll", "clsKicho")
        objSearch.Soapp(WSREC, DbConnection, Me.mTxt_chamgo.Text, 4)

        ' Reloads sprCode so the grid reflects whatever the external call changed.
        Call mSearch()
    End Sub

    Private Sub btn_mAdd_Click(sender As Object, e As EventArgs) Handles btn_mAdd.Click
        Dim chamgoType As String
        Dim spCode As String
        Dim ysCode As String
        Dim nJyDup As Integer
        Dim spT As Object = Nothing
        Dim rein As String = ""
        If Trim(mTxt_chamgo.Text) = "" Then
            Msg("입력된 참고사항이 없습니다.!!", MessageBoxButtons.OK, 1, "")
            mTxt_chamgo.Focus()
            Exit Sub
        End If

        ' Combo entries display as the 5-character code, a space, then the name, so the first five
        ' characters give back the code. For example, "AB123 name" yields "AB123".
        spCode = Mid(com_Chamgo.Text, 1, 5)

        If tab_Main.SelectedTabIndex = 0 Then   '  "명세서참고입력"
            chamgoType = "1"
            If Trim(spCode) = "" Then
                spCode = "MX999"
            End If

            ysCode = ""
            nJyDup = 0
            spT = Me.sprCham0

        ElseIf tab_Main.SelectedTabIndex = 1 Then   '    '"진료내역참고입력"
            chamgoType = "2"
            If Trim(spCode) = "" Then
                spCode = "JX999"
            End If

            ysCode = Trim(Me.txt_Yscode.Text)

            ' Non-numeric input such as "abc" becomes 0, and the check below then rejects the
            ' entry.
            If IsNumeric(txt_JyDup.Text) Then
                nJyDup = CInt(txt_JyDup.Text)
            Else
                nJyDup = 0
            End If

            ' Treatment-detail notes need both an item code and a non-zero sequence. Either one
            ' missing stops the add before any row is written.
            If Trim(ysCode) = "" Or nJyDup = 0 Then
                Msg("진료내역참고는 해당약수가코드로 입력해야합니다.!!", MessageBoxButtons.OK, 1, "")
                Exit Sub
            End If
            spT = Me.sprCham1

        End If

        ' The flag can be "1" only on the statement grid. Treatment-detail rows always get "0",
        ' whatever the checkbox shows.
        If spT Is Me.sprCham0 AndAlso ReInCheckBox.Checked Then
            rein = "1"
        Else
            rein = "0"
        End If

        ChamgoAdd_Row(spT, chamgoType, spCode, mTxt_chamgo.Text, ysCode, nJyDup, False, rein)

        mTxt_chamgo.Text = ""
        ' Refreshes the format label and help text for the code just used.
        Call Me.InfoDisplay(spCode)
        ChangeCertValue()
    End Sub


    '-----------------------------------------------------
    '	Function Description	:	체크 그리드로 참고사항 입력
    '-----------------------------------------------------
    Public Sub chamgoToGrid(ByVal spGubun As String, ByVal spCode As String, ByVal Chamgo As String, ByVal ysCode As String, ByVal jyDup As Integer, ByVal rein As String)
        Dim chamgoType As String
        Dim sp As FpSpread

        ' Only the trimmed copy decides the branch, while the caller's spGubun is what
        ' ChamgoAdd_Row receives.
        chamgoType = Trim(spGubun)
        If chamgoType = "2" Then    '진료내역참고입력
            If Trim(spCode) = "" Then
                spCode = "JX999"
            End If
            sp = Me.sprCham1
            ' The flag is forced to "0" for treatment-detail rows, as in the button handler.
            rein = "0"
        Else            '명세서참고입력
            ' Statement notes carry no item code or sequence, so any values the caller passed are
            ' discarded.
            ysCode = ""
            jyDup = 0
            If Trim(spCode) = "" Then
                spCode = "MX999"
            End If
            sp = Me.sprCham0
        End If
        ' This path passes True as the seventh argument, where chamgoInsert and the button handler
        ' pass False.
        ChamgoAdd_Row(sp, spGubun, spCode, Chamgo, ysCode, jyDup, True, rein)
    End Sub
    '-----------------------------------------------------
    '	Function Description	:	체크 그리드로 참고사항 입력
    '-----------------------------------------------------
    Public Sub chamgoToGrid(ByVal spGubun As String, ByVal spCode As String, ByVal Chamgo As String, ByVal ysCode As String, ByVal jyDup As Integer)
        ' Overload that defaults the flag to "0", which the six-argument version keeps unchanged
        ' for statement notes.
        chamgoToGrid(spGubun, spCode, Chamgo, ysCode, jyDup, "0")
    End Sub

    '-----------------------------------------------------
    '	Function Description	:	입력 그리드로 참고사항 입력
    '-----------------------------------------------------
    Public Sub chamgoInsert(ByVal spGubun As String, ByVal spCode As String, ByVal Chamgo As String, Optional ByVal ysCode As String = "", Optional ByVal jyDup As Integer = 0)
        Dim chamgoType As String
        Dim sp As FpSpread

        chamgoType = Trim(spGubun)
        If chamgoType = "2" Then    '진료내역참고입력
            If Trim(spCode) = "" Then
                spCode = "JX999"
            End If
            sp = Me.sprCham1
        Else            '명세서참고입력
            ysCode = ""
            jyDup = 0
            If Trim(spCode) = "" Then
                spCode = "MX999"
            End If
            sp = Me.sprCham0
        End If
        ' The flag is always "0" here, whichever grid is chosen.
        ChamgoAdd_Row(sp, spGubun, spCode, Chamgo, ysCode, jyDup, False, "0")
    End Sub

    '-----------------------------------------------------
    '	Function Description	:	참고사항 존재 확인
    '-----------------------------------------------------
    Public Function chamgoExist(ByVal spGubun As String, ByVal sspCode As String) As Boolean
        Dim chamgoType As String
        Dim sp As FpSpread
        chamgoType = Trim(spGubun)
        If chamgoType = "2" Then    '진료내역참고입력
            sp = Me.sprCham1
        Else            '명세서참고입력
            sp = Me.sprCham0
        End If

        Dim nSPRow As Long
        Dim varcheck As Boolean
        varcheck = False

        With sp.ActiveSheet
            ' When the sheet has no data, GetLastNonEmptyRow gives -1, so the loop is skipped and
            ' the result is False.
            For nSPRow = 0 To .GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                ' The match is case-insensitive. The cell value is trimmed but sspCode is not, so
                ' a code with surrounding spaces never matches.
                If UCase(Trim(.Cells(nSPRow, .Columns("분류").Index).Value)) = UCase(sspCode) Then
                    varcheck = True
                    Exit For
                End If
            Next
        End With
        chamgoExist = varcheck
    End Function

    Private Sub btn_mExit_Click(sender As Object, e As EventArgs) Handles btn_mExit.Click
        Me.Visible = False
    End Sub

    Public Sub Tab_Display(ByVal Tabindex As Integer)
        mTxt_chamgo.Visible = True
        ' The tab must be set before Com_spCode runs, because that query picks its filter from
        ' tab_Main.SelectedTabIndex.
        tab_Main.SelectedTabIndex = Tabindex
        If Tabindex = 0 Then
            LabelX1.BackColor = ConvertToRbg("0000C0")
            LabelX2.BackColor = ConvertToRbg("0000C0")
            LabelX3.BackColor = ConvertToRbg("0000C0")
            LabelX2.Text = "명세서참고입력"
            LabelX3.Text = "당월명세서참고"
            txt_Info.Text = "기타명세서 추기내역 기재" & vbLf & "※ 영문(700자), 한글(350자)"
            sprCham0.Visible = True
            sprCham1.Visible = False
            ' The Tag holds the mode whose list is loaded, so reopening the same tab skips the
            ' query.
            If com_Chamgo.Tag <> "0" Then
                Com_spCode()
            End If
            Me.com_Chamgo.Tag = "0"

        ElseIf Tabindex = 1 Then
            LabelX1.BackColor = ConvertToRbg("00C000")
            LabelX2.BackColor = ConvertToRbg("00C000")
            LabelX3.BackColor = ConvertToRbg("00C000")
            LabelX2.Text = "진료내역참고입력"
            LabelX3.Text = "당일진료내역참고"
            txt_Info.Text = "특정내역의 구분코드가 없는 경우에는 기타 줄번호(확장번호)단위의 기타내역에 기재" & vbLf & " - 평문(FreeText)" & vbLf & "※ 영문(700자), 한글(350자)"
            sprCham0.Visible = False
            sprCham1.Visible = True
            If com_Chamgo.Tag <> "1" Then
                Com_spCode()
            End If
            Me.com_Chamgo.Tag = "1"
        End If
        ' Runs on either tab so the checkbox state follows the current mode.
        SetPropertiesReInCheckBox()
    End Sub


    Public Sub ShowAndLock()
        ' 화면을 보여줍니다.
        Me.Visible = True
        ' 화면이 닫힐 때 까지 재어합니다.
        While Me.Visible
            ' Polls every 10 ms and pumps messages so the form stays responsive. The loop returns
            ' once the form is hidden, for example by btn_mExit.
            Threading.Thread.Sleep(10)
            Application.DoEvents()
        End While
    End Sub

    'Environment====================================================================================================
    Public Sub mSearch()
        Dim dt As DataTable
        Dim Query As String = ""

        With sprCode
            ' Clears the grid first, so an empty result leaves it empty instead of holding stale
            ' rows.
            .ActiveSheet.RowCount = 0
            Query = "SELECT so_code, so_name, so_myung FROM so "
            Query = Query & " WHERE so_gubun = '5' "
            Query = Query & " ORDER BY so_code ASC "

            dt = My_SELECT(DbConnection, Query, WSREC.DBDir)

            If dt.Rows.Count = 0 Then
                dt.Dispose()
                dt = Nothing
                Exit Sub
            End If
            ' Starts at -1 so the first increment writes to row 0.
            Dim nCnt As Integer = -1

            With .ActiveSheet
                .RowCount = dt.Rows.Count

                For Each dr As DataRow In dt.Rows
                    nCnt += 1

                    .Cells(nCnt, .Columns("코드").Index).Value = Trim(dr!so_code & "")
                    .Cells(nCnt, .Columns("명칭").Index).Value = Trim(dr!so_name & "")
                    .Cells(nCnt, .Columns("참고사항").Index).Value = Trim(dr!so_myung & "")

                    ' Grows each row to fit its text.
                    .Rows(nCnt).Height = .Rows(nCnt).GetPreferredHeight()

                Next
            End With

            dt.Dispose()
            dt = Nothing
        End With
    End Sub



    '-----------------------------------------------------
    '	Function Description	:	환경설정
    '-----------------------------------------------------
    Public Sub Environment_Setting()
        ' Loads the combo for whichever tab is currently selected.
        Com_spCode()
    End Sub
    '-----------------------------------------------------
    '	Function Description	:	스페셜코드 콤보박스
    '-----------------------------------------------------
    Private Sub Com_spCode()

        Dim dt As DataTable = New DataTable
        Dim Query As String = ""

        Query = ""
        ' Characters 3 to 7 of br_code become the key. For example, "07AB123" yields "AB123".
        Query += vbLf + "SELECT SUBSTRING(br_code,3,5) as Code, br_myung as Myung"
        Query += vbLf + "FROM br"
        Query += vbLf + "WHERE SUBSTRING(br_code,1, 2) = '07'"

        If tab_Main.SelectedTabIndex = 0 Then
            ' Tab 0 lists codes whose third character is not 'J', and tab 1 lists only those where
            ' it is 'J'.
            Query += vbLf + " AND SUBSTRING(br_code, 3, 1) <> 'J' "
        Else
            Query += vbLf + "AND SUBSTRING(br_code, 3, 1) = 'J'"
        End If

        Query += vbLf + "AND br_mcode <> '1'"
        Query += vbLf + "ORDER BY br_code ASC"

        dt = My_SELECT(DbConnection, Query, WSREC.DBDir)

        If dt.Rows.Count > 0 Then
            Dim myDict As New Dictionary(Of String, String)
            For ii As Integer = 0 To dt.Rows.Count - 1
                ' Dictionary.Add raises an error on a repeated key, so every derived 5-character
                ' code must be distinct.
                myDict.Add(CStr(dt.Rows(ii)("Code")), CStr(dt.Rows(ii)("Code") & Space(1) & dt.Rows(ii)("Myung")))
            Next
            com_Chamgo.DataSource = New BindingSource(myDict, Nothing)
            com_Chamgo.DisplayMember = "Value"
            com_Chamgo.ValueMember = "Key"
        Else
            com_Chamgo.DataSource = Nothing
        End If
        dt = Nothing

        ' Selects the last entry. With no data source the count is 0, so the index becomes -1 and
        ' nothing is selected.
        com_Chamgo.SelectedIndex = com_Chamgo.Items.Count - 1

    End Sub
    '-----------------------------------------------------
    '	Function Description	:	참고사항 Info
    '	Parameters        	:	spCode
    '-----------------------------------------------------
    Private Sub InfoDisplay(ByVal spCode As String)

        Dim dt As DataTable = New DataTable
        Dim Query As String = ""
        Dim infoMyung As String = ""
        Dim formMyung As String = ""

        mTxt_chamgo.Visible = True

        infoMyung = ""
        formMyung = ""

        lbl_Format.Text = ""
        lbl_Format.Text = "형식:S숫자, X:문자, V소숫점  "

        mTxt_chamgo.Text = ""

        Query = ""
        Query += vbLf + "SELECT br_etc1, br_etc2"
        Query += vbLf + "FROM br "
        ' The lookup key is '07' followed by the code, matching how Com_spCode derives codes.
        ' Backslashes and single quotes are doubled before the value is embedded in the query.
        Query += vbLf + "WHERE br_code = '07" + Replace(Replace(spCode, "\", "\\"), "'", "''") + "' "
        dt = My_SELECT(DbConnection, Query, WSREC.DBDir)

        ' When no row matches, both texts stay empty, so only the fixed format prefix is shown.
        If dt.Rows.Count > 0 Then
            infoMyung = Trim(dt.Rows(0)("br_etc1") & "")
            formMyung = Trim(dt.Rows(0)("br_etc2") & "")
        End If

        ' Runs after mTxt_chamgo has been cleared, so the mask applies to an empty field.
        SetMask(spCode)
        lbl_Format.Text = lbl_Format.Text & infoMyung
        txt_Info.Text = formMyung
        Dim ss As String = Trim(mTxt_chamgo.Text)
    End Sub

End Class
