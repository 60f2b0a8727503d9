' Loads the prescription rows saved for the current visit from a month-suffixed table, turns each
' row into an entry of _jyRecords and draws it onto the "진료내역" sheet. It then refreshes the shared
' sequence counters in Public_Main and may offer to add a consultation fee when the visit row is
' stored under a different subject. Helper functions on the same form check that subject
' difference, write one order row into the sheet, and apply weekly limits for certain procedures
' under one insurance type: they count earlier orders in a date range and ask the user to confirm.
' All of them read the form-wide CurrentRecord, so it must be filled before any of them is called.
Imports cspCalculateStructure
Imports cspModCommon
Imports cspModCommon.modCommon
Imports cspModComSpread.modComSpread
Imports FarPoint.Win.Spread
Imports MySql.Data.MySqlClient
Imports ComPublic.Prescription.Models

Partial Public Class frmPrescriptions
    Inherits UserControl

    ''' <summary>
    ''' An empty Ymd falls back to CurrentRecord.Ymd. If Saup is blank or both dates are empty, the
    ''' sub exits before touching _jyRecords or the Public_Main counters.
    ''' </summary>
    Private Sub JyRead(Ymd As String)
        Dim Cmd As String
        Dim JyiTable As String
        Dim Jysql As String
        Dim dt As DataTable
        Dim sPos As Integer, Jinryo As Boolean
        Dim jyPos As Integer

        If Trim(CurrentRecord.Saup) = "" Then Exit Sub
        If Ymd = "" Then Ymd = CurrentRecord.Ymd
        If Ymd = "" Then Exit Sub
        sPos = 0
        Jinryo = False
        ' Both table names take the first six characters of Ymd, so "20240315" gives the suffix
        ' "202403" ("ji202403" and JYTABLE & "202403"). In Hanbang mode Jysql is overwritten, so
        ' both names point at the same table.
        Jysql = "ji" & Mid(Ymd, 1, 6)
        JyiTable = JYTABLE & Mid(Ymd, 1, 6)

        If Hanbang Then
            Jysql = JyiTable
        End If
        '*입원은 무조건 jyi에서 조회
        If Trim(CurrentRecord.Weibgu) = "1" And EmrInsuranceCode = 2 Then
            Cmd = " SELECT * FROM " & Jysql & " "
        Else
            Cmd = " SELECT * FROM " & JyiTable & " "
        End If

        ' Each value is escaped and joined with & "", so a Nothing field is compared as an empty
        ' string instead of raising an error.
        Cmd = Cmd & " WHERE jy_saup = '" & MySqlHelper.EscapeString(CurrentRecord.Saup & "") & "' "
        Cmd = Cmd & " AND jy_weibgu = '" & MySqlHelper.EscapeString(CurrentRecord.Weibgu & "") & "' "
        Cmd = Cmd & " AND jy_chart = '" & MySqlHelper.EscapeString(CurrentRecord.Chart & "") & "' "
        Cmd = Cmd & " AND jy_yuhyung = '" & MySqlHelper.EscapeString(CurrentRecord.Yuhyung & "") & "' "

        ' The jy_jinchal filter is added only when kSetup10 is "M" or kSetup28 is "Y"; otherwise
        ' rows from every jinchal on that date are loaded. PatientSetupRecords is indexed by
        ' Val(Saup), so Saup must be numeric and inside the array bounds.
        If UCase(Trim(PatientSetupRecords(Val(CurrentRecord.Saup)).kSetup10)) = "M" Or
            UCase(Trim(PatientSetupRecords(Val(CurrentRecord.Saup)).kSetup28)) = "Y" Then
            Cmd = Cmd & " AND jy_jinchal = '" & MySqlHelper.EscapeString(CurrentRecord.Jinchal & "") & "' "
        End If

        Cmd = Cmd & " AND jy_ymd = '" & MySqlHelper.EscapeString(Ymd & "") & "' "
        '[입원]자동차보험인경우 유효기간 잡지않으면 그냥 등록
        If Trim(CurrentRecord.Weibgu) = "2" And
         UCase(WSREC.Setup122) = "Y" And
           UCase(WSREC.Setup189) = "Y" And
           (Trim(CurrentRecord.Yuhyung) = "04" Or Trim(CurrentRecord.Yuhyung) = "05") Then
            ' The jy_jrauto filter applies only when Weibgu is "2", Setup122 and Setup189 are both
            ' "Y", and Yuhyung is "04" or "05".
            Cmd = Cmd & " AND jy_jrauto = " & CurrentRecord.Auto & " "
        End If
        ' Rows with jy_dc = '1' are left out, and sorting by jy_dup fixes the order in which rows
        ' are appended to the sheet.
        Cmd = Cmd & " AND jy_dc <> '1' "
        Cmd = Cmd & " ORDER BY jy_dup ASC "

        dt = My_SELECT(DbConnection, Cmd, DBNAME & CurrentRecord.Saup)
        If dt.Rows.Count > 0 Then
            ' _jyRecords is filled from index 1, and ReDim Preserve grows it by one slot per row.
            ' With 3 rows it ends with slots 0 to 3, and slot 0 is left untouched.
            jyPos = 0

            ' A single YsColorManager serves every row in the loop and is disposed when the Using
            ' block ends.
            Using YsColorManager As New YsColorManager(PGNAME, CurrentRecord.Jinchal, Hanbang)
                For Each rsJ As DataRow In dt.Rows
                    Dim JyTopOrder As Integer = 0

                    jyPos += 1
                    ReDim Preserve _jyRecords(jyPos)
                    ' sPos and Jinryo are passed into JyRecordSet on every row and read again
                    ' after the loop: sPos seeds MAXJYSEQ, and Jinryo gates the fee prompt.
                    _jyRecords(jyPos) =
                        JyRecordSet(rsJ, CurrentRecord.Chart, CurrentRecord.Yuhyung, CurrentRecord.Ymd, Hanbang, EmrInsuranceCode, CurrentRecord.Weibgu, Jinryo, Public_Main.SCHONGTO, sPos)

                    '한방 T07 침술일경우 CDR값 읽기
                    If Hanbang = True And
                     _jyRecords(jyPos).hCode = "03" And
                     _jyRecords(jyPos).mCode = "40" Then
                        ' Only Hanbang rows with hCode "03" and mCode "40" get cdR. It is read
                        ' with the visit's Auto and the row's own Auto.
                        _jyRecords(jyPos).cdR = CheopDataRead(CurrentRecord.Auto, _jyRecords(jyPos).Auto, CurrentRecord.Ymd, CurrentRecord.Saup)
                    End If
                    '[2024.04.17]
                    JyTopOrder = PrescriptionSpread.Sheets("진료내역").GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
                    Call CbDisplay(_currentUser, PrescriptionSpread, "진료내역", Hanbang, CurrentRecord.Weibgu, PGNAME, JINSU, EmrInsuranceCode, KBYS, CurrentRecord, SETUPGROUPTREE,
                                   JyTopOrder, _jyRecords(jyPos), True, "N", False, YsColorManager)
                Next

                ' Runs once, after all rows are drawn, so it sees the finished sheet.
                Call ValidateAndUpdateRowVisibility(PrescriptionSpread.Sheets("진료내역"), "명칭") ' 잘못된데이터가있을시 숨김
            End Using
        End If
        dt = Nothing
        '쿼리종류
        Public_Main.MAXJYSEQ = jyMaxSeqSeek(DBNAME, JyiTable, CurrentRecord.Saup, CurrentRecord.Auto)
        If Trim(CurrentRecord.Weibgu) = "1" And EmrInsuranceCode > 0 Then
            Public_Main.MAXJISEQ = jyMaxSeqSeek(DBNAME, Jysql, CurrentRecord.Saup, CurrentRecord.Auto)
        End If

        ' A zero from the table falls back to the sPos value left after the loop.
        If Public_Main.MAXJYSEQ = 0 Then Public_Main.MAXJYSEQ = sPos

        '365에서 진찰료자동추가(사전점검) 확인 365일때 사전점검화면에서 과정상 삭제를 못함(속도때문에) 임시로 다시 들어와서 확인 2019-12-26
        If Hanbang = False Then
            If UCase(Trim(PatientSetupRecords(Val(CurrentRecord.Saup)).kSetup10)) <> "M" And
                UCase(Trim(PatientSetupRecords(Val(CurrentRecord.Saup)).kSetup28)) <> "Y" Then

                '입원아닐경우 처방승계 할때 경과상에 0으로 잡아주므로
                '처방승계일경우 다른과목이면 진찰료다시 추가
                If Trim(CurrentRecord.Weibgu) = "2" Then
                    Dim JinchalKwamok As String

                    JinchalKwamok = JinchalKwamokSeek(CurrentRecord.Jinchal, CurrentRecord.Ymd)
                    '다른과목에서 변경된 환자
                    If dateJinryoSeek(JinchalKwamok) = True Then
                        '다른과목 재진등급제의 진찰료를 추가할것인지 물어본다.
                        If Jinryo = False Then
                            If Msg("다른과목으로 저장된 진료내역이 있습니다.!!" & vbCrLf & vbCrLf &
                                   " 진찰료를 추가산정하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.Yes Then
                                Call SprInput(New SprInputDto With {.ysCode = "ZZZ91125", .row = PrescriptionSpread.Sheets("진료내역").GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1, .orderChk = "N"})
                            End If
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    'class에서 한번 더 처리할경우 해당class내에서 바로 수정하면됨[2024.04.17]

    Public Function dateJinryoSeek(sKwamok As String) As Boolean
        ' Returns True only when a matching visit row exists and its trimmed jr_kwamok differs
        ' from sKwamok. No row, or the same subject, gives False.
        Dim Cmd As String, dt As DataTable
        Dim Date_Jinryo As Boolean
        Dim Table As String

        Date_Jinryo = False

        ' The table name is "cjr" plus the yyyyMM of CurrentRecord.Ymd when FromEntry is True and
        ' Setup4 is "Y", and "jr" plus that suffix otherwise.
        Table = IIf(Public_Main.FromEntry = True And UCase(WSREC.Setup4) = "Y", "cjr", "jr") & Mid(CurrentRecord.Ymd, 1, 6)

        '2013-01-15 추가
        Cmd = " SELECT * FROM " & Table & " "
        Cmd = Cmd & " WHERE jr_saup = '" & MySqlHelper.EscapeString(CurrentRecord.Saup & "") & "' "
        Cmd = Cmd & " AND jr_weibgu = '" & MySqlHelper.EscapeString(CurrentRecord.Weibgu & "") & "' "
        Cmd = Cmd & " AND jr_chart = '" & MySqlHelper.EscapeString(CurrentRecord.Chart & "") & "' "
        Cmd = Cmd & " AND jr_yuhyung = '" & MySqlHelper.EscapeString(CurrentRecord.Yuhyung & "") & "' "
        Cmd = Cmd & " AND jr_ymd = '" & MySqlHelper.EscapeString(CurrentRecord.Ymd & "") & "' "
        Cmd = Cmd & " AND jr_dc <> '1' "

        dt = My_SELECT(DbConnection, Cmd, DBNAME & CurrentRecord.Saup)
        If dt.Rows.Count > 0 Then
            ' Only the first returned row is compared. The query has no ORDER BY, so which row
            ' comes first is up to the database.
            If Trim(Trim(dt.Rows(0)("jr_kwamok") & "")) = Trim(sKwamok) Then
                Date_Jinryo = False
            Else
                Date_Jinryo = True
            End If
        End If
        dt = Nothing

        Return Date_Jinryo
    End Function


    Public Function InputData(dto As InputDataDto)
        Dim sp = PrescriptionSpread.Sheets("진료내역")
        ' A row of -1 appends one past the last data row; any other value overwrites that exact
        ' row. 순번 is written only when dto.row is not above -1.
        Dim bRowY = dto.row > -1
        Dim toRow As Integer = If(dto.row = -1, sp.GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1, dto.row)

        ' Kind "1" paints the M cell RoyalBlue. Any other kind assigns Nothing, which for a Color
        ' means Color.Empty, so a reused row loses an earlier highlight.
        CellX(sp, toRow, "M").BackColor = If(dto.Kind = "1", Color.RoyalBlue, Nothing)
        CellX(sp, toRow, "코드").Value = dto.ysCode
        CellX(sp, toRow, "명칭").Value = dto.Myung
        CellX(sp, toRow, "G").Value = dto.Gu
        CellX(sp, toRow, "일투").Value = dto.Ilto
        CellX(sp, toRow, "D").Value = dto.Haesu
        CellX(sp, toRow, "총").Value = dto.Chongto
        CellX(sp, toRow, "전송").Value = dto.Send
        CellX(sp, toRow, "부서").Value = dto.bCode
        CellX(sp, toRow, "지원").Value = dto.jCode
        CellX(sp, toRow, "항").Value = dto.HCode
        CellX(sp, toRow, "목").Value = dto.MCode
        CellX(sp, toRow, "약구").Value = dto.Yakgu
        CellX(sp, toRow, "단가").Value = dto.Danga
        ' Both 단가 and 점수 take dto.Danga.
        CellX(sp, toRow, "점수").Value = dto.Danga
        CellX(sp, toRow, "금액").Value = dto.Kumak
        CellX(sp, toRow, "종류").Value = dto.Kind
        CellX(sp, toRow, "종류").Tag = dto.HerbsRx
        If Not bRowY Then CellX(sp, toRow, "순번").Value = dto.MIlto  '순번(순번)

        ' Each written row is locked, so the grid cannot edit it directly.
        sp.Rows(toRow).Locked = True

        Return Nothing
    End Function


    ''' <summary>
    ''' 시술명 조회
    ''' </summary>
    Private Function GetSisulName(hCode As String, mCode As String) As String
        ' Only hCode "04" with mCode "21" or "31" has a name. Everything else, including mCode
        ' "52", returns Nothing, which prints as empty text inside the confirmation messages.
        Select Case hCode
            Case "04"
                Select Case mCode
                    Case "21"
                        Return "구술"
                    Case "31"
                        Return "부항술"
                    Case Else
                        Return Nothing
                End Select
            Case Else
                Return Nothing
        End Select
    End Function

    ''' <summary>
    ''' True lets the order go ahead and False blocks it. The early returns pass anything that is
    ''' not Yuhyung "07" with an accident date, not Hanbang, or not hCode "04" with mCode "21", "31"
    ''' or "52".
    ''' </summary>
    Private Function ValidSisuls(hCode As String, mCode As String, Optional ysCode As String = "") As Boolean

        ' mCode "52" follows its own weekly-count bands below, measured from the accident's week
        ' rather than from accident plus 21 days.
        Dim isMosha = mCode = "52"
        '자동차보험 처방제한관련[2023.12.01]--------------------------------------------------------------------------------

        '입원 IGNORE
        If CurrentRecord.Yuhyung <> "07" OrElse OrderData.Sagoymd = "" Then : Return True
        End If

        '한방 IGNORE
        If Not Hanbang Then : Return True
        End If

        '침,구,부항 이외는 통과
        If hCode <> "04" Then : Return True
        End If
        If Not (mCode = "21" Or mCode = "31" Or isMosha) Then : Return True
        End If

        '부황은 추가상병 검색 / 제한할당랑 상관없이 처방등록
        If mCode = "21" Or mCode = "31" Then : If YjRepository.GetHYsJaboCntChk(ysCode, CurrentRecord.Ymd) Then : Return True
            End If
        End If

        '[2023.04.24] 사고날짜체크 
        If Not IsDate(Format(Val(OrderData.Sagoymd), "0000-00-00")) Then
            Msg("자동차보험 사고일자의 형식이 잘못되었습니다.", MessageBoxButtons.OK, 1, "")
            Return False
        End If

        Dim SagoDate = getDate(OrderData.Sagoymd, Nothing)
        Dim JrYmd = getDate(CurrentRecord.Ymd, Nothing)
        Dim SagoPlus21Days = SagoDate.AddDays(21)

        ' Both sides are yyyyMMdd strings, so the string comparison follows date order. On or
        ' after the cutoff the branch below applies; before it the older rule in the Else branch
        ' is used.
        If System.DateTime.Now.ToString("yyyyMMdd") >= "20240421" Then

            Dim SagoWeek = DateUtils.RangeOfWeek(SagoDate)
            Dim JrWeek = DateUtils.RangeOfWeek(JrYmd)

            Dim BeginDate As Date

            If isMosha Then
                BeginDate = JrWeek.Begin
                Dim jyList = JyRepository.GetJysByRange(CurrentRecord, hCode, mCode, $"{BeginDate:yyyyMMdd}", $"{JrWeek.Last:yyyyMMdd}")
                Dim jyDesc = jyList.OrderBy(Function(x) x.Ymd).Select(Function(x) $"{sFormat(x.Ymd, "0000-00-00")}   {x.ysCode}   {x.Myung}")

                ' The count always covers the whole week of JrYmd. Take the accident week as days
                ' 0 to 6. A visit on day 5 passes the first test and is allowed. Day 10 falls in
                ' the second band and prompts at 3 or more orders. Day 30 falls in the third band
                ' and prompts at 2 or more. Day 70 exceeds day 6 by 63 and prompts at 1 or more.
                If JrYmd.AddDays(-7) < SagoWeek.Begin Then
                    Return True
                ElseIf JrYmd.AddDays(-7) >= SagoWeek.Begin And
                            JrYmd.AddDays(-14) <= SagoWeek.Last Then

                    If jyList.Count >= 3 Then : Else : Return True
                    End If
                ElseIf JrYmd.AddDays(-21) >= SagoWeek.Begin And
                            JrYmd.AddDays(-63) <= SagoWeek.Last Then

                    If jyList.Count >= 2 Then : Else : Return True
                    End If
                ElseIf JrYmd.AddDays(-63) > SagoWeek.Last Then
                    If jyList.Count < 1 Then : Return True
                    End If
                Else
                End If

                If Msg($"해당 시술({GetSisulName(hCode, mCode)})은 {vbCrLf}" &
                        $"기간( {BeginDate:yyyy년 MM월 dd일} ~ {JrWeek.Last:yyyy년 MM월 dd일} )내에 주 [ {jyList.Count} ] 회 처방되었습니다.{vbCrLf}" &
                        $"━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━{vbCrLf}" &
                        $"{String.Join(vbCrLf, jyDesc)}{vbCrLf}" &
                        $"━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━{vbCrLf}{vbCrLf}" &
                        $"그래도 진행하시겠습니까?", MessageBoxButtons.YesNo, 2, "") = DialogResult.No Then Return False
            Else
                ' Before accident plus 21 days the order is allowed. After that, counting starts
                ' at whichever is later, accident plus 21 days or the week start, and the
                ' confirmation is shown even when the count is zero.
                If $"{SagoPlus21Days:yyyyMMdd}" > $"{JrYmd:yyyyMMdd}" Then
                    Return True '사고 21 일후부터 체크
                End If

                If SagoPlus21Days > JrWeek.Begin Then
                    BeginDate = SagoPlus21Days
                Else
                    BeginDate = JrWeek.Begin
                End If

                Dim jyList = JyRepository.GetJysByRange(CurrentRecord, hCode, mCode, $"{BeginDate:yyyyMMdd}", $"{JrWeek.Last:yyyyMMdd}")
                Dim jyDesc = jyList.OrderBy(Function(x) x.Ymd).Select(Function(x) $"{sFormat(x.Ymd, "0000-00-00")}   {x.ysCode}   {x.Myung}")

                If Msg($"사고일자({SagoDate:yyyy-MM-dd})로 부터 3주이상 지났습니다.{vbCrLf}{vbCrLf}" &
                   $"해당 시술({GetSisulName(hCode, mCode)})은 {vbCrLf}" &
                   $"기간( {BeginDate:yyyy년 MM월 dd일} ~ {JrWeek.Last:yyyy년 MM월 dd일} )내에 주 [ {jyList.Count} ] 회 처방되었습니다.{vbCrLf}" &
                   $"━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━{vbCrLf}" &
                   $"{String.Join(vbCrLf, jyDesc)}{vbCrLf}" &
                   $"━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━{vbCrLf}{vbCrLf}" &
                    $"그래도 진행하시겠습니까?", MessageBoxButtons.YesNo, 2, "") = DialogResult.No Then Return False
            End If
        Else
            ' Under the older rule, procedures other than mCode "52" are also free until accident
            ' plus 21 days. The confirmation here appears only when the range already holds 2 or
            ' more orders.
            If Not isMosha Then
                If $"{SagoPlus21Days:yyyyMMdd}" > $"{JrYmd:yyyyMMdd}" Then
                    Return True '사고 21 일후부터 체크
                End If
            End If

            Dim Week = DateUtils.RangeOfWeek(JrYmd)
            Dim BeginDate As Date

            If Not isMosha Then
                If SagoPlus21Days > Week.Begin Then
                    BeginDate = SagoPlus21Days
                Else
                    BeginDate = Week.Begin
                End If
            Else
                BeginDate = Week.Begin
            End If

            Dim jyList = JyRepository.GetJysByRange(CurrentRecord, hCode, mCode, $"{BeginDate:yyyyMMdd}", $"{Week.Last:yyyyMMdd}")

            If jyList.Count >= 2 Then

                Dim jyDesc = jyList.OrderBy(Function(x) x.Ymd).Select(Function(x) $"{sFormat(x.Ymd, "0000-00-00")}   {x.ysCode}   {x.Myung}")

                If isMosha Then
                    If Msg($"해당 시술({GetSisulName(hCode, mCode)})은 {vbCrLf}" &
                            $"기간( {BeginDate:yyyy년 MM월 dd일} ~ {Week.Last:yyyy년 MM월 dd일} )내에 주 [ {jyList.Count} ] 회 처방되었습니다.{vbCrLf}" &
                            $"━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━{vbCrLf}" &
                            $"{String.Join(vbCrLf, jyDesc)}{vbCrLf}" &
                            $"━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━{vbCrLf}{vbCrLf}" &
                            $"그래도 진행하시겠습니까?", MessageBoxButtons.YesNo, 2, "") = DialogResult.No Then Return False
                Else
                    If Msg($"사고일자({SagoDate:yyyy-MM-dd})로 부터 3주 지났습니다.{vbCrLf}{vbCrLf}" &
                       $"해당 시술({GetSisulName(hCode, mCode)})은 {vbCrLf}" &
                       $"기간( {BeginDate:yyyy년 MM월 dd일} ~ {Week.Last:yyyy년 MM월 dd일} )내에 주 [ {jyList.Count} ] 회 처방되었습니다.{vbCrLf}" &
                       $"━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━{vbCrLf}" &
                       $"{String.Join(vbCrLf, jyDesc)}{vbCrLf}" &
                       $"━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━━{vbCrLf}{vbCrLf}" &
                        $"그래도 진행하시겠습니까?", MessageBoxButtons.YesNo, 2, "") = DialogResult.No Then Return False
                End If
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Fills the model from the given record, CurrentRecord and the local machine name. The
    ''' function declares no return type, so callers receive it as Object.
    ''' </summary>
    Private Function GetPdsFailModel(tJy As clsCalculateStructure.jyRecord, Gubun As String, Optional Memo As String = "")
        Return New PdsFailModel With {
            .Gubun = Gubun,
            .EdiCode = tJy.yCode,
            .Memo = Memo,
            .Saup = CurrentRecord.Saup,
            .Chart = CurrentRecord.Chart,
            .Jinchal = CurrentRecord.Jinchal,
            .User = tJy.Username,
            .Computer = My.Computer.Name
        }
    End Function

    Private Function DSPTableChk(yCode As String) As Boolean
        Dim cmd As String

        ' The code is escaped before it is placed in the SQL text.
        cmd = $" SELECT 1 FROM drugselfprohibit WHERE dsp_edicd = '{MySqlHelper.EscapeString(yCode & "")}' "
        ' This call's result is not used. The answer comes from the DpQueryFirst call below, which
        ' runs the same SQL with "cs2002" as its last argument.
        My_SELECT(DbConnection, cmd, WSREC.DBDir)

        If DpQueryFirst(Of Boolean)(DbConnection, cmd, Nothing, "cs2002") Then
            Return True
        Else
            Return False
        End If
    End Function

End Class
