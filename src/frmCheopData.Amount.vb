' Handles the prescription grid `spr` and the controls around it on this form. Editing the "용량"
' column recomputes each row's "계" cell and the footers from the `iiCheop` count. Leaving a "약제명"
' cell looks up its codes in `hyakjae`, and leaving a code box checks it against `hys`. Saved
' prescriptions load into `sprOrder`, where choosing a row clears the form with `Clear` and
' refills it through `DataSetting`. Cash boxes get a keyboard filter that keeps comma-formatted
' numbers within a range, and checkbox changes go into `BaseListData` only once `FormloadChk` is
' set.
Imports MySql.Data.MySqlClient
Imports cspModCommon
Imports cspModCommon.modCommon
Imports cspModels
Imports cspModComRecord
Imports cspVarSetup.clsVarSetup
Imports cspCalculateStructure.clsCalculateStructure
Imports cspModComSpread
Imports cspRefInterface.clsInterface
Imports FarPoint.Win
Imports FarPoint.Win.Spread

Partial Public Class frmCheopData
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Only rows with a non-blank "약제명" and a positive "용량" count. Each such row gets 용량 × cheop
    ''' count in "계", while the raw 용량 values are summed. With rows of 4 and 6 and a count of 20,
    ''' the rows get 80 and 120, footer "용량" gets 10 and footer "계" gets 200.
    ''' </summary>
    Private Sub GetAmount()
        With spr.Sheets(0)
            Dim CheopTotalAmount As Decimal = 0D
            Dim ChongtoAmount As Integer = CInt(iiCheop.Value)
            For Crow As Integer = 0 To .GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                ' Skipped rows keep whatever "계" value they already held.
                If Trim(.Cells(Crow, .Columns("약제명").Index).Value) = "" Then Continue For
                ' Val reads only the leading numeric part, so text that is not a number gives 0
                ' and the next check skips the row.
                Dim dblDanga As Double = Val(.Cells(Crow, .Columns("용량").Index).Value)
                If dblDanga <= 0 Then Continue For
                Dim Amount As Double = dblDanga * ChongtoAmount
                .Cells(Crow, .Columns("계").Index).Value = Amount

                ' The sum uses the single-cheop amount, so footer "용량" is the total for one cheop.
                CheopTotalAmount = CheopTotalAmount + dblDanga
            Next
            .ColumnFooter.Cells(0, .Columns("용량").Index).Value = CheopTotalAmount
            ' Multiplying the sum once gives the same figure as adding up the row "계" values.
            CheopTotalAmount = CheopTotalAmount * ChongtoAmount
            .ColumnFooter.Cells(0, .Columns("계").Index).Value = CheopTotalAmount
        End With
    End Sub

    ''' <summary>
    ''' EditChange fires while the cell is still being typed in, so totals follow each keystroke;
    ''' spr_EditModeOff recalculates again when the edit ends.
    ''' </summary>
    Private Sub spr_EditChange(sender As Object, e As EditorNotifyEventArgs) Handles spr.EditChange
        With spr.Sheets(0)
            If e.Column = .Columns("용량").Index Then
                GetAmount()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Enter is turned into a Tab keystroke through AutoItX, so focus moves to the next control in
    ''' tab order.
    ''' </summary>
    Private Sub ii_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles iiCC.KeyDown, iiPack.KeyDown, iiChongto.KeyDown, iiHaesu.KeyDown, iiCheop.KeyDown
        If e.KeyCode = Keys.Return Then
            AutoIt.AutoItX.Send("{tab}", 0)
        End If
    End Sub

    ''' <summary>
    ''' Only moves focus to btnOk; it does not click the button.
    ''' </summary>
    Private Sub txtKumak_KeyDown(sender As Object, e As KeyEventArgs) Handles txtKumak.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.btnOk.Focus()
        End If
    End Sub

    ''' <summary>
    ''' In "약제명" cells, typing adds to the existing text; in "용량" cells, typing replaces the old
    ''' number.
    ''' </summary>
    Private Sub spr_CellClick(sender As Object, e As CellClickEventArgs) Handles spr.CellClick
        With spr.Sheets(0)
            Select Case e.Column
                Case .Columns("약제명").Index
                    spr.EditModeReplace = False

                Case .Columns("용량").Index
                    spr.EditModeReplace = True
            End Select
        End With
    End Sub

    ''' <summary>
    ''' The active column decides the work: "용량" recalculates totals, and "약제명" resolves the drug
    ''' codes for that row.
    ''' </summary>
    Private Sub spr_EditModeOff(sender As Object, e As EventArgs) Handles spr.EditModeOff
        With spr.Sheets(0)
            If .ActiveColumnIndex = .Columns("용량").Index Then
                GetAmount()
            End If
            If .ActiveColumnIndex = .Columns("약제명").Index Then
                Dim mSql As String

                Dim CurRow As Integer = .ActiveRowIndex
                Dim TxtValue As String = Trim(.Cells(CurRow, .Columns("약제명").Index).Value)
                If TxtValue = "" Then
                    ' A blank name wipes the data in every column of the row. The method returns
                    ' before any lookup, and totals are not recalculated here.
                    .ClearRange(CurRow, 0, 1, .ColumnCount, True)
                    Exit Sub
                End If

                Dim SearchStr As String = ""

                ' Needs an exact name match among rows where hyj_gubun is '0'. The typed value is
                ' escaped with MySqlHelper.EscapeString before it goes into the SQL.
                mSql = " SELECT hyj_code, hyj_sungbun FROM hyakjae 
          WHERE hyj_gubun = '0' 
          AND hyj_myung = '" & MySqlHelper.EscapeString(TxtValue) & "' "

                Dim iDt As DataTable = My_SELECT(DbConnection, mSql, WSREC.DBDir)
                ' If several rows match, only the first one is used.
                If iDt.Rows.Count > 0 Then
                    SearchStr = Trim(iDt.Rows.Item(0)("hyj_sungbun") & "")
                    If Trim(SearchStr) = "" Then
                        ' A matched drug with an empty hyj_sungbun gets this fixed code in "성분코드"
                        ' instead.
                        SearchStr = "9999H1AHM"
                    End If
                    CellX(spr.Sheets(0), CurRow, "약제코드").Value = Trim(iDt.Rows.Item(0)("hyj_code") & "")
                    CellX(spr.Sheets(0), CurRow, "성분코드").Value = SearchStr

                Else
                    ' When nothing matches, both codes are cleared but the typed name stays.
                    CellX(spr.Sheets(0), CurRow, "약제코드").Value = ""
                    CellX(spr.Sheets(0), CurRow, "성분코드").Value = ""
                End If

                ' The unit is set to "g" whether or not the lookup matched.
                CellX(spr.Sheets(0), CurRow, "단위").Value = "g"
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same Enter-to-Tab behaviour as ii_KeyDown, for the two code boxes.
    ''' </summary>
    Private Sub txtYsCode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtbYsCode.KeyDown, txtjYsCode.KeyDown
        If e.KeyCode = Keys.Return Then
            AutoIt.AutoItX.Send("{tab}", 0)
        End If
    End Sub

    ''' <summary>
    ''' The box text is normalised with NumFormat, and an empty result is not checked. A code is
    ''' kept only if hys has it with ys_hmcode '0340' and it is not stopped. Otherwise a message is
    ''' shown and the box is emptied.
    ''' </summary>
    Private Sub txtbYsCode_Leave(sender As Object, e As EventArgs) Handles txtbYsCode.Leave, txtjYsCode.Leave
        Dim txtBox As DevComponents.DotNetBar.Controls.TextBoxX = sender
        Dim TxtValue As String = NumFormat(txtBox.Text)
        If TxtValue = "" Then Exit Sub

        Dim strSql As String = " SELECT 1 FROM hys "
        strSql += " WHERE ys_code = '" & MySqlHelper.EscapeString(TxtValue) & "' "
        strSql += " AND ys_hmcode = '0340' "
        ' This is a string comparison, so it follows date order only when ys_jungji and JrData.Ymd
        ' use the same fixed-width digit format.
        strSql += " AND (RTRIM(ys_jungji) = '' OR  ys_jungji > '" & JrData.Ymd & "' ) "

        Dim resDt As DataTable = My_SELECT(DbConnection, strSql, WSREC.DBDir)
        If resDt.Rows.Count = 0 Then
            Msg("등록된 약수가 코드가 존재하지 않습니다.", MessageBoxButtons.OK, 1, "")
            txtBox.Text = ""
            Exit Sub
        End If
        txtBox.Text = TxtValue
    End Sub

    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        ' Row 0 is the "새로 입력하기" row and has no record in its Tag, so selecting it only clears the
        ' form.
        Call sprOrderCheckEvent(0)
    End Sub

    ''' <summary>
    ''' Row 0 is reserved for "새로 입력하기", and the records start at row 1. Each record is kept in the
    ''' Tag of its column-0 cell. After loading, row 1 is selected, which fills the form from the
    ''' first record. An empty list hides sprOrder and Splitter1.
    ''' </summary>
    Private Sub OrderListLoad(ByVal ListCdR As List(Of hCheopDataRecord))
        With sprOrder.Sheets(0)
            Dim crow As Integer = 0
            .RowCount = 0
            ' The extra row is for the fixed new-entry row.
            .RowCount = ListCdR.Count + 1
            .Cells(crow, .Columns("처방내역").Index).Value = "새로 입력하기"
            If Not ListCdR Is Nothing AndAlso ListCdR.Count > 0 Then
                For Ix As Integer = 0 To ListCdR.Count - 1
                    crow = Ix + 1
                    Dim dRec As hCheopDataRecord = ListCdR.Item(Ix)
                    .Cells(crow, 0).Tag = dRec
                    .Cells(crow, .Columns("처방내역").Index).Value = dRec.Myung '처방명
                    .Cells(crow, .Columns("순번").Index).Value = dRec.Seq
                Next
                ' crow is above 0 whenever the loop ran at least once.
                If crow > 0 Then Call sprOrderCheckEvent(1)
            Else
                sprOrder.Visible = False
                Me.Splitter1.Visible = False
            End If
        End With
    End Sub

    Private Sub sprOrder_CellClick(sender As Object, e As CellClickEventArgs) Handles sprOrder.CellClick
        ' Clicks on the column header are ignored.
        If e.ColumnHeader Then : Exit Sub : End If
        Call sprOrderCheckEvent(e.Row)
    End Sub

    ''' <summary>
    ''' Makes "체크" behave like a radio button: True on SelRow and False on every other row up to the
    ''' last non-empty row. The selected row's form is cleared, then refilled only when the "체크"
    ''' cell's Tag holds an hCheopDataRecord.
    ''' </summary>
    Private Sub sprOrderCheckEvent(ByVal SelRow As Integer)
        With sprOrder.Sheets(0)
            For chat As Integer = 0 To .GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                If chat = SelRow Then
                    .Cells(chat, .Columns("체크").Index).Value = True
                    If TypeOf .Cells(SelRow, .Columns("체크").Index).Tag Is hCheopDataRecord Then
                        Clear(True)
                        Call DataSetting(.Cells(SelRow, .Columns("체크").Index).Tag, True)
                    Else
                        Clear(True)
                    End If
                Else
                    .Cells(chat, .Columns("체크").Index).Value = False
                End If
            Next
        End With
    End Sub

    ''' <summary>
    ''' Each box's Tag becomes "min|max", which TxtCash_KeyPress splits to get its limits. Every
    ''' call adds another pair of handlers, so calling this twice on the same box runs each handler
    ''' twice.
    ''' </summary>
    Public Sub TxtCashEvent(ByVal MinValue As Decimal, ByVal MaxValue As Decimal, ParamArray TxtObj() As Object)
        For Each aObj As Object In TxtObj
            ' The Tag is set before the type check, so an object of another type gets the Tag but
            ' no handlers.
            aObj.Tag = MinValue & "|" & MaxValue

            If TypeOf aObj Is TextBox Then
                Dim txtBox As TextBox = TryCast(aObj, TextBox)
                AddHandler txtBox.KeyPress, AddressOf TxtCash_KeyPress
                AddHandler txtBox.TextChanged, AddressOf TxtCash_TextChanged

            ElseIf TypeOf aObj Is DevComponents.DotNetBar.Controls.TextBoxX Then
                Dim txtBox As Control = TryCast(aObj, DevComponents.DotNetBar.Controls.TextBoxX)
                AddHandler txtBox.KeyPress, AddressOf TxtCash_KeyPress
                AddHandler txtBox.TextChanged, AddressOf TxtCash_TextChanged

            End If
        Next
    End Sub

    ''' <summary>
    ''' Every key except backspace is marked handled, and the text is rebuilt here by hand. Only
    ''' digits and '-' are accepted.
    ''' </summary>
    Private Sub TxtCash_KeyPress(sender As Object, e As KeyPressEventArgs)
        If sender.ReadOnly = True Then Exit Sub
        If e.KeyChar <> Chr(8) Then  ' 8 = backspace Key
            If Char.IsDigit(e.KeyChar) = False And e.KeyChar <> Chr(45) Then    '45 = - Key
                e.Handled = True
                Exit Sub
            End If

            Dim inspoint As Integer = sender.SelectionStart
            Dim inslen As Integer = sender.SelectionLength
            Dim cashRange() As String = Split(sender.Tag, "|")
            Dim minCash As Decimal = Val(cashRange(0))
            Dim maxCash As Decimal = 0
            ' Without a '|' in Tag, maxCash stays 0, so only values of 0 or below pass the range
            ' check.
            If cashRange.Length = 2 Then
                maxCash = Val(cashRange(1))
            End If

            ' '-' changes the sign only when minCash is negative. A leading minus is removed;
            ' otherwise a minus is added if the result is still at least minCash. With min -1000,
            ' "500" becomes "-500".
            If e.KeyChar = Chr(45) Then '45 = - Key
                If minCash < 0 Then
                    If (Strings.Left(sender.Text, 1) = Chr(45)) Then
                        sender.Text = Mid(sender.Text, 2)
                        sender.SelectionStart = Math.Max(0, inspoint - 1)
                    Else
                        Dim ChkText As String = e.KeyChar & sender.Text
                        If Not IsNumeric(ChkText) OrElse CDec(ChkText) >= minCash Then
                            sender.Text = e.KeyChar & sender.Text
                            sender.SelectionStart = inspoint + 1
                        End If
                    End If
                End If
                e.Handled = True
                Exit Sub
            End If
            e.Handled = True

            ' The candidate is the text with the selection replaced by the key and the commas
            ' removed. For example, "123" with the cursor at the end and '4' typed gives "1234".
            Dim leftstr As String = Strings.Left(sender.Text, inspoint)
            Dim rightstr As String = Mid(sender.Text, inspoint + inslen + 1)

            Dim NewValue As String = Replace(leftstr & e.KeyChar & rightstr, ",", "")

            If IsNumeric(NewValue) Then
                ' A value outside min..max leaves the text unchanged, because the key is already
                ' marked handled.
                If CDec(NewValue) >= minCash And CDec(NewValue) <= maxCash Then
                    sender.Text = Format(CDec(NewValue), "#,##0")
                End If
                ' The cursor skips past a comma that formatting inserts before it. "1234" has
                ' length 4, and 4 mod 3 = 1, so the cursor goes to 5, the end of "1,234". For
                ' negatives, the sign shifts the test: "-1234" has length 5, and 5 mod 3 = 2.
                If Strings.Left(NewValue, 1) = Chr(45) Then
                    If NewValue.Length > 4 And NewValue.Length Mod 3 = 2 Then
                        sender.SelectionStart = Len(leftstr & e.KeyChar) + 1
                    Else
                        sender.SelectionStart = Len(leftstr & e.KeyChar)
                    End If
                Else
                    If NewValue.Length > 3 And NewValue.Length Mod 3 = 1 Then
                        sender.SelectionStart = Len(leftstr & e.KeyChar) + 1
                    Else
                        sender.SelectionStart = Len(leftstr & e.KeyChar)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Drops a leading comma, reformats numeric text with thousands separators and puts the cursor
    ''' back. Any other text except a lone "-" is cleared. Setting Text here raises this event
    ''' again, but that nested pass finds the text already formatted.
    ''' </summary>
    Private Sub TxtCash_TextChanged(sender As Object, e As EventArgs)
        Dim MoveCursor As Integer
        If Strings.Left(sender.Text, 1) = "," Then
            sender.Text = Mid(sender.Text, 2)
            MoveCursor = -1
        End If
        If IsNumeric(sender.Text) Then
            ' The cursor position is taken before Text is reassigned, because assigning Text
            ' resets the selection.
            Dim next_Cursor As Integer = sender.SelectionStart + MoveCursor

            sender.Text = Format(CDec(sender.Text), "#,##0")
            If next_Cursor >= 0 Then
                sender.SelectionStart = next_Cursor
            End If
        ElseIf sender.Text <> "-" Then
            sender.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Keeps iiPack equal to iiHaesu × iiChongto, for example 3 × 10 = 30, whenever either value
    ''' changes.
    ''' </summary>
    Private Sub iiHaesu_ValueChanged(sender As Object, e As EventArgs) Handles iiChongto.ValueChanged, iiHaesu.ValueChanged
        iiPack.Value = iiHaesu.Value * iiChongto.Value
    End Sub

    ''' <summary>
    ''' Returns at once if hys already has ysCode. Otherwise it writes default rows keyed by ysCode
    ''' into hys, hjk and hyj with REPLACE statements. "첩약-탕제실" gets its name and bucode "01".
    ''' "첩약-병동" gets only a name, and its Nothing buCode concatenates as an empty string.
    ''' </summary>
    Private Sub ysjkSave(ByVal ysCode As String)
        Dim mSql As String = " SELECT 1 FROM hys "
        mSql = mSql & " WHERE ys_code = '" & MySqlHelper.EscapeString(ysCode) & "' "
        Dim hysDt As DataTable = My_SELECT(DbConnection, mSql, WSREC.DBDir)
        ' Only hys is checked for an existing row; hjk and hyj are written without a check.
        If hysDt.Rows.Count > 0 Then : hysDt.Dispose() : Exit Sub : End If
        hysDt.Dispose()

        Dim jkMyung As String = Nothing
        Dim buCode As String = Nothing
        Select Case ysCode
            Case "첩약-탕제실"
                jkMyung = "첩약(탕제실)" : buCode = "01"
            Case "첩약-병동"
                jkMyung = "첩약(병동)"
        End Select

        mSql = "REPLACE `hys` SET "
        mSql = mSql & "ys_code = '" & MySqlHelper.EscapeString(ysCode) & "', "
        mSql = mSql & "ys_hmcode = '0340', "
        mSql = mSql & "ys_yakgu = '1', "
        mSql = mSql & "ys_sutakgu = '', "
        mSql = mSql & "ys_yoyangno = '', "
        mSql = mSql & "ys_bunryu = '', "
        mSql = mSql & "ys_danwi = '', "
        mSql = mSql & "ys_dcode = '', "
        mSql = mSql & "ys_haesu = '', "
        mSql = mSql & "ys_ilto = '1', "
        mSql = mSql & "ys_day = '1', "
        mSql = mSql & "ys_bucode = '" & buCode & "', "
        mSql = mSql & "ys_skcode = '', "
        mSql = mSql & "ys_jungji = '', "
        mSql = mSql & "ys_yewe = '', "
        mSql = mSql & "ys_gmcode = '', "
        mSql = mSql & "ys_amp = '', "
        mSql = mSql & "ys_daycheck = '', "
        mSql = mSql & "ys_haesucheck = '', "
        mSql = mSql & "ys_yongbup = '', "
        mSql = mSql & "ys_jobang = '', "
        mSql = mSql & "ys_chamgo = '', "
        mSql = mSql & "ys_sungbun = '', "
        mSql = mSql & "ys_username = '', "
        mSql = mSql & "ys_minwg = '', "
        mSql = mSql & "ys_maxwg = '', "
        mSql = mSql & "ys_addwg = '', "
        mSql = mSql & "ys_minilto = '', "
        mSql = mSql & "ys_addilto = '', "
        mSql = mSql & "ys_wechk = '', "
        mSql = mSql & "ys_spcode = '', "
        mSql = mSql & "ys_hchk = '', "
        mSql = mSql & "ys_notldrg = '0', "
        mSql = mSql & "ys_bigup = '0', "
        mSql = mSql & "ys_bohoon = '0', "
        mSql = mSql & "ys_jinchal = '', "
        mSql = mSql & "ys_maxilto = 0, "
        mSql = mSql & "ys_notjumsu = '1', "
        mSql = mSql & "ys_childilto1 = 0, "
        mSql = mSql & "ys_childilto2 = 0, "
        mSql = mSql & "ys_childilto3 = 0, "
        mSql = mSql & "ys_childilto4 = 0, "
        mSql = mSql & "ys_subchk = '', "
        mSql = mSql & "ys_basis = '', "
        mSql = mSql & "ys_etc1 = '', "
        mSql = mSql & "ys_etc2 = '0', "
        mSql = mSql & "ys_etc3 = '00000', "
        mSql = mSql & "ys_etc4 = '0', "
        mSql = mSql & "ys_etc5 = '', "
        mSql = mSql & "ys_acctdept = '', "
        mSql = mSql & "ys_acctmyung = '', "
        mSql = mSql & "ys_etc6 = '', "
        mSql = mSql & "ys_etc7 = '', "
        mSql = mSql & "ys_etc8 = '', "
        mSql = mSql & "ys_etc9 = '', "
        mSql = mSql & "ys_etc10 = '', "
        mSql = mSql & "ys_notacting = '1' "
        My_EXECUTE(DbConnection, mSql, WSREC.DBDir)

        mSql = "REPLACE `hjk` SET "
        mSql = mSql & "jk_code = '" & MySqlHelper.EscapeString(ysCode) & "', "
        mSql = mSql & "jk_ymd = '19950101', "
        mSql = mSql & "jk_ycode = '" & MySqlHelper.EscapeString(ysCode) & "', "
        mSql = mSql & "jk_kormyung = '" & jkMyung & "', "
        mSql = mSql & "jk_engmyung = '" & jkMyung & "', "
        mSql = mSql & "jk_tejang = '', "
        mSql = mSql & "jk_bogu = '3', "
        mSql = mSql & "jk_bogasan = '1', "
        mSql = mSql & "jk_jbgu = '3', "
        mSql = mSql & "jk_jbgasan = '1', "
        mSql = mSql & "jk_sjgu = '3', "
        mSql = mSql & "jk_sjgasan = '1', "
        mSql = mSql & "jk_gHcheck = '', "
        mSql = mSql & "jk_smcheck = '', "
        mSql = mSql & "jk_naicheck = '', "
        mSql = mSql & "jk_xraycheck = '', "
        mSql = mSql & "jk_macheck = '', "
        mSql = mSql & "jk_ycodecheck = '', "

        mSql = mSql & "jk_bodanga = '0.00', "
        mSql = mSql & "jk_bokdanga = '', "
        mSql = mSql & "jk_bosdanga = '', "
        mSql = mSql & "jk_jbdanga = '0.00', "
        mSql = mSql & "jk_jbkdanga = '', "
        mSql = mSql & "jk_jbsdanga = '', "
        mSql = mSql & "jk_ildanga = '0.00', "
        mSql = mSql & "jk_noincheck = '', "
        mSql = mSql & "jk_extend = '', "
        mSql = mSql & "jk_daeche = '', "
        mSql = mSql & "jk_username = '', "
        mSql = mSql & "jk_addPct = '0', "
        mSql = mSql & "jk_minusPct = '0', "
        mSql = mSql & "jk_dur = '', "
        mSql = mSql & "jk_age = '', "
        mSql = mSql & "jk_agedanwi = '', "
        mSql = mSql & "jk_etc1 = '', "
        mSql = mSql & "jk_etc2 = '', "
        mSql = mSql & "jk_etc3 = '' "
        My_EXECUTE(DbConnection, mSql, WSREC.DBDir)

        mSql = "REPLACE `hyj` SET "
        mSql = mSql & "ys_code = '" & MySqlHelper.EscapeString(ysCode) & "', "
        mSql = mSql & "jk_ycode = '" & MySqlHelper.EscapeString(ysCode) & "', "
        mSql = mSql & "jk_kormyung = '" & jkMyung & "', "
        mSql = mSql & "ys_hcode = '03', "
        mSql = mSql & "ys_mcode = '40', "
        mSql = mSql & "jk_bodanga = '0.00', "
        mSql = mSql & "jk_tejang = '', "
        mSql = mSql & "ys_yewe = '', "
        mSql = mSql & "jk_bogu = '3', "
        mSql = mSql & "jk_bogasan = '1', "
        mSql = mSql & "jk_ymd = '19950101', "
        mSql = mSql & "ys_jungji = '', "
        mSql = mSql & "ys_bunryu = '', "
        mSql = mSql & "ys_yakgu = '1', "
        mSql = mSql & "ys_wechk = '', "
        mSql = mSql & "ys_hchk = '', "
        mSql = mSql & "ys_notldrg = '0', "
        mSql = mSql & "ys_bigup = '0', "
        mSql = mSql & "ys_bohoon = '0', "
        mSql = mSql & "ys_jinchal = '', "
        mSql = mSql & "ys_notjumsu = '1', "
        mSql = mSql & "ys_basis = '', "
        mSql = mSql & "ys_etc1 = '', "
        mSql = mSql & "ys_etc2 = '', "
        mSql = mSql & "ys_etc3 = '' "
        My_EXECUTE(DbConnection, mSql, WSREC.DBDir)
    End Sub

    Private Sub JaboCodeDisplay()
        ' The box shows only when chkJaboCode is checked and Yuhyung is "07" or "08". The label
        ' reads "자보" for "07" and "산재" otherwise.
        Dim visible As Boolean = chkJaboCode.Checked AndAlso (JrData.Yuhyung = "07" Or JrData.Yuhyung = "08")
        lbljYsCode.Visible = visible
        txtjYsCode.Visible = visible
        lbljYsCode.Text = (If(JrData.Yuhyung = "07", "자보", "산재")) & "청구코드"
    End Sub

    ''' <summary>
    ''' Copies the three checkbox states into BaseListData.첩약; nothing in this method writes to the
    ''' database.
    ''' </summary>
    Private Sub BaseListSave()
        BaseListData.첩약.자보청구사용 = chkJaboCode.Checked
        BaseListData.첩약.병동코드사용 = chkWardCode.Checked
        BaseListData.첩약.자보탕전료사용 = chk탕전료사용.Checked
    End Sub

    Private Sub chkJaboCode_CheckedChanged(sender As Object, e As EventArgs) Handles chkJaboCode.CheckedChanged
        ' The FormloadChk gate stops checkbox changes made while the form loads from saving
        ' settings or refreshing the display.
        If FormloadChk Then
            BaseListSave()
            JaboCodeDisplay()
        End If
    End Sub

    Private Sub chkWardCode_CheckedChanged(sender As Object, e As EventArgs) Handles chkWardCode.CheckedChanged
        If FormloadChk Then
            BaseListSave()
        End If
    End Sub

    Private Sub chk탕전료사용_CheckedChanged(sender As Object, e As EventArgs) Handles chk탕전료사용.CheckedChanged
        If FormloadChk Then
            Me.BaseListSave()
            Call 탕전료Visible()
        End If
    End Sub

    ''' <summary>
    ''' Shows or hides the label and box together, following the checkbox.
    ''' </summary>
    Private Sub 탕전료Visible()
        lblTYsCode.Visible = chk탕전료사용.Checked
        txtTYsCode.Visible = chk탕전료사용.Checked
    End Sub

    Private Sub bBtn사용자코드가져오기_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles bBtn사용자코드가져오기.ItemClick

        ' The controller is built around the dialog before it is shown modally. After it closes,
        ' the user list is reloaded only if the "사용자처방" tab is selected.
        Dim fform = New FrmCheopGetCode
        Dim FUc = New CheopGetCodeController(fform, _currentUser)
        fform.ShowDialog()
        fform.Dispose()

        If tabList.SelectedTab.Text = "사용자처방" Then ListLoad_User("", False)

    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        ListLoad("")
    End Sub

    Private Sub cmb탕전유형_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmb탕전유형.SelectedIndexChanged
        Dim barunCode As String = CStr(csCombo.SelectedValue(cmb탕전유형, 0))

        ' The institution combo is disabled when the selected 탕전 type value is "01".
        cmb탕전기관.Enabled = Trim(barunCode) <> "01"
    End Sub

    Private Sub btn변증코드_Click(sender As Object, e As EventArgs) Handles btn처방방제분류.Click, btn변증코드.Click
        ' The button's tag gives the code kind passed to the picker.
        herbsCarCodesShow(sender.tag)

    End Sub

    Private Sub herbsCarCodesShow(ByVal codeIndex As String)

        ' Using disposes the picker on every exit, including the early Exit Sub paths.
        Using vform As New frmHerbsCarCodes With {.codeIndex = codeIndex, .classCode = ""}
        vform.firstSetting()
        vform.ShowDialog()

        ' A non-empty message from cfs_GetCheopCodeMatchKeyNumber rejects the picked code, and no
        ' combo is changed.
        Dim checkCode = cfs_GetCheopCodeMatchKeyNumber(codeIndex, vform.classCode)
        If Trim(checkCode.message) <> "" Then
            Exit Sub
        End If

        Dim classCode As String = vform.classCode
        If Trim(classCode) = "" Then Exit Sub

        Dim selectedPosition As String = Trim(codeIndex)
        ' "변증코드" fills cmb변증코드, and any other kind fills cmb처방방제분류.
        Select Case selectedPosition
            Case "변증코드" : csCombo.SelectedValue(cmb변증코드, 0) = classCode
            Case Else : csCombo.SelectedValue(cmb처방방제분류, 0) = classCode
        End Select
        End Using
    End Sub


End Class
