' Reads the code records for one patient visit from monthly tables over a computed date window,
' fills the first sheet of SkSpread with one row per record, and publishes the records as
' Public_Main.JS. The window's start and end come from Weibgu, the reLoad flag, the IT dates and
' several WSREC switches. One SELECT per existing month table is joined with UNION ALL and sorted,
' then read into a 1-based JS array with a parallel jrAutos array. A second pass writes the cells
' and colours, may ask the user about stopped codes, and MansungCheck runs last.
Option Explicit On

Imports cspCalculateStructure
Imports cspModCommon
Imports cspModComSpread
Imports ComPublic.modDataSeek
Imports MySql.Data.MySqlClient

Partial Public Class frmSkCodes
    Inherits UserControl

    ''' <summary>
    ''' Returns True only when at least one record was read into JS. Returns False when no month
    ''' table exists in the window or the query returns no rows. Rows skipped in the spread still
    ''' count toward the result.
    ''' </summary>
    Public Function Jinryo_JsRead(ByVal Saup As String, ByVal Weibgu As String, ByVal Chart As String, ByVal Yuhyung As String, ByVal Jinchal As String, ByVal Ymd As String, Optional ByVal Jymd As String = "", Optional ByVal reLoad As Boolean = False, Optional ByVal ojrAuto As Double = 0) As Boolean

        Dim jrAuto As Double
        Dim jrAutos(0) As Double
        Dim CheoFr2 As String
        Dim CheoFr1 As String
        Dim PubDate As String
        ' Three months from today as yyyyMMdd, used at the end-month cap below.
        Dim dtTempData As String = Format(DateTime.Now.AddMonths(3), "yyyyMMdd")
        Dim IT As clsCalculateStructure.ittRecord = Public_Main.IT
        Dim JR As clsCalculateStructure.jrRecord = Public_Main.JR
        Dim JS() As clsCalculateStructure.jsRecord
        Dim ColumnIndex As ColHeaderTagFunc(Of String, Integer) = Function(ColHeaderTag As String) SkSpread.Sheets(0).Columns(ColHeaderTag).Index

        If Trim(Weibgu) = "1" Then '외래 처방전 내용
            If reLoad = True Then
                ' On reload the window is the whole month of Ymd: 20240215 gives CheoFr1 20240201,
                ' and CheoFr2 ends on the day NalsuGaesan2 gives for 2024 and 2.
                CheoFr1 = Strings.Left(Ymd, 6) & "01"
                CheoFr2 = Strings.Left(Ymd, 6) & NalsuGaesan2(Val(Strings.Left(Ymd, 4)), Val(Mid(Ymd, 5, 2)))
            Else
                ' Setup42 starting with Y takes the start from IT.Chungymd, otherwise from
                ' IT.Ibymd; an empty date falls back to Ymd.
                If UCase(Strings.Left(Trim(WSREC.Setup42), 1)) = "Y" Then
                    If Trim(IT.Chungymd) = "" Then
                        CheoFr1 = Ymd
                    Else
                        CheoFr1 = IT.Chungymd
                    End If
                Else
                    If Trim(IT.Ibymd) = "" Then
                        CheoFr1 = Ymd
                    Else
                        CheoFr1 = IT.Ibymd
                    End If
                End If

                If Trim(IT.Teymd) = "" Then
                    CheoFr2 = Ymd
                Else
                    CheoFr2 = IT.Teymd
                End If
                ' A non-empty PubDate earlier than the end pulls the end back to it. With CheoFr2
                ' 20240310 and PubDate 20240305 the end becomes 20240305. Plain string comparison
                ' works because both are yyyyMMdd.
                PubDate = tewonDateSeek(IT.Chart, IT.Ibymd)
                If Trim(PubDate) = "" Then
                ElseIf Trim(CheoFr2) > Trim(PubDate) Then
                    CheoFr2 = PubDate
                Else
                End If

                ' Caps the end month at three months ahead, e.g. run in January 2024 an end of
                ' 20240815 becomes 202404 plus NalsuGaesan2's day for 2024 and 4.
                If Strings.Left(CheoFr2, 6) > Strings.Left(dtTempData, 6) Then
                    CheoFr2 = Strings.Left(dtTempData, 6) & NalsuGaesan2(Val(Strings.Left(dtTempData, 4)), _
                         Val(Mid(dtTempData, 5, 2)))
                End If
            End If
        Else
            ' For any other Weibgu the window is the single day Ymd when Setup176 is Y or Ymd is
            ' on or after 20130701, otherwise the whole month of Ymd.
            If UCase(WSREC.Setup176) = "Y" Or Trim(Ymd) >= "20130701" Then
                CheoFr1 = Ymd
                CheoFr2 = Ymd
            Else
                CheoFr1 = Strings.Left(Ymd, 6) & "01"
                CheoFr2 = Strings.Left(Ymd, 6) & NalsuGaesan2(Val(Strings.Left(Ymd, 4)), Val(Mid(Ymd, 5, 2)))
            End If
        End If

        ' Val and the 0000-00-00 format turn 20240215 into 2024-02-15. If either bound is not a
        ' valid date both fall back to Ymd, because the Date conversions below would otherwise
        ' throw.
        If Not IsDate(Format(Val(CheoFr1), "0000-00-00")) Then
            CheoFr1 = Ymd
            CheoFr2 = Ymd
        ElseIf Not IsDate(Format(Val(CheoFr2), "0000-00-00")) Then
            CheoFr1 = Ymd
            CheoFr2 = Ymd
        End If
        Dim oYoyang1 As String, oYoyang2 As String
        oYoyang1 = ""
        oYoyang2 = ""

        ' oYoyang1 and oYoyang2 stay empty unless this is a reload and JR.Ymd is on or after
        ' 20130701.
        If reLoad = True And Trim(JR.Ymd) >= "20130701" Then
            JinchalCheck2(JR.Jinchal, JR.Ymd, oYoyang1, oYoyang2, "", "")
        End If
        Dim CFr1 As Date = Format(Val(CheoFr1), "0000-00-00")
        Dim CFr2 As Date = Format(Val(CheoFr2), "0000-00-00")
        ' Slot 0 is never filled; records start at index 1, so UBound(JS) = 0 means nothing was
        ' read.
        ReDim JS(0)

        ' RCount starts at -1 so the first row written is row 0.
        Dim jInt As Integer = 0, RCount As Integer = -1
        Dim vDate As Date = CFr1
        Dim sb As New Text.StringBuilder
        ' Schema for the name lookup: hsk when Public_Main.Hanbang is true, else sk.
        Dim dbNameSetup As String = WSREC.DBDir + "." + If(CBool(Public_Main.Hanbang), "hsk", "sk")
        SkSpread.SuspendLayout()
        ' Walks one month at a time from CFr1's month through CFr2's month, at least once;
        ' 20240115 to 20240310 visits tables for 202401, 202402 and 202403. Months with no table
        ' are skipped.
        Do While True
            Dim tbName As String = JSTABLE + Format(vDate, "yyyyMM")

            If TableManagement.Instance.Exists(DBNAME & Saup, tbName) Then
                If sb.ToString <> "" Then sb.AppendLine("UNION ALL")
                ' Every branch selects the same columns so UNION ALL lines up. The subquery takes
                ' the newest sk row dated on or before js_ymd and packs five fields with '||' for
                ' the split below. Text filters are escaped, and the date bounds come from
                ' formatted Date values.
                sb.AppendLine(String.Format(" Select js_auto, js_jrauto, js_dup, js_symd, js_jinchal, js_skcode, js_kwamok, js_sanghae,
                                            js_specialcode, js_result, js_part, js_dockind, js_docmeonheo,
                                            js_etc1, js_etc2, js_etc4, js_etc5, js_etc6, js_etc8, js_etc9, js_etc10, js_indate,
                                            (SELECT CONCAT(IFNULL(sk_kormyung, ''), '||', 
                                                           IFNULL(sk_engmyung, ''), '||', 
                                                           IFNULL(sk_mansung, ''), '||', 
                                                           IFNULL(sk_imperfect, ''), '||', 
                                                           IFNULL(sk_etc1, '')) 
                                             FROM {0}
                                             WHERE sk_code = js_skcode 
                                               AND sk_ymd <= js_ymd 
                                             ORDER BY sk_ymd DESC LIMIT 1) skvalues
                                     FROM {1}
                                     WHERE js_saup = '{2}' 
                                     AND js_weibgu = '{3}' 
                                     AND js_chart = '{4}' 
                                     AND js_yuhyung = '{5}' 
                                     AND js_ymd >= '{6}' 
                                     AND js_ymd <= '{7}'", dbNameSetup, tbName, MySqlHelper.EscapeString(If(Saup, "")), MySqlHelper.EscapeString(If(Weibgu, "")), MySqlHelper.EscapeString(If(Chart, "")), MySqlHelper.EscapeString(If(Yuhyung, "")), Format(CFr1, "yyyyMMdd"), Format(CFr2, "yyyyMMdd")))
                ' Each condition is appended to the current month's SELECT only, so every branch
                ' carries its own filters.
                If reLoad AndAlso Weibgu = "2" Then
                    sb.AppendLine(" AND NOT js_sanghae IN ('4', '5')")
                End If

                If (UCase(Trim(PatientSetupRecords(Saup).kSetup10)) = "M" _
                Or UCase(Trim(PatientSetupRecords(Saup).kSetup28)) = "Y") _
                And Trim(Weibgu) = "2" _
                And Trim(WSREC.Setup250) = "Y" Then
                    sb.AppendLine(" AND js_jinchal = '" & MySqlHelper.EscapeString(If(Jinchal, "")) & "' ")
                    'JR Auto Number 추가
                    If Trim(JR.Weibgu) = "2" And UCase(WSREC.Setup122) = "Y" And UCase(WSREC.Setup189) = "Y" And (Trim(JR.Yuhyung) = "04" Or Trim(JR.Yuhyung) = "05") And reLoad = False Then
                        ' When ojrAuto is left at its default 0, only rows with js_jrauto = 0
                        ' match.
                        sb.AppendLine(" AND js_jrauto = " & CStr(ojrAuto) & " ")
                    End If
                End If
            End If

            vDate = vDate.AddMonths(1)
            ' Only year and month are compared, so AddMonths shortening a day such as the 31st
            ' cannot end the loop early.
            If Format(vDate, "yyyyMM") > Format(CFr2, "yyyyMM") Then Exit Do
        Loop

        ' No month table existed. Layout is resumed to balance SuspendLayout, and neither the
        ' spread nor Public_Main.JS is touched.
        If sb.ToString = "" Then
            SkSpread.ResumeLayout()
            Jinryo_JsRead = False
            Exit Function
        End If
        ' Orders the rows across all months by start date, then js_etc1, then js_dup.
        Dim sql = String.Format("SELECT * FROM ({0}) tbl ORDER BY js_symd ASC, js_etc1 ASC, js_dup ASC", sb.ToString)
        Dim dr = MyReader(DbConnection, sql, DBNAME & Saup)

        If dr.HasRows Then
            Do While dr.Read

                jInt = jInt + 1
                ' Both arrays grow by one per row so jrAutos(i) always belongs to JS(i).
                ReDim Preserve JS(jInt)
                ReDim Preserve jrAutos(jInt)
                With JS(jInt)

                    jrAuto = dr("js_jrauto")
                    .jsAuto = dr("js_auto")
                    .Symd = Trim(dr("js_symd") & "")
                    .Jinchal = Trim(dr("js_jinchal") & "")
                    If Len(.Jinchal) < 1 Then .Jinchal = Format(.Jinchal, "00")
                    ' Dots are stripped and one is put after the third character, so A0901 becomes
                    ' A09.01; codes of three or fewer characters keep no dot.
                    .skCode = Replace(Trim(dr("js_skcode") & ""), ".", "")
                    If Len(.skCode) > 3 Then .skCode = Strings.Left(.skCode, 3) & "." & Mid(.skCode, 4)
                    .Kwamok = Trim(dr("js_kwamok") & "")

                    'Ocs 유형 때문에 이전 기록 수정하면 cEndcode 가 제대로 되지 않는값 제거.
                    If reLoad Then
                        ' On reload the start date is replaced: Jymd when Weibgu is 2, else
                        ' IT.Chungymd, else the first of Jymd's month.
                        If Trim(Weibgu) = "2" Then
                            .Symd = Jymd
                        Else
                            If Trim(IT.Chungymd) <> "" Then
                                .Symd = Trim(IT.Chungymd)
                            Else
                                .Symd = Strings.Left(Jymd, 6) & "01"
                            End If
                        End If
                    End If

                    .Sanghae = Trim(dr("js_sanghae") & "")
                    .SpecialCode = Trim(dr("js_specialcode") & "")
                    .Result = Trim(dr("js_result") & "")
                    .Part = Trim(dr("js_part") & "")
                    .Js3 = Trim(dr("js_dockind") & "")
                    .Js4 = Trim(dr("js_docmeonheo") & "")
                    .Js1 = Trim(dr("js_etc1") & "")
                    .Js2 = Trim(dr("js_etc2") & "")
                    .Etc4 = Trim(dr("js_etc4") & "")
                    .Etc5 = Trim(dr("js_etc5") & "")
                    .Etc6 = Trim(dr("js_etc6") & "")
                    .Js8 = Trim(dr("js_etc8") & "")
                    .Js9 = Trim(dr("js_etc9") & "")
                    .Js10 = Trim(dr("js_etc10") & "")
                    .inDate = Trim(dr("js_indate") & "")


                    ' These license fields come from JinchalCheck2, and jrAuto and jsAuto are
                    ' cleared so the row is not tied to the old visit or its record.
                    If reLoad And Trim(.Symd) >= "20130701" Then
                        .Js3 = oYoyang1
                        .Js4 = oYoyang2
                        jrAuto = 0
                        .jsAuto = 0
                    End If
                    ' Stored after any reload clearing, so the jrAuto column shows 0 for those
                    ' rows.
                    jrAutos(jInt) = jrAuto



                    ' With fewer than five parts, for instance when no sk row matched, Mansung,
                    ' Imperfect and Jungji stay unset and an empty Etc4 stays empty.
                    Dim ArrskValues As String() = Split(Trim(dr("skvalues") & ""), "||")
                    If ArrskValues.Length >= 5 Then
                        Dim kName = ArrskValues(0)
                        Dim eName = ArrskValues(1)
                        .Mansung = ArrskValues(2)
                        .Imperfect = ArrskValues(3)
                        .Jungji = ArrskValues(4)
                        ' An empty stop date becomes 99991231, which no yyyyMMdd start date
                        ' reaches, so the stop check below does not fire.
                        If Trim(.Jungji) = "" Then .Jungji = "99991231"
                        If .Etc4 = "" Then
                            ' A stored name is kept; otherwise Setup84 = Y picks the English name
                            ' and anything else the Korean one.
                            .Etc4 = If(UCase(Trim(WSREC.Setup84)) = "Y", eName, kName)
                        End If
                    End If

                End With
            Loop
            ' The reader is closed before the spread pass begins.
            dr.Close()
            dr.Dispose()

            For jInt = 1 To UBound(JS)
                Dim jsRow As clsCalculateStructure.jsRecord = JS(jInt)

                TryGetOtherMyung(jsRow.skCode, jsRow.Etc4, jsRow.Symd, jsRow.Etc5)

                ' On reload, a code already in the spread with the same start date and special
                ' code is skipped, so reloading does not add duplicate rows.
                If reLoad AndAlso skSpreadExist(Replace(jsRow.skCode, ".", ""), jsRow.Symd, jsRow.SpecialCode) Then
                    Continue For
                End If

                '여기서부터 스프라젤 넣는 작업
                RCount = RCount + 1
                With SkSpread.Sheets(0)
                    ' Rows are added in blocks of 100 as needed.
                    If RCount >= .RowCount Then
                        .RowCount += 100
                    End If
                    ' Each row's first cell holds the whole JS array, not just this record.
                    .Cells(RCount, 0).Tag = JS

                    .Cells(RCount, ColumnIndex("코드")).Value = jsRow.skCode?.ToUpper
                    .Cells(RCount, ColumnIndex("명칭")).Value = jsRow.Etc4

                    .Cells(RCount, ColumnIndex("명칭2")).Value = jsRow.Etc5

                    .Cells(RCount, ColumnIndex("P")).Value = jsRow.Part

                    .Cells(RCount, ColumnIndex("과")).Value = jsRow.Kwamok

                    .Cells(RCount, ColumnIndex("개시일자")).Value = jsRow.Symd
                    .Cells(RCount, ColumnIndex("개시일자")).Tag = jsRow.inDate

                    .Cells(RCount, ColumnIndex("결")).Value = jsRow.Result

                    .Cells(RCount, ColumnIndex("상")).Value = jsRow.Sanghae

                    .Cells(RCount, ColumnIndex("특정기호")).Value = jsRow.SpecialCode

                    ' Js1 values other than 1, 3 and 9 leave this column blank.
                    Select Case Trim(jsRow.Js1)
                        Case "1"
                            .Cells(RCount, ColumnIndex("주")).Value = "1 주상병"
                        Case "3"
                            .Cells(RCount, ColumnIndex("주")).Value = "3 배제진단"
                        Case "9"
                            .Cells(RCount, ColumnIndex("주")).Value = "9 청구제외"
                    End Select

                    .Cells(RCount, ColumnIndex("만성")).Value = jsRow.Mansung
                    ' The DRG column is only filled for Weibgu 1 with Yuhyung 04.
                    If Trim(Weibgu) = "1" And Trim(Yuhyung) = "04" Then
                        Select Case UCase(jsRow.Js2)
                            Case "N"
                                .Cells(RCount, ColumnIndex("DRG")).Value = "N 입원시미존재"
                            Case "U"
                                .Cells(RCount, ColumnIndex("DRG")).Value = "U 기록불충분"
                            Case "W"
                                .Cells(RCount, ColumnIndex("DRG")).Value = "W 결정불가"
                        End Select
                    End If

                    ' Reload shows the current visit's Jinchal; otherwise the stored one is shown
                    ' as two digits, e.g. 1 becomes 01.
                    If reLoad Then
                        .Cells(RCount, ColumnIndex("진")).Value = JR.Jinchal
                    Else
                        .Cells(RCount, ColumnIndex("진")).Value = Format(Val(jsRow.Jinchal), "00")
                    End If

                    .Cells(RCount, ColumnIndex("면허종류")).Value = jsRow.Js3
                    .Cells(RCount, ColumnIndex("면허번호")).Value = jsRow.Js4
                    ' Indexed by jInt, not RCount, because skipped records advance jInt without
                    ' using a row.
                    .Cells(RCount, ColumnIndex("jrAuto")).Value = jrAutos(jInt)
                    .Cells(RCount, ColumnIndex("감염병구분")).Value = jsRow.Js8
                    .Cells(RCount, ColumnIndex("감염병코드")).Value = jsRow.Js9
                    .Cells(RCount, ColumnIndex("감염병이름")).Value = jsRow.Js10

                    .Cells(RCount, ColumnIndex("재입원")).Value = jsRow.Etc6

                    modComSpread.CellX(SkSpread.Sheets(0), RCount, "jsauto").Value = jsRow.jsAuto
                    SetReInBackColorToSpread(RCount, jsRow.Etc6)

                    If reLoad Then
                        ' Reloaded rows are shown in grey.
                        .Cells(RCount, 0, RCount, .ColumnCount - 1).ForeColor = Color.FromArgb(150, 150, 150)
                    End If

                    If Trim(jsRow.Imperfect) = "1" Then .Cells(RCount, ColumnIndex("코드")).ForeColor = Color.Red

                    If UCase(jsRow.Jungji) = "NOT" Then .Cells(RCount, ColumnIndex("코드")).ForeColor = Color.Magenta

                    ' The start date is on or after the stop date. On reload a No answer removes
                    ' the row, adds one back to keep RowCount, and steps RCount back so the next
                    ' record reuses the index. The record stays in JS, so it still counts toward
                    ' the result and Public_Main.JS.
                    If Trim(jsRow.Jungji) <> "" AndAlso Trim(jsRow.Symd) >= Trim(jsRow.Jungji) Then
                        If reLoad AndAlso modCommon.Msg(jsRow.skCode & "은(는)" & vbCrLf & Format(Val(jsRow.Jungji), "0000년 00월 00일") & "에 사용중지 되었습니다.!!" & vbCrLf & vbCrLf & " 그래도, 계속하시겠습니까?", MessageBoxButtons.YesNo, 2, "") = DialogResult.No Then
                            .RemoveRows(RCount, 1)
                            .RowCount += 1
                            RCount -= 1
                            If RCount < -1 Then RCount = -1
                            Continue For
                        End If
                        .Cells(RCount, ColumnIndex("명칭")).ForeColor = Color.Red
                    End If

                    ' For users whose aUpdate is not 1, rows that were not reloaded turn olive and
                    ' the name cell is locked.
                    If Trim(Public_Main.mUsrR.aUpdate) <> "1" And reLoad = False Then
                        .Cells(RCount, 0, RCount, .ColumnCount - 1).ForeColor = Color.FromArgb(128, 128, 0)
                        .Cells(RCount, ColumnIndex("명칭")).Locked = True
                    End If
                End With

            Next
        Else
            dr.Close()
            dr.Dispose()
        End If

        Call SkSpread.ResumeLayout()
        ' Based on the number of records read, not on the rows left in the spread.
        If UBound(JS) = 0 Then
            Jinryo_JsRead = False
        Else
            Jinryo_JsRead = True
        End If

        ' The shared record set is replaced only after the spread is filled, and MansungCheck runs
        ' after that.
        Public_Main.JS = JS

        Call MansungCheck(JR.Jr10)
    End Function

End Class
