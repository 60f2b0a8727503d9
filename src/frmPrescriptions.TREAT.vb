Imports cspCalculateStructure
Imports cspModCommon
Imports cspModCommon.modCommon

Partial Public Class frmPrescriptions
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' 이전 기록 불러 오기
    ''' </summary>
    ''' <param name="Chart"></param>
    ''' <param name="Jinchal"></param>
    ''' <param name="Weibgu"></param>
    ''' <param name="Yuhyung"></param>
    ''' <param name="Saup"></param>
    ''' <param name="Chojae"></param>
    ''' <param name="Cymd"></param>
    ''' <param name="rPt"></param>
    ''' <param name="Chongto"></param>
    ''' <param name="tWecode"></param>
    ''' <param name="DateAll"></param>
    ''' <param name="wereRepeat"></param>
    ''' <param name="hStr"></param>
    ''' <param name="bohunGubun"></param>
    ''' <param name="HistoryLoading"></param>
    ''' <returns></returns>
    Public Function HisYsRead(Chart As String, Jinchal As String, Weibgu As String, Yuhyung As String, Saup As String, Chojae As String, Cymd As String, Optional rPt As String = "", Optional Chongto As Integer = 0, Optional tWecode As String = "", Optional DateAll As Boolean = False, Optional wereRepeat As Boolean = False, Optional hStr As String = "", Optional bohunGubun As String = "00", Optional HistoryLoading As Boolean = False) As Boolean
        ' RtVal is the result. It is only set False when the drug-shopping check fails, and in
        ' that case the method returns at once. Otherwise it is forced True after the loop. So the
        ' caller gets False only when no stored rows match or that check fails, even if every row
        ' was skipped.
        Dim RtVal As Boolean
        Dim jDr As DataTable = New DataTable
        Dim JyDr As DataTable = New DataTable
        Dim SQL As String
        Dim JyGet() As clsCalculateStructure.jyRecord = Nothing
        Dim xx As Boolean
        Dim isValid As Boolean
        Dim mCnt As Integer
        Dim msCnt As Integer = 0
        Dim bCnt As Integer
        Dim wonSeq As Double
        Dim GealJumsu As Double
        Dim WDanga As Double
        Dim WKumak As Double
        Dim WBoyukKumak As Double
        Dim WBoyukJumsu As Double
        Dim WCHOJUNG As Double
        Dim msTime As Integer
        ' Captured once before the loop. The non-Hanbang branch compares it against a fixed
        ' yyyymmdd cutoff to decide whether jk_bokdanga is zeroed.
        Dim baseYmd As String = CurrentRecord.Ymd
        Dim GiCnt As Integer
        Dim Gi_data1 As String = ""
        Dim Ap3 As String = ""
        ' Declared outside the loop and only reassigned from ys_etc11 in the non-Hanbang branch,
        ' so in Hanbang mode getSelectGu always receives "0".
        Dim dcCheop As String = "0"
        Dim mTime As Integer
        ' DDTABLESeek chooses the table that holds stored prescription rows for this chart and
        ' mode; every row the loop replays comes from it.
        Dim DDTable As String = DDTABLESeek(Chart, Hanbang)
        ' Becomes True if any accepted row has Etc2 "1" and an hmcode starting "03". It stays True
        ' for the rest of the call and is passed to PulvCheck as "1" after the loop.
        Dim kBuBi As Boolean = False
        Dim Ch6체크 As Boolean

        ' Setup60 "Y" lets history loading also fetch 'D' rows, and lets the loop route them to
        ' the text box instead of treating them as prescriptions.
        Ch6체크 = WSREC.Setup60 = "Y"

        SQL = " SELECT * FROM " & DDTable & " "
        SQL = SQL & " WHERE dd_saup = '" & Saup & "' "
        SQL = SQL & "  AND dd_weibgu = '" & Weibgu & "' "
        SQL = SQL & "  AND dd_chart = '" & Chart & "' "

        ' History loading fetches 'B' and 'C' rows, plus 'D' when Ch6체크 is set; a normal load
        ' fetches only 'B'. In the loop, C rows go to frmSkCodes, D rows to the text box, and all
        ' others become prescription records.
        If HistoryLoading = True Then
            SQL = SQL & $"  AND dd_gubun in ( 'B', 'C'{If(Ch6체크, ", 'D'", "")}) "
        Else
            SQL = SQL & "  AND dd_gubun = 'B' "
        End If

        '진료실 처방복사가 자침에서는 되지 않도록 수정
        If UCase(Trim(PatientSetupRecords(Saup).kSetup10)) = "M" Or UCase(Trim(PatientSetupRecords(Saup).kSetup28)) = "Y" Then
            SQL = SQL & "  AND dd_jinchal = '" & Jinchal & "' "
        End If

        SQL = SQL & "  AND dd_ymd = '" & Cymd & "' "

        '첩약/내복 체크
        If Trim(Weibgu) = "2" And UCase(WSREC.Setup122) = "Y" And UCase(WSREC.Setup189) = "Y" And (Trim(Yuhyung) = "04" Or Trim(Yuhyung) = "05") Then
            If Trim(bohunGubun) <> "00" Then
                SQL = SQL & "  AND dd_etc1 = '" & bohunGubun & "' "
            End If
        End If

        ' An empty Yuhyung adds no filter, so rows of every Yuhyung on that date match.
        If Yuhyung <> "" Then SQL = SQL & $" AND dd_yuhyung = '{Yuhyung}' "
        ' Rows replay in dd_dup order. The mcAuto grouping further down needs an "M" row to be
        ' processed before the rows that share its mcSeq.
        SQL = SQL & "ORDER BY dd_dup "

        jDr = My_SELECT(DbConnection, SQL, WSREC.DBDir)

        ' Nothing stored for that date means nothing is added and the caller gets False.
        If jDr.Rows.Count = 0 Then Return False

        Dim dd레코드 As New List(Of clsCalculateStructure.ddRecord)
        For Each ROW As DataRow In jDr.Rows
            Dim dd As New clsCalculateStructure.ddRecord(ROW)

            dd레코드.Add(dd)
        Next

        '자동이력불러오기시 처격에 규격란 존재하지 않는 처격은 불러오지 않음
        If CurrentRecord.Weibgu = "2" Then
            If dd레코드.Any(Function(x) YsRepository.IsJichamExists(x.Code)) Then
                dd레코드 = dd레코드.Where(Function(x) Not YsRepository.IsJichamExists(x.Code)).ToList()
            End If

        End If


        ' add체크 records that the outpatient-repeat question has been asked once in this call. 체크
        ' keeps the answer, so later rows reuse it without asking again.
        Dim add체크 As Boolean = False '원외 처방 중복 체크 2018.09.26
        Dim 체크 As Boolean = False '원외 처방 중복 체크 2018.09.26
        For Each ddRow In dd레코드
            ' A 'C' row is handed to LookupSkCode at the first empty data row of SkSpread's first
            ' sheet (last non-empty row + 1). Its Chamgo is passed along, and it skips all
            ' prescription building.
            If ddRow.Gubun = "C" Then
                frmSkCodes.LookupSkCode(ddRow.Code, frmSkCodes.SkSpread.Sheets(0).GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data) + 1, False, False, True, Nothing, Nothing, ddRow.Chamgo)
            ElseIf ddRow.Gubun = "D" AndAlso Ch6체크 Then   '2022.10.23 - 사용
                SetTextOnJungsangTextBox(ddRow.Myung)   '2022.10.23 - 사용
            Else
                ' ReDim without Preserve gives each dd row a fresh, default-valued single record.
                ' No field from the previous row carries into JyGet(0).
                ReDim JyGet(0)
                With JyGet(0)

                    Ap3 = ""

                    .ysCode = ddRow.Code
                    Dim cJinchal As String = ddRow.Etc2
                    ' A stored Etc2 of "2" marks the record as not powdered ("1"); any other value
                    ' gives "0".
                    .NotPulv = IIf(cJinchal = "2", "1", "0")  '0 이면 가루약 , 1 이면 비가루약
                    mTime = ddRow.Seq
                    ' mCnt holds the row's mcSeq. It is compared with msCnt further down to link
                    ' rows to the last "M" row.
                    mCnt = ddRow.mcSeq

                    xx = True

                    ' The duplicate-code prompt runs only when the code is non-blank and the third
                    ' character of Setup2 is "Y". Answering No sets xx False, which bypasses the
                    ' whole record-building block for this row.
                    If Trim(.ysCode) <> "" And UCase(Mid(WSREC.Setup2, 3, 1)) = "Y" Then
                        Dim dupJemok As String = Nothing

                        If (ysDupChk(Trim(.ysCode), CInt(CurrentRecord.Ymd), False, dupJemok)) Then
                            If Msg($"{dupJemok}{Trim(.ysCode)} 은(는) 중복된 코드입니다. 계속하시겠습니까?", MessageBoxButtons.YesNo, 2, "") = Windows.Forms.DialogResult.No Then
                                xx = False
                            End If
                        End If
                    End If

                    If xx = True Then

                        ' Reset for each row that gets past the duplicate prompt. Only a branch
                        ' that fully fills the record sets it True, and later checks can turn it
                        ' False again. It gates both display and the follow-up checks.
                        isValid = False
                        .Gu = ddRow.Gupyeo
                        .Wecode = ddRow.Yewe
                        .Send = ""
                        .bCode = ""
                        .jCode = ""

                        ' A blank code is a free-text line: only the stored name is copied. This
                        ' happens only for non-repeat loads with rPt "" or "*6"; otherwise isValid
                        ' stays False and the line is dropped.
                        If Trim(.ysCode) = "" And wereRepeat = False Then
                            If Trim(rPt) = "*6" Or Trim(rPt) = "" Then
                                .Myung = ddRow.Myung
                                isValid = True
                            End If
                        ElseIf UCase(Trim(.Gu)) = "M" And (Trim(rPt) = "" Or Trim(rPt) = "*6") And wereRepeat = False Then
                            .Yakgu = "0"
                            SQL = "SELECT * FROM " & IIf(Hanbang, "hmc", "mc")
                            SQL = SQL & " WHERE mc_code = '" & .ysCode & "' "
                            SQL = SQL & " AND ( mc_jungji = '' "
                            SQL = SQL & " OR mc_jungji > '" & CurrentRecord.Ymd & "' ) "
                            JyDr = My_SELECT(DbConnection, SQL, WSREC.DBDir)
                            If JyDr.Rows.Count > 0 Then
                                .Myung = JyDr.Rows(0)("mc_myung")
                                .jCode = Mid(Trim(JyDr.Rows(0)("mc_hmcode") & ""), 1, 2)
                            Else
                                JyDr = Nothing
                                Continue For
                            End If
                            JyDr = Nothing
                            ' The kt/hkt lookup key is "19" followed by jCode. The first two
                            ' characters of kt_kita become bCode. With no match, both bCode and
                            ' jCode are cleared.
                            SQL = "SELECT * FROM " & IIf(Hanbang, "hkt", "kt")
                            SQL = SQL & " WHERE kt_code = '19" & .jCode & "' "
                            JyDr = My_SELECT(DbConnection, SQL, WSREC.DBDir)
                            If JyDr.Rows.Count > 0 Then
                                .bCode = Mid(JyDr.Rows(0)("kt_kita"), 1, 2)
                            Else
                                .bCode = ""
                                .jCode = ""
                            End If
                            JyDr = Nothing
                            ' bCode survives only if it is below "06" or exactly "09" (string
                            ' comparison: "03" kept, "07" cleared, "09" kept). It is also cleared
                            ' whenever WSREC.NonYn and JINSU disagree.
                            If Trim(.bCode) = "" Or Not (Trim(.bCode) < "06" Or Trim(.bCode) = "09") Or (WSREC.NonYn = True And JINSU = False) Or (WSREC.NonYn = False And JINSU = True) Then
                                .bCode = ""
                            End If
                            isValid = True
                            RtVal = True
                        Else
                            ' The Do…Loop is a breakable block. Each Exit Do abandons the row at
                            ' that point. Continue Do restarts it from the top, and the final Exit
                            ' Do ends it after one full pass.
                            Do '처방내용을 읽어온다.
                                If (Hanbang = False) Then
                                    ' In non-Hanbang mode a code that ysRepSeek rejects is dropped
                                    ' before any price lookup.
                                    If ysRepSeek(Hanbang, .ysCode, CurrentRecord.Ymd, False, False, "") = False Then Exit Do
                                End If

                                '2018.11.19 - 원외가 존재하며 기존 청구내역 불러오기시 원외 부터 물어보도록 처리
                                If Trim(CurrentRecord.Weibgu) = "1" And Trim(.Wecode) = "" And DateAll = True Then
                                    If add체크 = False Then
                                        add체크 = True
                                        If Msg("원외처방내역이 존재합니다.!!" & vbCrLf & "원외처방도 반복하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = Windows.Forms.DialogResult.Yes Then
                                            체크 = True
                                        Else
                                            체크 = False
                                            Exit Do
                                        End If
                                    Else
                                        If 체크 = False Then Exit Do
                                    End If
                                End If

                                ' The two branches read different master tables and column lists.
                                ' The field reads further down are split the same way, so any
                                ' column read in one branch must appear in that branch's select
                                ' list.
                                If Hanbang = True Then

                                    SQL = " SELECT jk_kormyung, jk_bodanga, jk_jbdanga, jk_ildanga, ys_hmcode, ys_yakgu, ys_sutakgu, ys_yoyangno, jk_bogasan, jk_jbgasan, jk_sjgasan, jk_bogu, jk_jbgu, "
                                    SQL = SQL & " jk_sjgu, ys_yewe, ys_dcode, ys_amp, jk_ycode, jk_tejang, jk_ghcheck, jk_smcheck, jk_naicheck, jk_xraycheck, jk_macheck, jk_ycodecheck, jk_noincheck, "
                                    SQL = SQL & " ys_minwg, ys_maxwg, ys_addwg, ys_minilto, ys_addilto, jk_ymd, ys_bucode, ys_bubcode, ys_wechk, jk_addpct, jk_minuspct, ys_sungbun, jk_dur, jk_age, jk_agedanwi, "
                                    SQL = SQL & " ys_jinchal, ys_ilto, ys_maxilto, ys_spcode, ys_notldrg, ys_bigup, ys_bohoon, ys_notjumsu, ys_childilto1, ys_childilto2, ys_childilto3, ys_childilto4, "
                                    SQL = SQL & " ys_basis, ys_etc2, ys_etc3, ys_etc4, ys_etc22 "
                                    SQL = SQL & " FROM hys AS y, hjk AS k "
                                    SQL = SQL & " WHERE ys_code = jk_code "
                                    SQL = SQL & " AND ys_code = '" & .ysCode & "'"
                                    ' Together with ORDER BY jk_ymd DESC, this makes row 0 the
                                    ' most recent price entry effective on the visit date. If
                                    ' entries dated A < B both fall on or before Ymd, B is used.
                                    SQL = SQL & " And jk_ymd <= '" & CurrentRecord.Ymd & "' "
                                    SQL = SQL & " AND ( ys_jungji = '' OR ys_jungji > '" & CurrentRecord.Ymd & "' ) "
                                Else
                                    SQL = "SELECT jk_kormyung, jk_bodanga, jk_jbdanga, jk_ildanga, ys_hmcode, ys_yakgu, ys_sutakgu, ys_yoyangno, jk_bogasan, jk_jbgasan, jk_sjgasan, "
                                    SQL = SQL & " jk_bogu, jk_jbgu, jk_sjgu, ys_yewe, ys_dcode, ys_amp, jk_ycode, jk_tejang, jk_ghcheck, jk_smcheck, jk_naicheck, jk_xraycheck, "
                                    SQL = SQL & " jk_macheck, jk_ycodecheck, jk_noincheck, ys_minwg, ys_maxwg, ys_addwg, ys_minilto, ys_addilto, jk_ymd, ys_bucode, ys_bubcode, ys_wechk, jk_addpct, "
                                    SQL = SQL & " jk_minuspct, ys_sungbun, jk_dur, jk_age, jk_agedanwi, ys_ilto, ys_etc1, ys_etc2, ys_etc3, ys_jinchal, ys_maxilto, ys_etc4, ys_etc6, "
                                    SQL = SQL & " jk_extend, jk_daeche, jk_bokdanga, jk_etc1, ys_bunryu, jk_etc2, jk_etc3, jk_etc5, jk_multiple, ys_etc11, ys_etc22 "
                                    SQL = SQL & " FROM ys AS y, jk AS k "
                                    SQL = SQL & " WHERE ys_code = jk_code "
                                    SQL = SQL & " AND ys_code = '" & .ysCode & "'"
                                    SQL = SQL & " And jk_ymd <= '" & CurrentRecord.Ymd & "' "
                                    SQL = SQL & " AND ( ys_jungji = '' OR ys_jungji > '" & CurrentRecord.Ymd & "' ) "
                                End If
                                ' A repeat load appends the caller's hStr as a raw condition.
                                ' Otherwise rPt narrows ys_hmcode: "*1" exactly 0310, "*2" prefix
                                ' 04, "*3" either of those, "*4" prefix 06, "*5" prefix 04 or 06.
                                ' "*4" and "*5" apply only outside Hanbang, and any other rPt adds
                                ' no filter.
                                If wereRepeat = True Then
                                    SQL = SQL & "  AND " & hStr
                                Else
                                    Select Case Trim(rPt)
                                        Case "*1" : SQL = SQL & " AND ys_hmcode = '0310' "
                                        Case "*2" : SQL = SQL & " AND substring(ys_hmcode,1 ,2) = '04' "
                                        Case "*3" : SQL = SQL & " AND ( ys_hmcode  = '0310' " : SQL = SQL & " OR substring(ys_hmcode,1 ,2) = '04' ) "
                                        Case "*4" : If Hanbang = False Then SQL = SQL & " AND substring(ys_hmcode,1 ,2) = '06' "
                                        Case "*5" : If Hanbang = False Then SQL = SQL & " AND ( substring(ys_hmcode,1 ,2) = '04' " : SQL = SQL & " OR substring(ys_hmcode,1 ,2) = '06' ) "
                                    End Select
                                End If
                                SQL = SQL & "ORDER BY jk_ymd DESC" '2010.05.26

                                JyDr = My_SELECT(DbConnection, SQL, WSREC.DBDir)
                                ' No current master or price row means the code is dropped.
                                If JyDr.Rows.Count = 0 Then JyDr = Nothing : Exit Do

                                Dim jyRow As DataRow = JyDr.Rows(0)
                                .yCode = Trim(jyRow("jk_ycode") & "")

                                ' CodeDayFrequncyCheck decides the row's fate. 0 drops it. 2
                                ' reruns the whole block, including the queries and prompts above,
                                ' until another value comes back. Any other value continues.
                                Dim noteDupChk As Integer = CodeDayFrequncyCheck(.yCode, .ysCode)

                                If noteDupChk = 0 Then Exit Do

                                If noteDupChk = 2 Then Continue Do

                                ' The name and the Jy1/Gasan pair come from the bo columns by
                                ' default. Yuhyung "07" switches them to the jb columns and "08"
                                ' to the sj columns.
                                .Myung = Trim(jyRow("jk_kormyung") & "")
                                .Jy1 = Trim(jyRow("jk_bogu") & "")
                                .Gasan = Trim(jyRow("jk_bogasan") & "")
                                If CurrentRecord.Yuhyung = "07" Then
                                    .Jy1 = Trim(jyRow("jk_jbgu") & "")
                                    .Gasan = Trim(jyRow("jk_jbgasan") & "")
                                ElseIf CurrentRecord.Yuhyung = "08" Then
                                    .Jy1 = Trim(jyRow("jk_sjgu") & "")
                                    .Gasan = Trim(jyRow("jk_sjgasan") & "")
                                End If
                                ' Unit price precedence: start with jk_bodanga. Yuhyung "06"
                                ' replaces it with jk_ildanga and "07" with jk_jbdanga. After
                                ' that, Gu "2" forces jk_ildanga and Gu "8" or "9" forces 0. The
                                ' last applicable step wins, and non-numeric text leaves 0.
                                .Danga = 0
                                If IsNumeric(Trim(jyRow("jk_bodanga") & "")) = True Then
                                    .Danga = CDec(Trim(jyRow("jk_bodanga") & ""))
                                End If
                                If Trim(CurrentRecord.Yuhyung) = "06" Then
                                    .Danga = 0
                                    If IsNumeric(Trim(jyRow("jk_ildanga") & "")) = True Then
                                        .Danga = CDec(Trim(jyRow("jk_ildanga") & ""))
                                    End If
                                End If
                                If Trim(CurrentRecord.Yuhyung) = "07" Then
                                    .Danga = 0
                                    If IsNumeric(Trim(jyRow("jk_jbdanga") & "")) = True Then
                                        .Danga = CDec(Trim(jyRow("jk_jbdanga") & ""))
                                    End If
                                End If
                                If Trim(.Gu) = "2" Then
                                    .Danga = 0
                                    If IsNumeric(Trim(jyRow("jk_ildanga") & "")) = True Then
                                        .Danga = CDec(Trim(jyRow("jk_ildanga") & ""))
                                    End If
                                ElseIf Trim(.Gu) = "8" Or Trim(.Gu) = "9" Then
                                    .Danga = 0
                                End If
                                ' BaseIlto keeps the master's daily dose. The dp surcharge step
                                ' further down rebuilds Ilto from it, not from the stored row's
                                ' value.
                                .BaseIlto = 0 '2013.07.15
                                If IsNumeric(Trim(jyRow("ys_ilto") & "")) = True Then
                                    .BaseIlto = CDec(Trim(jyRow("ys_ilto") & ""))
                                End If
                                .Jumsu = .Danga
                                ' ys_hmcode is split in two: "0310" gives hCode "03" and mCode
                                ' "10". Most branching below keys on this pair.
                                .hCode = Mid(Trim(jyRow("ys_hmcode") & ""), 1, 2)
                                If cJinchal = "1" And .hCode = "03" Then
                                    '침 한방+양방일 경우
                                    kBuBi = True
                                End If
                                .mCode = Mid(Trim(jyRow("ys_hmcode") & ""), 3, 2)
                                .Yakgu = Trim(jyRow("ys_yakgu") & "")
                                .Sutakgu = Trim(jyRow("ys_sutakgu") & "")
                                .Yoyangno = Trim(jyRow("ys_yoyangno") & "")
                                .Yewe = Trim(jyRow("ys_yewe") & "")
                                .dCode = Trim(jyRow("ys_dcode") & "")
                                .Amp = Trim(jyRow("ys_amp") & "")

                                ' Any Amp other than "1" or "2", including blank, is normalised to
                                ' 0.
                                If Trim(.Amp) <> "1" And Trim(.Amp) <> "2" Then               '2012.01.09
                                    .Amp = 0                                            '2012.01.09
                                End If                                                  '2012.01.09

                                .Tejang = 0
                                If IsNumeric(Trim(jyRow("jk_tejang") & "")) = True Then
                                    .Tejang = CDec(Trim(jyRow("jk_tejang") & ""))
                                End If
                                ' These four flags are inverted: the record gets "N" when the
                                ' master column is "Y", and "Y" otherwise. The next four copy "Y"
                                ' straight through. So smChk "Y", used for Simya below, means
                                ' jk_smcheck was not "Y".
                                .ghChk = "Y"
                                If Trim(jyRow("jk_ghcheck") & "") = "Y" Then .ghChk = "N"
                                .smChk = "Y"
                                If Trim(jyRow("jk_smcheck") & "") = "Y" Then .smChk = "N"
                                .naiChk = "Y"
                                If Trim(jyRow("jk_naicheck") & "") = "Y" Then .naiChk = "N"
                                .noinChk = "Y"
                                If Trim(jyRow("jk_noincheck") & "") = "Y" Then .noinChk = "N"
                                .xrayChk = "N"
                                If Trim(jyRow("jk_xraycheck") & "") = "Y" Then .xrayChk = "Y"
                                .maChk = "N"
                                If Trim(jyRow("jk_macheck") & "") = "Y" Then .maChk = "Y"
                                .ycodeChk = "N"
                                If Trim(jyRow("jk_ycodecheck") & "") = "Y" Then .ycodeChk = "Y"
                                .weChk = "N"
                                If Trim(jyRow("ys_wechk") & "") = "Y" Then .weChk = "Y"
                                .AddPct = 0
                                If IsNumeric(Trim(jyRow("jk_addpct") & "")) = True Then
                                    .AddPct = CDec(Trim(jyRow("jk_addpct") & ""))
                                End If
                                .MinusPct = 0 : If IsNumeric(Trim(jyRow("jk_minuspct") & "")) Then .MinusPct = jyRow("jk_minuspct")                    '2011.06.10
                                ' These locals are reset for each row, filled from ys_minwg
                                ' through ys_etc22, and passed to ChildIlto only when the
                                ' child-dose adjustment runs.
                                GealJumsu = 0                                                                                      '2014.08.06
                                If IsNumeric(Trim(jyRow("ys_minwg") & "")) = True Then GealJumsu = CDec(Trim(jyRow("ys_minwg") & "")) '2014.08.06
                                WDanga = 0                                                                                         '2014.08.06
                                If IsNumeric(Trim(jyRow("ys_maxwg") & "")) = True Then WDanga = CDec(Trim(jyRow("ys_maxwg") & ""))     '2014.08.06
                                WKumak = 0                                                                                         '2014.08.06
                                If IsNumeric(Trim(jyRow("ys_addwg") & "")) = True Then WKumak = CDec(Trim(jyRow("ys_addwg") & ""))     '2014.08.06
                                WBoyukKumak = 0                                                                                    '2014.08.06
                                If IsNumeric(Trim(jyRow("ys_minilto") & "")) = True Then WBoyukKumak = CDec(Trim(jyRow("ys_minilto") & ""))      '2014.08.06
                                WBoyukJumsu = 0                                                                                    '2014.08.06
                                If IsNumeric(Trim(jyRow("ys_addilto") & "")) = True Then WBoyukJumsu = CDec(Trim(jyRow("ys_addilto") & ""))      '2014.08.06
                                '2016.02.26
                                WCHOJUNG = 0
                                If IsNumeric(Trim(jyRow("ys_etc22") & "")) = True Then WCHOJUNG = CDec(Trim(jyRow("ys_etc22") & ""))     '2016.02.26
                                ' This reassignment overrides the one above: weChk ends as "Y"
                                ' only when ys_wechk is "1".
                                .weChk = "N"
                                If Trim(jyRow("ys_wechk") & "") = "1" Then .weChk = "Y"
                                .bCode = Trim(jyRow("ys_bucode") & "")
                                .buBCode = Trim(jyRow("ys_bubcode") & "")
                                .Sungbun = Trim(jyRow("ys_sungbun") & "")          '2012.01.12
                                .Dur = Trim(jyRow("jk_dur") & "")                  '2014.07.04
                                .Age = Trim(jyRow("jk_age") & "")                  '2014.07.04
                                .AgeDanwi = Trim(jyRow("jk_agedanwi") & "")        '2014.08.19
                                ' Ap3 holds the master's restricted consulting room and is reset
                                ' to "" for each row. A non-blank value that differs from
                                ' CurrentRecord.Jinchal rejects the row below.
                                Ap3 = Trim(jyRow("ys_jinchal") & "")               '2014.08.06
                                ' A non-numeric ys_maxilto is replaced by 0.
                                .Jy16 = jyRow("ys_maxilto")  '2014.10.13
                                If IsNumeric(.Jy16) = False Then
                                    .Jy16 = 0
                                End If                                             '2014.08.06
                                ' Hanbang records read these attributes from dedicated ys columns.
                                ' The other mode reads most of them as single characters of
                                ' ys_etc3 (positions 1–6 and 18), plus jk columns for its extra
                                ' fields.
                                If Hanbang = True Then
                                    .NotLDRG = Trim(jyRow("ys_notldrg") & "")      '2014.08.06
                                    .Bigup = Trim(jyRow("ys_bigup") & "")          '2014.08.06
                                    .Bohoon = Trim(jyRow("ys_bohoon") & "")        '2014.08.06
                                    .NotJumsu = Trim(jyRow("ys_notjumsu") & "")    '2014.08.06
                                    .spCode = Trim(jyRow("ys_spcode") & "")        '2014.08.06
                                    .ChildIlto1 = jyRow("ys_childilto1")           '2014.08.06
                                    .ChildIlto2 = jyRow("ys_childilto2")           '2014.08.06
                                    .ChildIlto3 = jyRow("ys_childilto3")           '2014.08.06
                                    .ChildIlto4 = jyRow("ys_childilto4")           '2014.08.06
                                    .ysGu = Trim(jyRow("ys_basis") & "")           '2014.08.06
                                    .Jy27 = Trim(jyRow("ys_etc2") & "")            '2014.08.06
                                    .Jy28 = Trim(jyRow("ys_etc4") & "")            '2014.08.06
                                    .onlyMedicalJumsu = Mid(Trim(jyRow("ys_etc3") & ""), 8, 1)        '2017.08.10
                                Else
                                    .jCode = Trim(jyRow("ys_etc6") & "")           '2014.08.06
                                    ' jCode from ys_etc6 is kept only when the record also has a
                                    ' bucode.
                                    If Trim(.bCode) = "" Then .jCode = ""          '2014.08.06
                                    .NotLDRG = Mid(Trim(jyRow("ys_etc3") & ""), 1, 1)                 '2014.08.06
                                    .Bigup = Mid(Trim(jyRow("ys_etc3") & ""), 2, 1)                   '2014.08.06
                                    .Bohoon = Mid(Trim(jyRow("ys_etc3") & ""), 3, 1)                  '2014.08.06
                                    .Jy20 = Mid(Trim(jyRow("ys_etc3") & ""), 4, 1)                    '2014.08.06
                                    .NotJumsu = Trim(jyRow("ys_etc4") & "")        '2014.08.06
                                    .spCode = Trim(jyRow("ys_etc1") & "")          '2014.08.06
                                    .Jy14 = Trim(jyRow("jk_extend") & "")          '2014.08.06
                                    .Jy15 = Trim(jyRow("jk_daeche") & "")          '2014.08.06
                                    .Jy17 = 0 '2019.05.20
                                    If IsNumeric(Trim(jyRow("jk_bokdanga") & "")) = True Then .Jy17 = CDec(Trim(jyRow("jk_bokdanga") & ""))        '2009.08.13
                                    ' The bokdanga value is zeroed for visits on or after the
                                    ' cutoff when jk_etc1 is "1". The yyyymmdd strings compare
                                    ' correctly as text because they have a fixed width.
                                    If Trim(baseYmd) >= "20110228" And Trim(jyRow("jk_etc1") & "") = "1" Then .Jy17 = 0                           '2014.08.06
                                    .Jy21 = Mid(Trim(jyRow("ys_etc3") & ""), 5, 1)                    '2014.08.06
                                    ' These are zeroed first, so a code without a formula (Jy21
                                    ' not "1") carries empty and zero values rather than
                                    ' leftovers.
                                    .Jy22 = "" : .Jy23 = 0 : .Jy24 = 0 : .Jy35 = 0 : .Jy39 = 0
                                    If Trim(.Jy21) = "1" Then .Jy22 = clsCalcModule.getYsFormula("0", .ysCode, CurrentRecord.Ymd, .Jy23, .Jy24, .Jy35, .Jy39) '2014.08.06
                                    .Jy25 = Trim(jyRow("ys_bunryu") & "")          '2014.08.06
                                    .Jy27 = Mid(Trim(jyRow("ys_etc3") & ""), 6, 1)                    '2014.08.06
                                    .Jy29 = Trim(jyRow("jk_ymd") & "")             '2014.08.06
                                    .Jy34 = Trim(jyRow("jk_etc2") & "")            '2014.08.06
                                    ' Jy34 and Jy37 are normalised to exactly "1" or "0".
                                    If Trim(.Jy34) <> "1" Then .Jy34 = "0"         '2014.08.06
                                    .Jy37 = Trim(jyRow("jk_etc3") & "")            '2014.08.06
                                    If Trim(.Jy37) <> "1" Then .Jy37 = "0"         '2014.08.06
                                    .Jy28 = Trim(jyRow("ys_etc2") & "")            '2014.08.06
                                    .Neuro = Trim(jyRow("jk_etc5") & "")           '2014.08.06
                                    .onlyMedicalJumsu = Mid(Trim(jyRow("ys_etc3") & ""), 18, 1)       '2017.08.10
                                    Dim wdcheop As String                          '2014.08.06
                                    wdcheop = Trim(jyRow("jk_multiple") & "")      '2014.08.06
                                    dcCheop = Trim(jyRow("ys_etc11") & "")         '2014.08.06
                                End If

                                isValid = True
                                RtVal = True
                                JyDr = Nothing
                                ' A blank Gu is left untouched. Otherwise getSelectGu remaps it
                                ' from Gu, Jy1 and dcCheop.
                                If Trim(.Gu) <> "" Then .Gu = getSelectGu(.Gu, .Jy1, dcCheop)

                                ' Unless Setup81 is "Y", a Jy1 of "5" or "6" asks for
                                ' confirmation. The message shows Jy29 formatted as a date, and
                                ' declining drops the row.
                                If Trim(WSREC.Setup81) <> "Y" Then                 '2013.04.15
                                    Select Case Trim(.Jy1)                         '2013.04.15
                                        Case "5", "6"                              '2013.04.15
                                            If Msg(.Myung & "(" & .ysCode & ")는(은) " & Format(Val(.Jy29), "0000년 00월 00일") & "부터 `삭제`로 등록되었습니다.!!" & vbCrLf & vbCrLf & " 그래도 계속하시겠습니까?", MessageBoxButtons.YesNo, 2, "") = Windows.Forms.DialogResult.No Then
                                                isValid = False                    '2013.04.15
                                                Exit Do                            '2013.04.15
                                            End If                                 '2013.04.15
                                    End Select                                     '2013.04.15
                                End If                                             '2013.04.15

                                ' The seller-date, DUR and not-in-stock checks run only outside
                                ' Hanbang. Each rejection exits the block with isValid False.
                                If (Hanbang = False) Then
                                    If Trim(.Yakgu) = "3" Then
                                        If SellerDateSeek(.yCode, CurrentRecord.Ymd) Then
                                            isValid = False
                                            Exit Do
                                        End If
                                    End If

                                    ' The DUR check runs when Setup64 is not "Y" and the visit is
                                    ' on or after the first cutoff. It also needs either a visit
                                    ' on or after the later cutoff, or a Yuhyung other than "07"
                                    ' and "08".
                                    If (UCase(WSREC.Setup64) <> "Y") And (Trim(CurrentRecord.Ymd) >= "20110328") And (Trim(CurrentRecord.Ymd) >= "20130101" Or (Trim(CurrentRecord.Yuhyung) <> "07" And Trim(CurrentRecord.Yuhyung) <> "08")) Then '2011.03.28
                                        If (HIRADUR2Check(CurrentRecord, JyGet(0), CurrentRecord.Ymd, OrderData) = False) Then
                                            isValid = False
                                            Exit Do
                                        End If
                                    End If
                                    ' The not-in-stock prompt applies only when all of these hold:
                                    ' Setup125 "Y", an outpatient visit, hCode "03", Yakgu above
                                    ' "2", Gasan "1", and a weChk that is not "Y".
                                    If UCase(WSREC.Setup125) = "Y" And Trim(CurrentRecord.Weibgu) = "1" And Trim(.hCode) = "03" And Trim(.Yakgu) > "2" And Trim(.Gasan) = "1" And Trim(.weChk) <> "Y" Then
                                        If Msg(.ysCode & "[" & .Myung & "] 은(는) 원내에 없는 약품입니다.!!" & vbCrLf & "그래도 처방하시겠습니까?", MessageBoxButtons.YesNo, 2, "") = Windows.Forms.DialogResult.No Then
                                            isValid = False
                                            Exit Do
                                        End If
                                    End If
                                End If

                                ' A room mismatch rejects the row after a message, and also skips
                                ' the chuna, hCode "13" and dp-search handling in the Else.
                                If Trim(Ap3) <> "" AndAlso Trim(Ap3) <> Trim(CurrentRecord.Jinchal) Then
                                    Msg(.ysCode & "(" & .Myung & ")은(는) 해당 진료실에서는 사용할수 없습니다.!!", MessageBoxButtons.OK, 1, "")
                                    isValid = False
                                Else
                                    ' When ChunaLib.Use applies, two independent checks run. An
                                    ' existing chuna entry for the day prompts, and No rejects. A
                                    ' failed CheckChartCount rejects without a prompt. Either can
                                    ' set isValid False.
                                    If ChunaLib.Use(Hanbang, PGNAME, CurrentRecord.Yuhyung, CurrentRecord.Ymd, OrderData.SaupKiho, .hCode, .mCode) Then
                                        If chunaExistChecking(-1) Then
                                            If MsgBox("추나요법은 하루에 한번만 입력할 수 있습니다.!!" & vbCrLf & vbCrLf & " 그래도, 계속하시겠습니까?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "샘 플 회 사") = vbNo Then
                                                isValid = False
                                            End If
                                        End If

                                        If Not ChunaLib.Create().CheckChartCount(CurrentRecord.Saup, CurrentRecord.Suname, OrderData.Jumin, CurrentRecord.Yuhyung, CurrentRecord.Gongsang, CurrentRecord.Ymd, OrderData.acceptNO) Then
                                            isValid = False
                                        End If
                                    End If

                                    ' For a non-Hanbang hCode "13", a modal frmYeChasu titled with
                                    ' mCode is shown. ybChasu takes the first two characters of
                                    ' its combo text after the dialog closes.
                                    If Not Hanbang AndAlso Trim(.hCode) = "13" Then
                                        Dim fp = New frmYeChasu()
                                        fp.TitleText = .mCode
                                        fp.ShowDialog()
                                        .ybChasu = Mid(Trim(fp.com_Chasu.Text), 1, 2)
                                        fp = Nothing

                                    ElseIf Trim(.hCode) = "05" And Trim(.mCode) = "16" And Trim(.Yakgu) = "1" Then
                                        Dim Cls As Object = DllReflection("cspSeek.dll", "clsSeek")
                                        Dim msChojaeR As String = ""
                                        Cls.dpsearch(WSREC, DbConnection, "", "03", msChojaeR)
                                        If Trim(msChojaeR) <> "" Then
                                            .dpCode = msChojaeR : .dpGubun = "03"
                                            .SutakKiho = dpCodeSeek(.dpGubun, .dpCode)
                                        End If
                                    End If
                                End If

                                Exit Do
                            Loop
                        End If

                        ' Counts come from the stored row. Ilto, Haesu and Chongto default to 1
                        ' when the stored text is not numeric.
                        If isValid = True Then
                            .Gumsaymd = CurrentRecord.Ymd
                            If Trim(.Wecode) = "" Then .Wecode = Trim(tWecode)
                            .Ilto = 1
                            If IsNumeric(ddRow.Ilto) = True Then .Ilto = CDec(ddRow.Ilto)
                            .Haesu = 1
                            If IsNumeric(ddRow.Haesu) = True Then .Haesu = CDec(ddRow.Haesu)
                            .Chongto = 1
                            If IsNumeric(ddRow.Chongto) = True Then .Chongto = CDec(ddRow.Chongto)
                            ' The Chongto argument overrides the stored value in two cases. For
                            ' Weibgu "2", only for hCode "03" with mCode "10" or "20" and an
                            ' argument above 0. For Weibgu "1", always: an argument of 0 gives 1.
                            ' So a stored 5 becomes 1 when the argument is 0.
                            If CurrentRecord.Weibgu = "2" Then
                                If Chongto > 0 And .hCode = "03" And (.mCode = "10" Or .mCode = "20") Then
                                    .Chongto = Chongto
                                End If
                            ElseIf CurrentRecord.Weibgu = "1" Then
                                If Chongto = 0 Then
                                    .Chongto = 1
                                Else
                                    .Chongto = Chongto
                                End If
                            End If

                            .Yongbup = GetStr(ddRow.Yongbup, 0)
                            .gsChk = "" : .Extendcode = "" : .JGubun = ddRow.Etc3
                            .Chamgo = GetStr(ddRow.Chamgo, 0)

                            ' When Setup7 is numeric, hCode "03" or "04" codes for patients aged
                            ' 15 or under get a recomputed Ilto. The recomputation uses ChildIlto
                            ' with WgFind's result and the master values read above, and only when
                            ' that result is positive.
                            If Trim(WSREC.Setup7) <> "" And IsNumeric(WSREC.Setup7) = True Then
                                If Trim(.hCode) = "03" Or Trim(.hCode) = "04" Then
                                    wonSeq = frmSkCodes.WgFind(WSREC.Setup7)
                                    If CurrentRecord.Age <= 15 And wonSeq > 0 Then .Ilto = ChildIlto(wonSeq, .Ilto, GealJumsu, WDanga, WKumak, WBoyukKumak, WBoyukJumsu, WCHOJUNG)
                                End If
                            End If

                            ' The per-dose amount is Ilto divided by Haesu when both are positive
                            ' (Ilto 3, Haesu 3 gives 1). Otherwise it falls back to Ilto, avoiding
                            ' division by zero.
                            If .Ilto > 0 And .Haesu > 0 Then
                                .Htoyak = .Ilto / .Haesu
                            Else
                                .Htoyak = .Ilto
                            End If
                            ' Simya and Jy7 apply only to hCode "04" in Hanbang, or "05"/"08"
                            ' otherwise, with Yakgu "1" or "2". Simya is "Y" when smChk is "Y" and
                            ' either Weibgu is "2" with Chojae "3"/"4", or Weibgu is "1" with
                            ' Chojae "2"/"4"/"6".
                            .Simya = ""
                            .Jy7 = "0"
                            If ((Hanbang = True And Trim(.hCode) = "04") Or (Hanbang = False And (Trim(.hCode) = "05" Or Trim(.hCode) = "08"))) And (Trim(.Yakgu) = "1" Or Trim(.Yakgu) = "2") Then
                                If Trim(CurrentRecord.Weibgu) = "2" And (Trim(CurrentRecord.Chojae) = "3" Or Trim(CurrentRecord.Chojae) = "4") Then
                                    If UCase(.smChk) = "Y" Then .Simya = "Y"
                                    '2010.01.30
                                ElseIf Trim(CurrentRecord.Weibgu) = "1" And (Trim(CurrentRecord.Chojae) = "2" Or Trim(CurrentRecord.Chojae) = "4" Or Trim(CurrentRecord.Chojae) = "6") Then
                                    If UCase(.smChk) = "Y" Then .Simya = "Y"
                                End If
                                If UCase(CurrentRecord.Jr7) = "Y" And UCase(.ghChk) = "Y" Then   '2010.11.09'2010.01.30
                                    .Jy7 = "1"
                                End If
                            End If
                            ' Only an hCode "09", Yakgu "1" code with Sutakgu above "00" takes its
                            ' dp gubun "01" data from Sutakgu and Yoyangno. Every other code has
                            ' Sutakgu, Yoyangno and SutakKiho cleared here.
                            If Trim(.hCode) = "09" And Trim(.Yakgu) = "1" And Trim(.Sutakgu) > "00" Then
                                .dpGubun = "01" : .dpCode = .Sutakgu : .SutakKiho = .Yoyangno '마약성보험자(20) -> 비급여(09) 2010.02.23
                            Else
                                .Sutakgu = "" : .Yoyangno = "" : .SutakKiho = ""
                            End If

                            ' For non-Hanbang dp gubun "01" codes on or after SUJUNGJI, the first
                            ' two characters of dp_chamgo are read as a percentage. Ilto then
                            ' becomes BaseIlto × (1 + pct/100): BaseIlto 2 with 10 gives 2.2. This
                            ' replaces the stored and child-adjusted Ilto.
                            If Hanbang = False And Trim(.dpGubun) = "01" And Trim(.dpCode) > "00" And Trim(CurrentRecord.Ymd) >= Trim(Public_Main.SUJUNGJI) Then

                                GiCnt = 0

                                SQL = "SELECT dp_chamgo "
                                SQL = SQL & " FROM dp "
                                SQL = SQL & " WHERE dp_gubun = '" & .dpGubun & "' "
                                SQL = SQL & "  AND dp_code = '" & .dpCode & "' "

                                Dim dr = My_SELECT(DbConnection, SQL, WSREC.DBDir)

                                If dr.Rows.Count = 0 Then
                                    GiCnt = 0
                                Else
                                    Gi_data1 = Trim(dr.Rows(0)("dp_chamgo") & "")

                                    If Trim(.dpGubun) = "01" Then
                                        Gi_data1 = Mid(Gi_data1, 1, 2)
                                    ElseIf Trim(.dpGubun) = "04" Or Trim(.dpGubun) = "05" Or Trim(.dpGubun) = "06" Then
                                        If Trim(CurrentRecord.Yuhyung) = "05" Then
                                            Gi_data1 = Mid(Gi_data1, 3, 2)
                                        ElseIf Trim(CurrentRecord.Yuhyung) = "06" Then
                                            Gi_data1 = Mid(Gi_data1, 5, 2)
                                        ElseIf Trim(CurrentRecord.Yuhyung) = "07" Then
                                            Gi_data1 = Mid(Gi_data1, 7, 2)
                                        ElseIf Trim(CurrentRecord.Yuhyung) = "08" Then
                                            Gi_data1 = Mid(Gi_data1, 9, 2)
                                        Else
                                            Gi_data1 = Mid(Gi_data1, 1, 2)
                                        End If
                                        If Trim(.Gasan) <> "2" Then Gi_data1 = "0"
                                    End If
                                    ' A blank or non-numeric percentage counts as 0, which leaves
                                    ' Ilto equal to BaseIlto.
                                    If Trim(Gi_data1) = "" Or IsNumeric(Gi_data1) = False Then
                                        GiCnt = 0
                                    Else
                                        GiCnt = Trim(Gi_data1)
                                    End If
                                End If
                                dr = Nothing

                                .Ilto = .BaseIlto * (1 + (GiCnt / 100))
                            End If

                            ' Amount = unit price × daily dose × total days. For example, 100 ×
                            ' 2.2 × 3 = 660.
                            .Kumak = (.Danga * .Ilto) * .Chongto              '2009.08.13
                            ' SCHONGTO is shared state that only rises here. It keeps the largest
                            ' Chongto seen for hCode "03"/mCode "10" codes.
                            If Trim(.hCode) = "03" And Trim(.mCode) = "10" Then

                                If (.Chongto) > Public_Main.SCHONGTO Then
                                    Public_Main.SCHONGTO = .Chongto
                                End If

                            End If

                            .Username = Trim(_currentUser.ID)

                            If Hanbang = True Then
                                .Basis = ddRow.Basis
                                .seCode = ddRow.seCode
                                .Chim = ddRow.Chim
                                .Hyul1 = ddRow.Hyul1
                                .Hyul2 = ddRow.Hyul2
                                .Hyul3 = ddRow.Hyul3
                                .JunyongMyung = GetJunyongMyung(Hanbang, ddRow)
                            Else
                                .pojang = GetPojang(ddRow) '포장약품여부를 읽어옴
                            End If
                            .Jy5 = ""
                            ' Each accepted record takes the next value of a shared counter. That
                            ' is MAXJISEQ for an outpatient visit with EmrInsuranceCode 2, and
                            ' MAXJYSEQ otherwise. The counter is incremented first, so the record
                            ' gets previous + 1, and it advances even if the drug-shopping check
                            ' then fails.
                            If Trim(CurrentRecord.Weibgu) = "1" And EmrInsuranceCode = 2 Then
                                Public_Main.MAXJISEQ += 1
                                .mIlto = Public_Main.MAXJISEQ
                            Else
                                Public_Main.MAXJYSEQ += 1
                                .mIlto = Public_Main.MAXJYSEQ
                            End If
                            ' An "M" row records its mcSeq in msCnt and its mIlto in bCnt. It
                            ' links to itself only when its mcSeq is above 0. A later row with the
                            ' same non-zero mcSeq gets mcAuto = bCnt. For example, an M row with
                            ' mcSeq 2 and mIlto 15 makes the next mcSeq-2 row's mcAuto 15.
                            If UCase(.Gu) = "M" Then
                                msCnt = mCnt : bCnt = .mIlto : .mcAuto = 0
                                If mCnt > 0 Then .mcAuto = .mIlto
                            Else
                                msTime = 0 : If msCnt > 0 And msCnt = mCnt And bCnt > 0 Then msTime = bCnt
                                If msTime > 0 Then .mcAuto = msTime
                            End If


                            ' The drug-shopping check runs only outside Hanbang, for visits and
                            ' today's date on or after a cutoff, and only in the 진료실 or 수납등록
                            ' programs. Saup "1" maps to index 0, and the site must have a
                            ' non-empty 인증키.
                            If (Hanbang = False) Then
                                If CurrentRecord.Ymd >= "20240614" Then
                                    If System.DateTime.Now.ToString("yyyyMMdd") >= "20240614" AndAlso (PGNAME = "진료실" Or PGNAME = "수납등록") Then
                                        Dim nSaup As Integer = CInt(Val(CurrentRecord.Saup) - 1)
                                        If BaseListR.마약류투약내역조회 IsNot Nothing AndAlso BaseListR.마약류투약내역조회(nSaup).인증키 <> "" Then
                                            PreventDrugShoppingChk(JyGet(0), 0, False, PJINCHAL)
                                            ' A failure resets PDSFail and returns False at once.
                                            ' Records already handed on stay, the remaining rows
                                            ' are not processed, and PulvCheck is not called.
                                            If PDSFail = True Then
                                                PDSFail = False
                                                RtVal = False
                                                Return RtVal
                                            End If
                                        End If
                                    End If
                                End If
                            End If


                            '마약성보험(20) -> 비급여(09) 변환시실제지급약명은 원래 명으로 2010.02.23
                            If Hanbang = False And ddRow.Gupyeo = "8" And ddRow.Myung <> "" Then .Myung = ddRow.Myung

                            '2021.01.15 - 디스플레이 체크
                            CbDisplay(_currentUser, PrescriptionSpread, "진료내역", Hanbang, CurrentRecord.Weibgu, PGNAME, JINSU, EmrInsuranceCode, KBYS, CurrentRecord, SETUPGROUPTREE, -1, JyGet(0), True, "Y", False, Nothing)
                        End If
                    End If

                    If isValid = True Then
                        ' A non-blank spCode opens frmChamgo on its second tab, prefilled with the
                        ' code, sequence, name and spCode, via ShowAndLock.
                        If Trim(.spCode) <> "" Then
                            With Public_Main.frmChamgo
                                .tab_Main.SelectedTabIndex = 1 : .Tab_Display(1)
                                .txt_Yscode.Text = JyGet(0).ysCode
                                .txt_JyDup.Text = JyGet(0).mIlto
                                .txt_Ysmyung.Text = JyGet(0).Myung
                                .com_Chamgo.SelectedValue = JyGet(0).spCode
                                .ShowAndLock()
                            End With
                        End If
                        ' A daily-maximum check runs when all of these hold: both yCode and
                        ' Sungbun are set, Gu is below "1", hCode is "03"/"04", Yakgu is "3" or
                        ' above, and mediListSeek returns "1". It passes the record's Chongto and
                        ' Sungbun to medDayMaxHigh.
                        If Trim(JyGet(0).yCode) <> "" And Trim(JyGet(0).Sungbun) <> "" Then
                            If Trim(JyGet(0).Gu) < "1" And (Trim(JyGet(0).hCode) = "03" Or Trim(JyGet(0).hCode) = "04") Then
                                If Trim(JyGet(0).Yakgu) >= "3" Then
                                    If mediListSeek("0", JyGet(0).yCode, CurrentRecord.Ymd) = "1" Then
                                        medDayMaxHigh(CurrentRecord, JyGet(0).Chongto, JyGet(0).Sungbun)
                                    End If
                                End If
                            End If
                        End If
                    End If
                End With
            End If
        Next

        ' kBuBi was set if any accepted row was an hCode "03" code with Etc2 "1". PulvCheck gets
        ' "1" in that case and "0" otherwise.
        PulvCheck(IIf(kBuBi = True, "1", "0"))
        jDr = Nothing
        ' Once the loop completes, the result is True even if every row was dropped.
        RtVal = True

        Return RtVal
    End Function

End Class
