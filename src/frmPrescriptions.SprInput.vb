Imports cspCalculateStructure
Imports cspCalculateStructure.clsCalculateStructure
Imports cspModCommon
Imports cspModCommon.modCommon
Imports cspModComSpread.modComSpread
Imports FarPoint.Win.Spread
Imports ComPublic.Prescription.Models

Partial Public Class frmPrescriptions
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' 처방코드 입력: 코드의 수가(ys/jk, 한방 hys/hjk)를 읽어 진료내역의 한 줄(dto.row, -1이면 마지막 줄 다음)에 명칭, 일투, 횟수,
    ''' 총투, 용법, 단가를 채운다. ReadResult가 ""이 아니면 줄이 채워지지 않은 것("D": 중복/취소로 빠짐, 그 밖은 읽기 실패),
    ''' Dcode는 따라 들어갈 관련코드. AllCancel은 중복확인창에서 전체취소를, AllYes는 모두예를 고른 것(여러 줄 반복 dd 때).
    ''' </summary>
    Public Function SprInput(ByVal dto As SprInputDto, ByVal HotMc As Boolean, ByRef AllCancel As Boolean, ByVal dd As Boolean, ByRef AllYes As Boolean) As wysRecord
        ' ReadResult starts as "", which tells the caller the line was filled. Every early return
        ' below first sets it to "D" or to a message.
        Dim wR As New wysRecord With {.ReadResult = "", .AllCancel = False}
        Dim tJy As New jyRecord
        Dim sv As SheetView = PrescriptionSpread.Sheets("진료내역")
        ' A numeric code goes through NumFormat. Any other code is trimmed and upper-cased, so
        ' "ab1 " becomes "AB1". This form is returned in wR.Code and used for every lookup below.
        Dim ysCode As String = If(IsNumeric(dto.ysCode), NumFormat(dto.ysCode), UCase(Trim(dto.ysCode & "")))
        Dim Ymd As String = CurrentRecord.Ymd

        wR.Code = ysCode
        If ysCode = "" Then wR.ReadResult = "D" : Return wR

        '중복체크: 과거력에서 넘어온 줄은 중복확인창의 결과를, 그 밖은 진료내역/타과오더를 본다.
        If dto.DuplicateHelper IsNot Nothing Then
            ' Lines that come with a DuplicateHelper rely only on its answer. The sheet check and
            ' the Setup2 switch below are not consulted for them.
            If dto.DuplicateHelper.IsDuplicated(ysCode) Then wR.ReadResult = "D" : Return wR
        ElseIf Not dto.reRead AndAlso Not AllYes AndAlso UCase(Mid(WSREC.Setup2, 3, 1)) = "Y" Then
            ' This check runs only when the third character of Setup2 is "Y", the line is not a
            ' re-read and AllYes has not already been chosen.
            Dim dupJemok As String = ""
            If ysDupChk(ysCode, dto.row, False, dupJemok) Then
                If dd Then
                    Dim dupForm As New frmDuplicationChk(ysCode)
                    dupForm.ShowDialog()
                    ' Result 1 sets AllYes, so later calls in the same repeat skip this check.
                    ' Result 2 goes on with this line only, and 3 drops only this line. Any other
                    ' value sets AllCancel for the caller and drops the line.
                    Select Case dupForm.SelectedResult
                        Case 1 : AllYes = True
                        Case 2
                        Case 3 : wR.ReadResult = "D" : Return wR
                        Case Else : AllCancel = True : wR.AllCancel = True : wR.ReadResult = "D" : Return wR
                    End Select
                ElseIf Msg($"{dupJemok}{ysCode} 은(는) 중복된 코드입니다. 계속하시겠습니까?", MessageBoxButtons.YesNo, 2, "") = DialogResult.No Then
                    wR.ReadResult = "D" : Return wR
                End If
            End If
        End If

        ' Only non-herbal codes go through ysRepSeek. When it fails, the line is dropped as "D".
        If Not Hanbang AndAlso Not ysRepSeek(Hanbang, ysCode, Ymd, False, False, "") Then wR.ReadResult = "D" : Return wR

        '수가 읽기: 진료일에 맞는 가장 늦은 jk, 중지되지 않은 ys
        Dim h As String = If(Hanbang, "h", "")
        ' Only price rows dated on or before the visit day count, and only codes whose ys_jungji
        ' is empty or later than that day. The newest price row wins, so rows dated 20230101 and
        ' 20240101 with a visit on 20231215 give the 20230101 row.
        Dim dt As DataTable = modDataSeek.SeekTable(WSREC.DBDir,
            $"SELECT y.*, k.* FROM {h}ys y JOIN {h}jk k ON k.jk_code = y.ys_code WHERE y.ys_code = @p0 AND k.jk_ymd <= @p1 AND (IFNULL(y.ys_jungji, '') = '' OR y.ys_jungji > @p1) ORDER BY k.jk_ymd DESC LIMIT 1",
            ysCode, Ymd)
        ' A missing code returns the message itself as ReadResult, not "D". The message box
        ' appears only when orderChk is "Y".
        If dt.Rows.Count = 0 Then
            wR.ReadResult = "등록되지 않았거나 사용이 중지된 코드입니다."
            If dto.orderChk = "Y" Then Msg($"{ysCode} : {wR.ReadResult}", MessageBoxButtons.OK, 1, "")
            Return wR
        End If
        Dim r As DataRow = dt.Rows(0)
        ' F gives "" for a column the result lacks, and N gives 0 for any non-numeric text, so the
        ' assignments below do not fail on absent or blank fields.
        Dim F = Function(col As String) As String
                    Return If(dt.Columns.Contains(col), Trim(r(col) & ""), "")
                End Function
        Dim N = Function(col As String) As Double
                    Return If(IsNumeric(F(col)), CDbl(F(col)), 0)
                End Function

        With tJy
            .ysCode = ysCode
            .yCode = F("jk_ycode")
            ' A frequency of 0 drops the line. A frequency of 2 restarts SprInput with the
            ' normalised code stored in dto, so the duplicate and price steps run again.
            Dim freq As Integer = CodeDayFrequncyCheck(.yCode, ysCode)
            If freq = 0 Then wR.ReadResult = "D" : Return wR
            If freq = 2 Then dto.ysCode = ysCode : Return SprInput(dto, HotMc, AllCancel, dd, AllYes)

            ' A name passed by the caller is kept only on a re-read. FixMyung, when set, overrides
            ' both.
            .Myung = If(Trim(dto.korMyung & "") <> "" AndAlso dto.reRead, dto.korMyung, F("jk_kormyung"))
            If Trim(dto.FixMyung & "") <> "" Then .Myung = dto.FixMyung
            .JunyongMyung = dto.junyongMyung
            ' The first two characters of ys_hmcode give 항 and the next two give 목. When it is
            ' empty, ys_hcode and ys_mcode are used instead.
            .hCode = Mid(F("ys_hmcode"), 1, 2) : .mCode = Mid(F("ys_hmcode"), 3, 2)
            If .hCode = "" Then .hCode = F("ys_hcode") : .mCode = F("ys_mcode")
            .Yakgu = F("ys_yakgu") : .Sutakgu = F("ys_sutakgu") : .Yoyangno = F("ys_yoyangno")
            .dCode = F("ys_dcode") : .Amp = F("ys_amp") : If .Amp <> "1" And .Amp <> "2" Then .Amp = "0"
            .Sungbun = F("ys_sungbun") : .Dur = F("jk_dur") : .Age = F("jk_age") : .AgeDanwi = F("jk_agedanwi")
            .bCode = F("ys_bucode") : .buBCode = F("ys_bubcode") : .spCode = If(Hanbang, F("ys_spcode"), F("ys_etc1"))
            .Tejang = N("jk_tejang") : .AddPct = N("jk_addpct") : .MinusPct = N("jk_minuspct")
            ' The gh, sm, nai and noin flags are inverted, so "Y" in the price row gives "N" on
            ' the line and any other value gives "Y". The xray, ma, ycode and we flags keep "Y" as
            ' "Y".
            .ghChk = If(F("jk_ghcheck") = "Y", "N", "Y") : .smChk = If(F("jk_smcheck") = "Y", "N", "Y")
            .naiChk = If(F("jk_naicheck") = "Y", "N", "Y") : .noinChk = If(F("jk_noincheck") = "Y", "N", "Y")
            .xrayChk = If(F("jk_xraycheck") = "Y", "Y", "N") : .maChk = If(F("jk_macheck") = "Y", "Y", "N")
            .ycodeChk = If(F("jk_ycodecheck") = "Y", "Y", "N") : .weChk = If(F("ys_wechk") = "1" Or F("ys_wechk") = "Y", "Y", "N")
            .Jy1 = F("jk_bogu") : .Gasan = F("jk_bogasan") : .Jy29 = F("jk_ymd") : .Jy16 = CStr(N("ys_maxilto"))
            .Danga = N("jk_bodanga")
            ' The default price is jk_bodanga. Yuhyung "06" takes jk_ildanga, and "07" takes
            ' jk_jbdanga with its own kind and surcharge. "08" keeps the price but takes the sj
            ' kind and surcharge.
            Select Case Trim(CurrentRecord.Yuhyung)
                Case "06" : .Danga = N("jk_ildanga")
                Case "07" : .Danga = N("jk_jbdanga") : .Jy1 = F("jk_jbgu") : .Gasan = F("jk_jbgasan")
                Case "08" : .Jy1 = F("jk_sjgu") : .Gasan = F("jk_sjgasan")
            End Select

            '구분(G): 넘겨받은 값, 없으면 수가의 급여구분
            .Gu = If(Trim(dto.gu & "") <> "", dto.gu, "")
            ' Gu stays empty unless the caller passes one, and a passed value is mapped by
            ' getSelectGu. Gu "2" then forces jk_ildanga, and "8" or "9" force a zero price,
            ' overriding the Yuhyung choice.
            If Trim(.Gu) <> "" Then .Gu = getSelectGu(.Gu, .Jy1, If(Hanbang, "", F("ys_etc11")))
            If Trim(.Gu) = "2" Then .Danga = N("jk_ildanga")
            If Trim(.Gu) = "8" Or Trim(.Gu) = "9" Then .Danga = 0
            .Jumsu = .Danga

            .Wecode = If(Trim(dto.yewe & "") <> "", dto.yewe, "")
            .Yewe = F("ys_yewe")
            .BaseIlto = N("ys_ilto")
            ' Each quantity takes the passed value when it is positive, then the ys default, then
            ' 1. With dto.ilto 0, ys_ilto 3 and ys_haesu 0, Ilto is 3 and Haesu is 1, so Htoyak is
            ' 3.
            .Ilto = If(dto.ilto > 0, dto.ilto, If(.BaseIlto > 0, .BaseIlto, 1))
            .Haesu = If(dto.haesu > 0, dto.haesu, If(N("ys_haesu") > 0, CInt(N("ys_haesu")), 1))
            .Chongto = If(dto.chongto > 0, dto.chongto, If(dto.mcChongto > 0, dto.mcChongto, 1))
            .Yongbup = If(Trim(dto.yongbup & "") <> "", dto.yongbup, F("ys_yongbup"))
            .Htoyak = If(.Haesu > 0, .Ilto / .Haesu, .Ilto)
            .Chamgo = dto.ddChamgo : .gsChk = dto.gsChk : .JGubun = dto.jGubun : .gubun = dto.gubun
            .pojang = dto.pojang : .NotPulv = If(dto.pulv = "1", "0", "")
            .Extendcode = dto.exTend
            If Hanbang Then
                .Basis = dto.basis : .seCode = dto.seCode : .Chim = dto.chim
                .Hyul1 = dto.hyul1 : .Hyul2 = dto.hyul2 : .Hyul3 = dto.hyul3
                .cdR = dto.CheopData
            Else
                .dpGubun = dto.mdpGubun : .dpCode = dto.mdpCode
            End If
            .Gumsaymd = Ymd
            .Username = Trim(_currentUser.ID)
            .OldJyAuto = CLng(dto.jyAuto)
            .OldJy = dto.dup
            ' Kumak is not rounded. For example, Danga 100, Ilto 3 and Chongto 5 give 1500.
            .Kumak = (.Danga * .Ilto) * .Chongto
        End With

        '검사: 정기 횟수 제한, DUR, 추나, 예방접종 차수, 마약류
        If dto.orderChk <> "N" AndAlso Not dto.reRead Then
            ' These checks run only when orderChk is not "N" and the line is not a re-read.
            ' Answering No to a prompt drops the line as "D". The DRC notice only warns.
            If F("ys_daycheck") <> "" AndAlso Not ysCode_정기체크(ysCode, F("ys_daycheck")) Then
                If Msg($"{tJy.Myung}({ysCode}) 은(는) 정해진 기간의 횟수를 넘었습니다.!!" & vbCrLf & "그래도 입력하시겠습니까?", MessageBoxButtons.YesNo, 2, "") = DialogResult.No Then
                    wR.ReadResult = "D" : Return wR
                End If
            End If
            ' The DUR check is skipped when Setup64 is "Y" or the visit is before 20130101. A
            ' failed check drops the line without a message here.
            If (UCase(WSREC.Setup64) <> "Y") AndAlso Trim(Ymd) >= "20130101" AndAlso Not HIRADUR2Check(CurrentRecord, tJy, Ymd, OrderData) Then
                wR.ReadResult = "D" : Return wR
            End If
            If ChunaLib.Use(Hanbang, PGNAME, CurrentRecord.Yuhyung, Ymd, OrderData.SaupKiho, tJy.hCode, tJy.mCode) AndAlso chunaExistChecking(-1) Then
                If MsgBox("추나요법은 하루에 한번만 입력할 수 있습니다.!!" & vbCrLf & vbCrLf & " 그래도, 계속하시겠습니까?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = vbNo Then
                    wR.ReadResult = "D" : Return wR
                End If
            End If
            Dim drcType As String = ""
            If Not Hanbang AndAlso DRCTableChk(tJy.yCode, drcType) AndAlso Trim(drcType) <> "" AndAlso Trim(tJy.Chamgo) = "" Then
                Msg($"{tJy.Myung}({ysCode}) 은(는) 참고사항({drcType}) 입력이 필요한 약품입니다.", MessageBoxButtons.OK, 1, "")
            End If
        End If

        '줄 자리: -1은 마지막 줄 다음, 정해진 줄은 다시읽기(reRead)가 아니면 비워서 끼워 넣는다. 코드만 쳐 넣은 줄(명칭 없음)은 그 줄에 채운다.
        If dto.row < 0 Then
            ' A row of -1 means the row after the last one holding data.
            dto.row = sv.GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
        ElseIf Not dto.reRead AndAlso Not dto.mcYes AndAlso Not (UCase(Trim(CellX(sv, dto.row, "코드").Value & "")) = ysCode AndAlso Trim(CellX(sv, dto.row, "명칭").Value & "") = "") Then
            ' A row is opened with InsertCheck unless this is a re-read or mcYes. It is also not
            ' opened when the row already holds this same code with no name, since that typed-in
            ' code is filled in place.
            InsertCheck(dto.row)
        End If
        ' The sheet grows to 100 rows past the target, so a row beyond the current end can be
        ' written.
        If dto.row >= sv.RowCount Then sv.RowCount = dto.row + 100
        ' A re-read clears the whole row first, so no cell of the old line survives.
        If dto.reRead Then sv.ClearRange(dto.row, 0, 1, sv.ColumnCount, False)

        ' mIlto takes the next value of a shared counter in Public_Main. That is MAXJISEQ when
        ' Weibgu is "1" and EmrInsuranceCode is 2, and MAXJYSEQ otherwise.
        If Trim(CurrentRecord.Weibgu) = "1" And EmrInsuranceCode = 2 Then
            Public_Main.MAXJISEQ += 1 : tJy.mIlto = Public_Main.MAXJISEQ
        Else
            Public_Main.MAXJYSEQ += 1 : tJy.mIlto = Public_Main.MAXJYSEQ
        End If
        If dto.mcSeq > 0 Then tJy.mcAuto = dto.mcSeq

        ' CbDisplay writes the record to the row first. The 총투 and 횟수 adjustments and the sequence
        ' setup after it then work on the row already shown.
        Call CbDisplay(_currentUser, PrescriptionSpread, "진료내역", Hanbang, CurrentRecord.Weibgu, PGNAME, JINSU, EmrInsuranceCode, KBYS, CurrentRecord, SETUPGROUPTREE, dto.row, tJy, True, "Y", False, Nothing)
        SetChongtoInToyak(dto, tJy, dto.chongto)
        SetHaesuInToyak(dto, tJy, dto.chongto)
        spreadSeqSet(sv, dto.row, Ymd, dto.mcSeq)
        ' SCHONGTO keeps the largest 총투 of any 03/10 line entered.
        If tJy.hCode = "03" AndAlso tJy.mCode = "10" AndAlso tJy.Chongto > Public_Main.SCHONGTO Then Public_Main.SCHONGTO = tJy.Chongto

        '마약류 통합관리(진료실, 약 처방)
        If Not Hanbang AndAlso dto.orderChk <> "N" AndAlso (PGNAME = "진료실" Or PGNAME = "수납등록") AndAlso BaseListR.마약류투약내역조회 IsNot Nothing Then
            ' Saup is one-based, so "1" reads entry 0. An index out of range or an empty key skips
            ' the narcotic check.
            Dim nSaup As Integer = CInt(Val(CurrentRecord.Saup) - 1)
            If nSaup >= 0 AndAlso nSaup <= UBound(BaseListR.마약류투약내역조회) AndAlso BaseListR.마약류투약내역조회(nSaup).인증키 <> "" Then
                tJy.Etc18 = PDSExChk(tJy)
                PreventDrugShoppingChk(tJy, dto.row, False, PJINCHAL)
            End If
        End If

        With wR
            .korMyung = tJy.Myung
            .Ilto = CStr(tJy.Ilto) : .Haesu = CStr(tJy.Haesu) : .Yongbup = tJy.Yongbup
            .hCode = tJy.hCode : .mCode = tJy.mCode : .yCode = tJy.yCode
            ' With notIRInsert, Dcode is returned blank, so the caller adds no related code.
            .Dcode = If(dto.notIRInsert, "", tJy.dCode)
        End With
        Return wR
    End Function

    ''' <summary>진료내역의 한 줄(sourceRow)을 항별 시트(처치및수술, 검사, 방사선, 투석, 한방...)의 row에 보인다: 검, 야와 원래 줄 번호(index)도.</summary>
    Private Sub hCodeDisplay(sheetName As String, row As Integer, jy As jyRecord, sourceRow As Integer, newOrder As Boolean)
        ' newOrder becomes CbDisplay's "Y" or "N" flag. 검 is true only for gsChk "Y", and 야 is 1
        ' for "Y", 2 for "S" and 0 otherwise. Each of these columns is written only if the sheet
        ' has it.
        CbDisplay(_currentUser, PrescriptionSpread, sheetName, Hanbang, CurrentRecord.Weibgu, PGNAME, JINSU, EmrInsuranceCode, KBYS, CurrentRecord, SETUPGROUPTREE, row, jy, True, If(newOrder, "Y", "N"))
        Dim sv As SheetView = PrescriptionSpread.Sheets(sheetName)
        If sv.Columns("검") IsNot Nothing Then sv.Cells(row, sv.Columns("검").Index).Value = (jy.gsChk = "Y")
        If sv.Columns("야") IsNot Nothing Then sv.Cells(row, sv.Columns("야").Index).Value = If(jy.Simya = "Y", 1, If(jy.Simya = "S", 2, 0))
        If sv.Columns("index") IsNot Nothing Then sv.Cells(row, sv.Columns("index").Index).Value = sourceRow
    End Sub

End Class
