' Stand-in for the plug-in cspKicho.dll, class clsKicho: the phrase lists of this project's tables. Soapp keeps a
' finding (so), Jung keeps a note phrase (cc), BatchCcAdd picks symptom phrases (cc) and Br edits a usage/note group
' of the code table (br / hbr).
Imports Plugins.PluginDialogs

Namespace cspKicho
    Public Class clsKicho
        ''' <summary>Keeps text as a finding: readings (modes 0, 1) in the list the reading screens read (kind 1), the
        ''' consultation's (mode 4) in the list it reads (kind 5). The user names it and may edit it first.</summary>
        Public Sub Soapp(wsRec As Object, conn As Object, body As String, mode As Integer)
            Dim gubun = If(mode = 4, "5", "1")
            Dim answer = AskText("소견 등록", "", body)
            If answer Is Nothing OrElse answer.Item2 = "" Then Return
            Dim code = NextCode(Query(conn, wsRec, "SELECT so_code FROM so WHERE so_gubun = @gubun", New With {gubun}))
            Execute(conn, wsRec, "INSERT INTO so (so_gubun, so_code, so_name, so_myung) VALUES (@gubun, @code, @name, @body)",
                    New With {gubun, code, .name = answer.Item1, .body = answer.Item2})
        End Sub

        ''' <summary>Keeps text as a phrase of kind gubun (03 progress notes, 04 other records) for the user's room.</summary>
        Public Sub Jung(wsRec As Object, conn As Object, user As Object, gubun As String, body As String)
            Dim answer = AskText("상용구 등록", "", body)
            If answer Is Nothing OrElse answer.Item2 = "" Then Return
            Dim code = NextCode(Query(conn, wsRec, "SELECT cc_code FROM cc WHERE cc_gubun = @gubun", New With {gubun}))
            Execute(conn, wsRec, "INSERT INTO cc (cc_gubun, cc_code, cc_myung, cc_bunryu, cc_jinchal, cc_username) VALUES (@gubun, @code, @body, '', @jinchal, @id)",
                    New With {gubun, code, .body = answer.Item2, .jinchal = Text(user.Jinchal), .id = Text(user.ID)})
        End Sub

        ''' <summary>Phrases of kind gubun for the room (all rooms when none) picked from the list, one a line.</summary>
        Public Function BatchCcAdd(wsRec As Object, conn As Object, gubun As String, user As Object, jinchal As String) As String
            Dim sql = "SELECT cc_code AS 코드, cc_myung AS 내용 FROM cc WHERE cc_gubun = @gubun" & If(Trim(jinchal) <> "", " AND cc_jinchal = @jinchal", "") & " ORDER BY cc_code"
            Dim rows = Pick("증상 선택", Query(conn, wsRec, sql, New With {gubun, jinchal}), True)
            Return String.Join(vbCrLf, rows.Select(Function(r) Text(r(1))))
        End Function

        ''' <summary>Edits the codes of group brGubun (e.g. 70, the notes) of br ("Y") or hbr: add, rename and delete rows.</summary>
        Public Sub Br(user As Object, brGubun As String, yh As String, code As String, modal As Boolean)
            Dim tbl = If(yh = "Y", "br", "hbr")
            Dim rows As New DataTable
            rows.Columns.Add("코드") : rows.Columns.Add("명칭")
            For Each r As DataRow In Query(Nothing, Nothing, $"SELECT MID(br_code, 3), br_myung FROM {tbl} WHERE LEFT(br_code, 2) = @brGubun ORDER BY br_code", New With {brGubun}).Rows
                rows.Rows.Add(Text(r(0)), Text(r(1)))
            Next
            rows.AcceptChanges()
            Dim f = NewDialog($"코드 관리 ({brGubun})", 520, 480)
            Dim grid As New DataGridView With {.Dock = DockStyle.Fill, .DataSource = rows, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}
            Dim save As New Button With {.Text = "저장", .Dock = DockStyle.Bottom}
            AddHandler save.Click,
                Sub()
                    grid.EndEdit()
                    For Each r As DataRow In rows.Rows.Cast(Of DataRow).ToList()
                        Select Case r.RowState
                            Case DataRowState.Deleted
                                Execute(Nothing, Nothing, $"DELETE FROM {tbl} WHERE br_code = @c", New With {.c = brGubun & Text(r("코드", DataRowVersion.Original))})
                            Case DataRowState.Modified
                                Execute(Nothing, Nothing, $"UPDATE {tbl} SET br_code = @c, br_myung = @m WHERE br_code = @old",
                                        New With {.c = brGubun & Text(r("코드")), .m = Text(r("명칭")), .old = brGubun & Text(r("코드", DataRowVersion.Original))})
                            Case DataRowState.Added
                                If Text(r("코드")) <> "" Then Execute(Nothing, Nothing, $"INSERT INTO {tbl} (br_code, br_myung) VALUES (@c, @m)", New With {.c = brGubun & Text(r("코드")), .m = Text(r("명칭"))})
                        End Select
                    Next
                    rows.AcceptChanges()
                    cspModCommon.modCommon.Msg("저장되었습니다.")
                End Sub
            f.Controls.AddRange({grid, save})
            If modal Then f.ShowDialog() Else f.Show()
        End Sub

        ''' <summary>The next numeric code after the largest of the list, as wide as it (4 digits when none).</summary>
        Private Shared Function NextCode(codes As DataTable) As String
            Dim nums = codes.Rows.Cast(Of DataRow).Select(Function(r) Text(r(0))).Where(Function(c) IsNumeric(c)).ToList()
            If nums.Count = 0 Then Return "0001"
            Dim top = nums.OrderBy(Function(c) Val(c)).Last()
            Return CLng(Val(top) + 1).ToString().PadLeft(top.Length, "0"c)
        End Function
    End Class
End Namespace
