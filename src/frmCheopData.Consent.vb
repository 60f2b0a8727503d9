' Handles the herbal-order screen's consent, reason and herb-water code inputs, and shows lists of
' past herbal orders. The herb-water code box can be filled in two ways: by picking from a search
' dialog, or by typing a code that is checked against the hys table when the box loses focus. The
' reason dialog appends what was picked to txtReason instead of replacing it. The order-list
' buttons share one handler and read the current patient from JrData.
Imports FarPoint.Win.Spread
Imports cspControls
Imports cspModCommon
Imports cspModCommon.modCommon
Imports cspCalculateStructure.clsCalculateStructure
Imports System.ComponentModel.DataAnnotations
Imports cspVarSetup.clsVarSetup

Partial Public Class frmCheopData
    Inherits DevComponents.DotNetBar.OfficeForm

    Private Sub btnConsent_Click(sender As Object, e As EventArgs) Handles btnConsent.Click
        ' The chart number, visit date and current user are passed straight through from JrData
        ' and the form's user field.
        herbsCarContentShow(JrData.Chart, JrData.Ymd, _currentUser)
    End Sub

    Private Sub txtTYsCode_ButtonCustomClick(sender As Object, e As EventArgs) Handles txtTYsCode.ButtonCustomClick
        Dim obj As Object = DllReflection("cspSeek.dll", "clsSeek")

        Dim Code As String = ""

        ' The search object is late-bound, so a wrong member name or argument count only shows up
        ' at run time.
        obj.YsSearch(WSREC, DbConnection, "항목코드", "0451", Code, "H")

        ' The box is overwritten only when the search gives back a non-empty code, so an empty
        ' result leaves what was typed in place.
        If Code <> "" Then
            CType(CType(sender, DevComponents.DotNetBar.Controls.TextBoxX), TextBox).Text = Code
        End If
    End Sub

    Private Sub txtTYsCode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtTYsCode.KeyDown
        If e.KeyCode = Keys.Return Then
            ' Enter is turned into a Tab keystroke, which moves focus away and so runs the Leave
            ' check below.
            AutoIt.AutoItX.Send("{tab}")
        End If
    End Sub

    Private Sub txtTYsCode_Leave(sender As Object, e As EventArgs) Handles txtTYsCode.Leave
        Dim mArgBox As DevComponents.DotNetBar.Controls.TextBoxX = sender
        Dim Code As String = modCommon.NumFormat(CType(mArgBox, TextBox).Text)
        Dim Sql As String
        Dim dt As DataTable

        ' An empty box is skipped, so clearing the field is always accepted without a query.
        If Code <> "" Then
            Sql = " SELECT 1 FROM hys "
            Sql = Sql & " WHERE ys_code = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Code) & "' "
            Sql = Sql & " AND ys_hmcode = '0451' "
            ' A code passes if its stop value is blank or compares as text greater than the visit
            ' date. When JrData.Ymd is Nothing the comparison is against an empty string, so any
            ' non-blank stop value also passes.
            Sql = Sql & " AND (RTRIM(ys_jungji) = '' OR  ys_jungji > '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(JrData.Ymd, "")) & "' ) "

            dt = My_SELECT(DbConnection, Sql, WSREC.DBDir)

            ' On no match the box is cleared, so an unknown code never stays in the field.
            If dt.Rows.Count = 0 Then
                modCommon.Msg("등록된 약수가 코드가 존재하지 않습니다.")
                CType(mArgBox, TextBox).Text = ""
                Exit Sub
            End If

            dt.Dispose()
            dt = Nothing

            ' Writing the value back stores the NumFormat-normalised form of what the user typed.
            CType(mArgBox, TextBox).Text = Code
        End If
    End Sub

    Private Sub btnReason_Click(sender As Object, e As EventArgs) Handles btnReason.Click
        herbsCarReasonShow()
    End Sub

    Private Sub herbsCarReasonShow()
        Dim frm = New frmHerbsCarReasons
        ' Resetting the result before the dialog opens means that closing it without a choice
        ' gives a blank value, and nothing is appended.
        frm.herbsCarReason = ""
        frm.firstSetting()
        frm.ShowDialog()

        Dim value = frm.herbsCarReason

        If Trim(value) <> "" Then
            txtReason.Text = If(Trim(txtReason.Text) = "", value, txtReason.Text & vbCrLf & value) '내용을 추가함
        End If

    End Sub

    Private Sub sprListUser_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprListUser.CellClick

    End Sub

    Private Sub iiCheop2_ValueChanged(sender As Object, e As EventArgs) Handles iiCheop.ValueChanged
        ' The amount is recalculated only once FormloadChk is True, so values set while the form
        ' is loading don't start a recalculation.
        If FormloadChk = True Then GetAmount()
    End Sub


    Private Sub iiCheop_Enter(sender As Object, e As EventArgs) Handles iiCheop.Enter
        ' Selecting the whole text on entry and on click lets a new count replace the old one
        ' instead of being inserted into it.
        iiCheop.Select(0, iiCheop.Text.Length)
    End Sub

    Private Sub iiCheop_Click(sender As Object, e As EventArgs) Handles iiCheop.Click
        iiCheop.Select(0, iiCheop.Text.Length)
    End Sub

    ''' <summary>자동차보험 첩약 내역: the herbal orders of the same accident acceptance number (사고접수번호별내역) or of the
    ''' patient on the visit day (당일내역, Tag 환자별내역).</summary>
    Private Sub btn사고접수번호별내역_Click(sender As Object, e As EventArgs) Handles btn사고접수번호별내역.Click, btn환자별내역.Click
        ' The mode comes from the clicked button's Tag. Any Tag other than "사고접수번호별내역" (for
        ' example "환자별내역") filters by chart and visit date instead.
        Dim byAccept As Boolean = Trim(sender.Tag) = "사고접수번호별내역"
        Dim acceptNO As String = Trim(txtAcceptNO.Text)
        If byAccept AndAlso acceptNO = "" Then
            Msg("사고접수번호가 없습니다.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If
        ' Only rows with cd_index 1 and cd_dc not '1' are listed, newest first by date and then by
        ' cd_auto.
        Dim Sql As String = " SELECT cd_ymd AS 일자, cd_chart AS 차트번호, cd_suname AS 수진자명, cd_myung AS 처방명, cd_cheop AS 첩수, cd_pack AS 팩수, " &
                            " cd_acceptno AS 사고접수번호, cd_status AS 제출 FROM hcheopdata WHERE cd_index = 1 AND cd_dc <> '1' " &
                            If(byAccept, " AND cd_acceptno = @accept ", " AND cd_chart = @chart AND cd_ymd = @ymd ") & " ORDER BY cd_ymd DESC, cd_auto DESC "
        Dim dt As New DataTable
        ' A separate connection is built from DbConnection's connection string, switched to
        ' WSREC.DBDir, and disposed when the query finishes.
        Using c As New MySql.Data.MySqlClient.MySqlConnection(DbConnection.ConnectionString)
            c.Open() : c.ChangeDatabase(WSREC.DBDir)
            Using cmd As New MySql.Data.MySqlClient.MySqlCommand(Sql, c)
                ' All three parameters are always added, whichever filter the SQL text uses.
                cmd.Parameters.AddWithValue("@accept", acceptNO)
                cmd.Parameters.AddWithValue("@chart", If(JrData.Chart, ""))
                cmd.Parameters.AddWithValue("@ymd", If(JrData.Ymd, ""))
                Using da As New MySql.Data.MySqlClient.MySqlDataAdapter(cmd)
                    da.Fill(dt)
                End Using
            End Using
        End Using
        ' The result is shown in a temporary read-only grid window. Its title is the button text,
        ' plus the acceptance number in parentheses when listing by acceptance number.
        Using f As New Form With {.Text = sender.Text & If(byAccept, " (" & acceptNO & ")", ""), .Size = New Size(760, 400), .StartPosition = FormStartPosition.CenterParent}
            f.Controls.Add(New DataGridView With {.Dock = DockStyle.Fill, .DataSource = dt, .ReadOnly = True, .AllowUserToAddRows = False,
                                                  .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells})
            f.ShowDialog(Me)
        End Using
    End Sub
End Class
