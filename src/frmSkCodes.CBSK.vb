Imports cspCalculateStructure.clsCalculateStructure
Imports cspModCommon
Imports cspModCommon.modCommon
Imports cspModComSpread
Imports FarPoint.Win.Spread
Imports MySql.Data.MySqlClient

Partial Public Class frmSkCodes
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Puts a diagnosis code on a row of the diagnosis sheet: the name in use on the visit date, department,
    ''' start date, result, doctor and licence, chronic flag and special code, then its infectious-disease class.
    ''' A Row below 0 means the first free row. A code not in the name table is cleared with a message; with DupChk a
    ''' code already on another row is not added again. dto.Code is left as put on the sheet ("" when not put).
    ''' </summary>
    Public Sub CBSK(dto As CBSKDto)
        Dim JR As jrRecord = Public_Main.JR
        ' Trimmed, upper-cased and stripped of dots, so " a01.2 " is looked up as "A012". A blank
        ' code returns at once and leaves dto unchanged.
        Dim code As String = UCase(Replace(Trim(dto.Code & ""), ".", ""))
        If code = "" Then Exit Sub
        Dim hanbang As Boolean = CBool(Public_Main.Hanbang)

        With SkSpread.Sheets(0)
            Dim row As Integer = dto.Row
            ' If the last row holding data is 7, a negative Row fills row 8. When the chosen row
            ' lies past the end of the sheet, 100 spare rows are added so the cell lookups below
            ' stay in range.
            If row < 0 Then row = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
            If row >= .RowCount Then .RowCount = row + 100
            Dim cell = Function(tag As String) .Cells(row, .Columns(tag).Index)

            If dto.DupChk Then
                ' FindRow normalizes both sides. A match on the row being filled is allowed, so
                ' putting a code back on its own row is not treated as a duplicate. A real
                ' duplicate exits with no message.
                Dim found As Integer = FindRow(code)
                If found >= 0 AndAlso found <> row Then
                    dto.Code = ""
                    Exit Sub
                End If
            End If

            Dim sk As DataRow = Nothing
            Using c As New MySqlConnection(DbConnection.ConnectionString)
                c.Open() : c.ChangeDatabase(WSREC.DBDir)
                Dim dt As New DataTable
                ' SKTABLE wins when set; otherwise hsk is used when Hanbang is on and sk when it
                ' is off. Only the newest entry dated on or before the visit date is taken, so a
                ' later renaming does not reach an older visit.
                dt.Load(Dapper.SqlMapper.ExecuteReader(c, $"SELECT sk_code, sk_kormyung, sk_engmyung, sk_mansung, sk_imperfect, sk_etc1 FROM {If(SKTABLE <> "", SKTABLE, If(hanbang, "hsk", "sk"))} " &
                                                          "WHERE sk_code = @code AND sk_ymd <= @ymd ORDER BY sk_ymd DESC LIMIT 1", New With {code, .ymd = JR.Ymd}))
                If dt.Rows.Count > 0 Then sk = dt.Rows(0)
            End Using
            If sk Is Nothing Then
                Msg(dto.Code & " 상병코드가 없습니다. 확인하세요.!!", MessageBoxButtons.OK, 1, "")
                ' The code cell is cleared only when it holds the rejected code, so a different
                ' code already on the row stays.
                If UCase(Replace(Trim(cell("코드").Value & ""), ".", "")) = code Then cell("코드").Value = Nothing
                dto.Code = ""
                Exit Sub
            End If

            ' A dot goes after the third character, so "A012" shows as "A01.2" and "A01" stays as
            ' it is.
            Dim showCode As String = If(Len(code) > 3, Strings.Left(code, 3) & "." & Mid(code, 4), code)
            Dim kName As String = Trim(sk("sk_kormyung") & ""), eName As String = Trim(sk("sk_engmyung") & "")
            Dim useEng As Boolean = UCase(Trim(WSREC.Setup84)) = "Y"
            ' With reLoad the row was filled before, so the name the user chose stays.
            Dim keepName As Boolean = dto.Reload AndAlso Trim(cell("명칭").Value & "") <> ""

            cell("코드").Value = showCode
            If Not keepName Then
                ' Names passed in dto win. Otherwise Setup84 "Y" puts the English name first and
                ' the Korean one second, and any other value does the reverse.
                cell("명칭").Value = If(Trim(dto.SkMyung) <> "", dto.SkMyung, If(useEng, eName, kName))
                cell("명칭2").Value = If(Trim(dto.SkMyung2) <> "", dto.SkMyung2, If(useEng, kName, eName))
            End If

            ' A start date already on the row is kept, with its dashes removed.
            Dim symd As String = Replace(cell("개시일자").Text & "", "-", "")
            If Trim(symd) = "" Then
                symd = If(Trim(JR.Weibgu) = "2" AndAlso UCase(WSREC.Setup176) = "Y", JR.Ymd, GaesilCheck(JR.Ymd))
                cell("개시일자").Value = symd
            End If
            ' Department, result and doctor are filled only when blank, so values the user typed
            ' survive a refill.
            If Trim(cell("과").Value & "") = "" Then cell("과").Value = GetKwamok(JR, "", hanbang)
            If Trim(cell("결").Value & "") = "" Then cell("결").Value = GetResult(JR.Yuhyung, JR.Weibgu, Nothing)
            If Trim(cell("진").Value & "") = "" Then cell("진").Value = JR.Jinchal
            If Trim(cell("면허번호").Value & "") = "" Then
                Dim kind As String = "", meonheo As String = ""
                ' kind and meonheo receive the licence type and number for this doctor and start
                ' date.
                JinchalCheck2(JR.Jinchal, symd, kind, meonheo)
                cell("면허종류").Value = kind
                cell("면허번호").Value = meonheo
            End If
            cell("만성").Value = Trim(sk("sk_mansung") & "")

            Dim specialCode As String = Trim(dto.SpecialCode & "")
            ' chkNdisWithSpecialCode is asked for a special code only when dto carries none.
            If specialCode = "" Then chkNdisWithSpecialCode(JR, code, specialCode)
            cell("특정기호").Value = specialCode

            cell("코드").ForeColor = If(Trim(sk("sk_imperfect") & "") = "1", Color.Red, Color.Black)
            Dim jungji As String = Trim(sk("sk_etc1") & "")
            ' sk_etc1 and the start date are compared as text. The name turns red once the start
            ' date is on or after that value.
            cell("명칭").ForeColor = If(jungji <> "" AndAlso symd >= jungji, Color.Red, Color.Black)

            ' The infectious class is checked only after the row is complete.
            infectionCheck(code, row, JR.Jr12)
            ' The name combo is rebuilt only when no name was passed in and the row's own name is
            ' not being kept.
            If Trim(dto.SkMyung) = "" AndAlso Not keepName Then skNameComboSet(code, JR.Ymd, row, .Columns("명칭").Index)
            dto.Code = showCode
        End With
    End Sub

    Private Sub tsmi감염병질환정보조회_Click(sender As Object, e As EventArgs) Handles tsmi감염병질환정보조회.Click
        ' The right click left the row's start date, infectious class and code in the item's tag.
        Dim info = CType(tsmi감염병질환정보조회.Tag, (Ymd As String, Gubun As String, Code As String))
        Dim text As New Text.StringBuilder
        Using c As New MySqlConnection(DbConnection.ConnectionString)
            c.Open() : c.ChangeDatabase(WSREC.DBDir)
            Dim dt As New DataTable
            ' A row matches when the class or the code equals ic_infectcode, or when the code
            ' equals ic_infectname.
            dt.Load(Dapper.SqlMapper.ExecuteReader(c, "SELECT ic_index, ic_infectcode, ic_infectname, ic_skcode1 FROM infectcode " &
                                                      "WHERE ic_infectcode IN (@Gubun, @Code) OR ic_infectname = @Code ORDER BY ic_index, ic_skcode1", New With {info.Gubun, info.Code}))
            For Each r As DataRow In dt.Rows
                text.AppendLine($"{r("ic_index")}급  {r("ic_infectcode")}  {r("ic_infectname")}  ({r("ic_skcode1")})")
            Next
        End Using
        ' With no matching rows, the raw class and code are shown instead.
        If text.Length = 0 Then text.AppendLine($"{info.Gubun} {info.Code}")
        Msg($"개시일자 {Format(Val(info.Ymd), "0000-00-00")}" & vbCrLf & vbCrLf & text.ToString(), MessageBoxButtons.OK, 1, "감염병질환정보조회")
    End Sub
End Class
