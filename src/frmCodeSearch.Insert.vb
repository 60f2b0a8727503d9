' Handles the search form's menu, tooltip, scroll and colour events for the two result grids, and
' copies selected diagnosis codes and bundles into tables keyed by the value selected in
' Public_Main.com_Jinchal. Right-clicking a sprSeek2 row enables the save or the delete menu item
' according to opt_jSang1; those items then write to or delete from SKQTABLE, and the bBtn
' handlers do the same for MCTABLE. Sending rows back to the caller goes through DataInsert, which
' routes each record by fGubun and the record's own flags. The colour editors share FormLoadChk
' with SetEditMcCodeColor, which clears it while it loads them. String values read from the grids
' and the combo are passed through SqlValue before being placed inside quoted SQL literals.
Imports cspModCommon
Imports cspModCommon.modCommon
Imports cspVarSetup.modVarSetup
Imports cspModComSpread.modComSpread
Imports System.Runtime.CompilerServices
Imports MySql.Data.MySqlClient

Partial Public Class frmCodeSearch
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Numbering starts at 1 and counts up, so 코드=1, 명칭=2, 약수가코드=3 and 약수가명칭=4.
    ''' </summary>
    Private Enum Search
        코드 = 1
        명칭
        약수가코드
        약수가명칭
    End Enum

    ''' <summary>
    ''' Nothing is returned unchanged, so the concatenation puts nothing between the quotes. Any
    ''' other value goes through MySqlHelper.EscapeString, which escapes quote and backslash
    ''' characters so the value stays inside the single-quoted literal it is placed in.
    ''' </summary>
    Private Shared Function SqlValue(ByVal value As String) As String
        If value Is Nothing Then Return value
        Return MySqlHelper.EscapeString(value)
    End Function

    ''' <summary>
    ''' Reads the grid row into a record. In the "묶음별" view, gu is tested before gubun, both without
    ''' regard to case, so a record with gu "M" goes to Read_Mc even if its gubun is "B". Every
    ''' other record, and every record in other views, ends at Read_Code.
    ''' </summary>
    Private Sub DataInsert(ByVal Row As Integer)

        Dim record = GetCallVariableModel_Seek2(Row)
        Select Case fGubun
            Case "묶음별"
                If UCase(record.gu) = "M" Then
                    IPublicMain.Read_Mc(record)
                    Exit Sub
                ElseIf UCase(record.gubun) = "B" Then
                    Public_Main.frmSkcodes.CodeRecord(record)
                    Exit Sub
                End If
            Case Else
        End Select

        IPublicMain.Read_Code(record)

    End Sub

#Region "진료실 상병 추가"
    Private Sub sprSeek2_CellClick(ByVal sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprSeek2.CellClick
        ' Clicks that report a negative row index are ignored before any sorting or menu handling.
        If e.Row < 0 Then Exit Sub
        ' Both operands are Boolean, so the non-short-circuit And acts as a plain logical AND.
        ' Left clicks on a header sort the grid, and right clicks open a menu.
        If e.ColumnHeader And e.Button = MouseButtons.Left Then
            SpreadSort(sprSeek2, e)
        ElseIf e.Button = MouseButtons.Right Then
            ' The active cell is moved to the clicked cell before the menu opens, because both
            ' menu handlers act on ActiveRowIndex rather than on the clicked row.
            If Strings.Right(Public_Main.PGNAME, 3) = "진료실" AndAlso fGubun = "상병별" Then
                sprSeek2.Sheets("상병별").SetActiveCell(e.Row, e.Column)

                ' The save and delete handlers check opt_jSang1 and opt_jSang2 again themselves,
                ' so enabling the items here only controls what the menu offers.
                If opt_jSang1.Checked Then
                    진료실상병으로저장.Enabled = True
                    진료실상병삭제.Enabled = False
                Else
                    진료실상병으로저장.Enabled = False
                    진료실상병삭제.Enabled = True
                End If

                ctmsSeek2Sk.Show(Cursor.Position)
            ElseIf fGubun = "묶음별" Then
                ' The bundle menu appears only when IsBlockedSpread reports true for the active
                ' sheet, which is the same test 묶음블럭추가_Click repeats.
                If IsBlockedSpread(sprSeek2, sprSeek2.ActiveSheetIndex) Then
                    ctmsSeek2McBlocked.Show(Cursor.Position)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Looks up the newest SKTABLE version of the code that is not after the schedule date. It then
    ''' copies that version's names, chcode and kwamok into SKQTABLE for the selected value, unless
    ''' that code and value pair is already there.
    ''' </summary>
    Private Sub 진료실상병으로저장_Click(ByVal sender As Object, e As EventArgs) Handles 진료실상병으로저장.Click
        Dim Sql As String
        Dim Dt As DataTable
        Dim Code As String = ""
        Dim jChal As String = Public_Main.com_Jinchal.SelectedValue
        ' A fixed-width yyyyMMdd string makes the text comparison on sk_ymd follow the order of
        ' the dates.
        Dim Ymd As String = Format(Public_Main.Schedule, "yyyyMMdd")

        Dim Kormyung As String = ""
        Dim Engmyung As String = ""
        Dim Chcode As String = ""
        Dim Kwamok As String = ""

        With sprSeek2.Sheets("상병별")
            Dim aaa As Integer = .ActiveRowIndex

            ' Dots are stripped from the displayed code, so "A01.0" is queried and stored as
            ' "A010".
            Code = Replace(.Cells(aaa, .Columns("코드").Index).Value, ".", "")
            If opt_jSang1.Checked Then
                Sql = " SELECT sk_ymd, sk_kormyung, sk_engmyung, sk_chcode, sk_kwamok "
                Sql &= " FROM " & SKTABLE
                Sql &= " WHERE sk_code = '" & SqlValue(Code) & "'"
                Sql &= " AND sk_ymd <= '" & Ymd & "' "
                ' Descending order puts the latest version on or before Ymd in Rows(0), which is
                ' the only row that is read.
                Sql &= " ORDER BY sk_ymd DESC "
                Dt = My_SELECT(DbConnection, Sql, WSREC.DBDir)
                ' With no version on or before the date, the handler returns without any message.
                If Dt.Rows.Count = 0 Then
                    Dt = Nothing : Exit Sub
                Else
                    Kormyung = Dt.Rows(0)("sk_kormyung")
                    Engmyung = Dt.Rows(0)("sk_engmyung")
                    Chcode = Dt.Rows(0)("sk_chcode")
                    Kwamok = Dt.Rows(0)("sk_kwamok")
                End If
                Dt = Nothing

                ' The existence check limits the REPLACE below to inserts, so an existing code and
                ' value pair is reported to the user rather than overwritten.
                Sql = " SELECT sk_code FROM " & SKQTABLE
                Sql &= " WHERE sk_code = '" & SqlValue(Code) & "' "
                Sql &= " AND sk_jinchal = '" & SqlValue(jChal) & "' "
                Dt = My_SELECT(DbConnection, Sql, WSREC.DBDir)
                If Dt.Rows.Count = 0 Then
                    Sql = "REPLACE INTO " & SKQTABLE & "("
                    Sql &= " sk_code, sk_jinchal, sk_kormyung, sk_engmyung, sk_chcode, sk_kwamok, sk_username "
                    Sql &= " ) VALUES ( "
                    Sql &= "   '" & SqlValue(Code) & "', '" & SqlValue(jChal) & "', '" & SqlValue(Kormyung) & "', '" & SqlValue(Engmyung) & "','" & SqlValue(Chcode) & "','" & SqlValue(Kwamok) & "','" & Public_Main.mUsrR.ID & " " & "' "

                    Sql &= " ) "
                    My_EXECUTE(DbConnection, Sql, WSREC.DBDir)
                    Msg("저장되었습니다.", MessageBoxButtons.OK, 1, "")
                Else
                    Msg("이미 등록된 코드입니다.!!!", MessageBoxButtons.OK, 1, "")
                End If

                Dt = Nothing
            End If

        End With
    End Sub

    ''' <summary>
    ''' Works only while opt_jSang2 is checked. It deletes the SKQTABLE row for the code and the
    ''' selected value, then removes the grid row so the list matches without a new query.
    ''' </summary>
    Private Sub 진료실상병삭제_Click(ByVal sender As Object, e As EventArgs) Handles 진료실상병삭제.Click
        Dim Sql As String
        Dim Code As String = ""
        Dim jChal As String = ""

        With sprSeek2.Sheets("상병별")
            Dim Row As Integer = .ActiveRowIndex
            ' A negative ActiveRowIndex means no row is active, so nothing is deleted.
            If Row < 0 Then Exit Sub

            Code = Replace(.Cells(Row, .Columns("코드").Index).Value, ".", "")

            If opt_jSang2.Checked Then
                jChal = Public_Main.com_Jinchal.SelectedValue

                Sql = " DELETE FROM " & SKQTABLE & ""
                Sql &= " WHERE sk_code = '" & SqlValue(Code) & "' "
                Sql &= " AND sk_jinchal = '" & SqlValue(jChal) & "' "
                My_EXECUTE(DbConnection, Sql, WSREC.DBDir)
                Msg("삭제되었습니다.", MessageBoxButtons.OK, 1, "")
                .RemoveRows(Row, 1)
            End If
        End With
    End Sub
#End Region

    ''' <summary>
    ''' Every row selected in the active column of "묶음별" is passed to DataInsert, from top to
    ''' bottom. Nothing happens unless the sheet passes IsBlockedSpread.
    ''' </summary>
    Private Sub 묶음블럭추가_Click(ByVal sender As Object, e As EventArgs) Handles 묶음블럭추가.Click

        If IsBlockedSpread(sprSeek2, sprSeek2.ActiveSheetIndex) = False Then Return

        With sprSeek2.Sheets("묶음별")
            For i As Integer = 0 To .RowCount - 1
                If .IsSelected(i, .ActiveColumnIndex) Then DataInsert(i)
            Next
        End With

    End Sub

    Private Sub btnAndOR_Click(sender As Object, e As EventArgs) Handles btnAndOR.Click
        ' Any text other than "AND" becomes "AND", so the button settles into a two-state toggle.
        btnAndOR.Text = IIf(btnAndOR.Text = "AND", "OR", "AND")
    End Sub

    ''' <summary>
    ''' FormLoadChk is false while controls are being filled, and the handler skips its work then.
    ''' Otherwise the AND/OR panel appears only for search types whose text ends in "명칭".
    ''' </summary>
    Private Sub cmbSeek2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSeek2.SelectedIndexChanged
        If FormLoadChk = False Then Exit Sub

        '명칭검색
        pnlSeek2AndOr.Visible = Strings.Right(cmbSeek2.Text, 2) = "명칭"
    End Sub

#Region "sprSeek2_TopChange 상단스핀 누르면 계속 추가"
    Private Sub sprSeek2_TopChange(ByVal sender As Object, e As FarPoint.Win.Spread.TopChangeEventArgs) Handles sprSeek2.TopChange

        ' While canTopChange is false, scrolling never triggers a fetch.
        If canTopChange = False Then Exit Sub

        Dim row As Integer = sprSeek2.GetViewportBottomRow(0)
        Dim sp As FarPoint.Win.Spread.SheetView = sprSeek2.ActiveSheet

        ' More rows are fetched only when the viewport's bottom row is the sheet's last row,
        ' so ordinary scrolling higher up does nothing.
        If row <= 0 OrElse row <> sp.RowCount - 1 Then Exit Sub

        ' Only the "상병별" view loads more rows. codeQuery receives the trimmed code of the last
        ' loaded row together with True.
        Select Case fGubun
            Case "상병별"
                Dim xCode As String = Trim(sp.Cells(sp.RowCount - 1, sp.Columns("코드").Index).Value)
                codeQuery(cmbSeek2.Text, xCode, True, "", "", "")
            Case Else
                Exit Sub
        End Select
    End Sub
#End Region

    Private Sub txtSeek2_TextChanged(sender As Object, e As EventArgs) Handles txtSeek2.TextChanged
        ' "영문명칭" also ends with "명칭", so the check still passes after switching and the type keeps
        ' following the text as the user types. Trimmed empty text or Korean text selects "명칭",
        ' and anything else selects "영문명칭".
        If fGubun = "상병별" AndAlso Strings.Right(cmbSeek2.Text, 2) = "명칭" Then
            Dim temp As String = Trim(CType(txtSeek2, TextBox).Text)
            If temp = "" OrElse isKorean(temp) Then
                cmbSeek2.Text = "명칭"
            Else
                cmbSeek2.Text = "영문명칭"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Hovering over either name column of "상병별" shows both names of that row in a single tip, each
    ''' under its own header line. The tip starts with an empty line.
    ''' </summary>
    Private Sub sprSeek2_TextTipFetch(sender As Object, e As FarPoint.Win.Spread.TextTipFetchEventArgs) Handles sprSeek2.TextTipFetch
        If fGubun <> "상병별" Then Exit Sub

        With sprSeek2.Sheets("상병별")
            If .RowCount = 0 Then Exit Sub

            Const KMC = "명칭"
            Const EMC = "영문명칭"
            Dim kc = .Columns(KMC).Index
            Dim ec = .Columns(EMC).Index

            If e.Column <> kc AndAlso e.Column <> ec Then Exit Sub

            Dim kh = CStr(.ColumnHeader.Cells(0, kc).Value)
            ' A header reading exactly "명칭" is shown as "한글명칭", and any other header text is used
            ' as it is.
            If kh = KMC Then kh = "한글" & KMC

            Dim eh = CStr(.ColumnHeader.Cells(0, ec).Value)
            ' The second header is compared with KMC as well, so it is renamed only if it also
            ' reads "명칭".
            If eh = KMC Then eh = "한글" & KMC

            Dim lst = New List(Of String)
            lst.Add("")
            lst.Add(String.Format(" ━━ {0} ━━", kh))
            lst.Add(String.Format("{0}{1}", .Cells(e.Row, kc).Value, vbCrLf))
            lst.Add(String.Format(" ━━ {0} ━━", eh))
            lst.Add(String.Format("{0}{1} ", .Cells(e.Row, ec).Value, vbCrLf))

            e.ShowTip = True
            e.TipText = Join(lst.ToArray, vbCrLf)
        End With
    End Sub

    ''' <summary>
    ''' The tip text depends on the active sheet's name. Any sheet not listed still shows a tip, and
    ''' its title is empty.
    ''' </summary>
    Private Sub sprSeek1_TextTipFetch(sender As Object, e As FarPoint.Win.Spread.TextTipFetchEventArgs) Handles sprSeek1.TextTipFetch
        If e.ColumnHeader Then Exit Sub

        Dim Gubun As String = sprSeek1.ActiveSheet.SheetName
        Dim nmCol As Integer = -1
        Dim titleTip = ""

        With sprSeek1.ActiveSheet
            If .RowCount = 0 Then Exit Sub

            Select Case Gubun
                Case "분류별"
                    nmCol = .Columns("명칭").Index
                    If 1 < e.Column Then
                        e.ShowTip = False
                        Exit Sub
                    Else
                        ' In "분류별" only columns 0 and 1 get a tip. It shows 명칭 when 분류 is "00" or
                        ' 명칭 is non-empty, otherwise 분류 itself. Or evaluates both cells.
                        If CellX(sprSeek1.ActiveSheet, e.Row, "분류").Value = "00" Or CellX(sprSeek1.ActiveSheet, e.Row, nmCol).Value <> "" Then
                            titleTip = CStr(.Cells(e.Row, nmCol).Value)
                        Else
                            titleTip = CStr(CellX(sprSeek1.ActiveSheet, e.Row, "분류").Value)
                        End If
                    End If
                Case "상병별"
                    nmCol = .Columns("분류명칭").Index
                    If e.Column <> nmCol Then
                        e.ShowTip = False
                        Exit Sub
                    Else
                        titleTip = CStr(.Cells(e.Row, nmCol).Value)
                    End If
                Case "묶음별"
                    nmCol = .Columns("명칭").Index
                    If e.Column <> nmCol Then
                        e.ShowTip = False
                        Exit Sub
                    Else
                        titleTip = CStr(.Cells(e.Row, nmCol).Value)
                    End If
                Case Else
            End Select

            e.ShowTip = True
            e.TipText = vbCrLf & titleTip & vbCrLf & " "
        End With
    End Sub

    ''' <summary>
    ''' Works only while opt_jSang1 is checked and after a Yes to the prompt. It copies an existing
    ''' MCTABLE row of the bundle code, replacing mc_jinchal with the selected value, unless that
    ''' code and value pair already exists.
    ''' </summary>
    Private Sub bBtn진료실묶음저장_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bBtn진료실묶음저장.ItemClick
        Dim Sql As String
        Dim jChal As String = Public_Main.com_Jinchal.SelectedValue
        Dim isHanbang As Boolean = Public_Main.Hanbang

        With sprSeek1.Sheets("묶음별")
            If opt_jSang1.Checked Then
                Dim Row As Integer = .ActiveRowIndex
                Dim Code As String = Trim(.Cells(Row, .Columns("묶음코드").Index).Value)
                Dim myung As String = Trim(.Cells(Row, .Columns("명칭").Index).Value)
                If Msg("묶음코드:" & Code & "(" & myung & ") 을 진료실 묶음으로 등록하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.No Then Exit Sub

                Sql = " SELECT * FROM " & MCTABLE
                Sql &= " WHERE mc_code = '" & SqlValue(Code) & "' "
                Sql &= " AND mc_jinchal = '" & SqlValue(jChal) & "' "
                If My_SELECT(DbConnection, Sql, WSREC.DBDir).Rows.Count > 0 Then
                    Msg("이미 진료실 묶음으로 등록된 자료입니다.!!", MessageBoxButtons.OK, 1, "")
                    Exit Sub
                End If

                Sql = " REPLACE INTO " & MCTABLE & "("
                ' When Public_Main.Hanbang is True, mc_etc7 to mc_etc10 are left out. The IIf in
                ' the column list and the one in the SELECT list must stay identical so the two
                ' lists keep the same count.
                Sql &= " mc_code, mc_jinchal, mc_hmcode, mc_jungji, mc_myung, mc_username, mc_chk, mc_bu, mc_grpcheck, mc_lgroup, mc_lgroupname, mc_mgroup, mc_mgroupname, mc_sgroup, mc_sgroupname, mc_etc1, mc_etc2, mc_etc3, mc_etc4, mc_etc5, mc_etc6 " & IIf(isHanbang, "", " , mc_etc7, mc_etc8, mc_etc9, mc_etc10 ")
                Sql &= " ) "
                Sql &= " SELECT mc_code, '" & SqlValue(jChal) & "', mc_hmcode, mc_jungji, mc_myung, mc_username, mc_chk, mc_bu, mc_grpcheck, mc_lgroup, mc_lgroupname, mc_mgroup, mc_mgroupname, mc_sgroup, mc_sgroupname, mc_etc1, mc_etc2, mc_etc3, mc_etc4, mc_etc5, mc_etc6 " & IIf(isHanbang, "", " , mc_etc7, mc_etc8, mc_etc9, mc_etc10 ")
                Sql &= " FROM " & MCTABLE
                ' LIMIT 1 copies a single source row even when the code exists under several
                ' mc_jinchal values.
                Sql &= " WHERE mc_code = '" & SqlValue(Code) & "' LIMIT 1 "
                My_EXECUTE(DbConnection, Sql, WSREC.DBDir)
                Msg("저장되었습니다.", MessageBoxButtons.OK, 1, "")
            End If
        End With
    End Sub

    ''' <summary>
    ''' Works only while opt_jSang2 is checked and after a Yes to the prompt. It deletes the bundle
    ''' row for the selected value and removes it from the grid.
    ''' </summary>
    Private Sub bBtn진료실묶음삭제_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bBtn진료실묶음삭제.ItemClick
        Dim Sql As String
        Dim jChal As String = Public_Main.com_Jinchal.SelectedValue

        With sprSeek1.Sheets("묶음별")
            If opt_jSang2.Checked Then
                Dim Row As Integer = .ActiveRowIndex
                Dim Code As String = Trim(.Cells(Row, .Columns("묶음코드").Index).Value)
                Dim myung As String = Trim(.Cells(Row, .Columns("명칭").Index).Value)
                If Msg("진료실로 등록된 묶음코드:" & Code & "(" & myung & ") 을 삭제하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.No Then Exit Sub

                Sql = " DELETE FROM " & MCTABLE
                Sql &= " WHERE mc_code = '" & SqlValue(Code) & "' "
                Sql &= " AND mc_jinchal = '" & SqlValue(jChal) & "' "
                My_EXECUTE(DbConnection, Sql, WSREC.DBDir)
                Msg("삭제되었습니다.", MessageBoxButtons.OK, 1, "")
                .RemoveRows(Row, 1)
            End If
        End With
    End Sub

#Region "묶음 색깔 변경 관련"
    ''' <summary>
    ''' An empty sheet yields "". The default of -1 stands for the active row.
    ''' </summary>
    Private Function GetMcCodeByRow(Optional row As Integer = -1) As String
        Dim sp As FarPoint.Win.Spread.SheetView = sprSeek1.Sheets("묶음별")
        If sp.RowCount = 0 Then Return ""

        If row = -1 Then
            row = sp.ActiveRowIndex
        End If

        Return Trim(CellX(sp, row, "묶음코드").Value)
    End Function

    Private Function ColorToRGBString(color As Color) As String
        ' Alpha is dropped, so Color.FromArgb(128, 255, 128, 0) is stored as "255,128,0".
        Return String.Format("{0},{1},{2}", color.R, color.G, color.B)
    End Function

    ''' <summary>
    ''' With id left as Nothing the shared colour is saved, and with UserId the user's own colour is
    ''' saved. If Save returns False, the row is not repainted and no message appears.
    ''' </summary>
    Private Sub SaveMcCodeColor(color As Color, Optional id As String = Nothing)
        Dim code As String = GetMcCodeByRow()
        Dim repo = New CodeColorModel With {
            .Code = code,
            .Table = Me.MCTABLE,
            .Rgb = ColorToRGBString(color),
            .Id = id
        }

        If CodeColorRepository.Save(repo) = False Then Exit Sub

        Dim sp As FarPoint.Win.Spread.SheetView = sprSeek1.Sheets("묶음별")
        ' The user's colour takes priority. Comparing with Nothing tests for an empty Color, and
        ' in that case the shared colour is used instead.
        Dim newColor As Color = GetMcCodeColor(code, UserId)

        If newColor = Nothing Then newColor = GetMcCodeColor(code)

        sp.Rows(sp.ActiveRowIndex).BackColor = newColor

        Msg("저장되었습니다.", MessageBoxButtons.OK, 1, "")
    End Sub
    ''' <summary>
    ''' Both the shared and the per-user lookups go through CodeColorRepository.GetColor with
    ''' MCTABLE, and id Nothing selects the shared colour.
    ''' </summary>
    Private Function GetMcCodeColor(mcCode As String, Optional id As String = Nothing) As Color
        Return CodeColorRepository.GetColor(Me.MCTABLE, mcCode, id, 0)
    End Function

    Private Function SetEditMcCodeColor() As Color
        Dim code As String = GetMcCodeByRow()

        ' Clearing FormLoadChk makes both EditValueChanged handlers exit while the editors are
        ' filled, so loading a colour does not save it again.
        FormLoadChk = False

        Me.bEdit묶음색상전체.EditValue = GetMcCodeColor(code)
        Me.bEdit묶음색상ID.EditValue = GetMcCodeColor(code, UserId)

        FormLoadChk = True
    End Function

    Private Sub bEdit묶음색상전체_EditValueChanged(sender As Object, e As EventArgs) Handles bEdit묶음색상전체.EditValueChanged
        If FormLoadChk = False Then Exit Sub

        ' Saves the shared colour for the active bundle row.
        SaveMcCodeColor(CType(Me.bEdit묶음색상전체.EditValue, Color))
    End Sub

    Private Sub bEdit묶음색상ID_EditValueChanged(sender As Object, e As EventArgs) Handles bEdit묶음색상ID.EditValueChanged
        If FormLoadChk = False Then Exit Sub

        ' Saves the colour for the current user only, and that colour overrides the shared one
        ' when rows are painted.
        SaveMcCodeColor(CType(Me.bEdit묶음색상ID.EditValue, Color), UserId)
    End Sub
#End Region

    Private Sub txtSeek1_Enter(sender As Object, e As EventArgs) Handles txtSeek1.Enter
        ' When the setting is on, entering the box switches the IME to alphanumeric input.
        If SettingsBool.전체진료실_묶음탭검색영문기본 Then
            txtSeek1.ImeMode = ImeMode.Alpha
        End If
    End Sub

End Class
