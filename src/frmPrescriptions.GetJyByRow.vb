' Builds one jyRecord from a single row of the "진료내역" sheet of PrescriptionSpread, looking up
' every cell by its column header through CellX. Text cells are trimmed, and numeric cells go
' through NumericV with a default value. Many columns come in three forms: plain, p-prefixed and
' o-prefixed, and all three are copied into matching record fields. The record is then adjusted
' from form and session state (CurrentRecord, WSREC.Setup60, Hanbang, PGNAME, _currentUser). The
' last rules on Gu and Send run after every cell is read, so they override values set earlier in
' the method.
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports pelnodexModCommon
Imports pelnodexModComSpread

Partial Public Class frmPrescriptions
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' row is passed straight to CellX on each read, with no range check here, so the caller must
    ''' pass a row that exists on the sheet. The record is built from scratch on every call and
    ''' keeps no state between calls.
    ''' </summary>
    Private Function GetJyByRow(ByVal row As Integer) As jyRecord
        Dim sht As FarPoint.Win.Spread.SheetView

        ' The sheet is fetched by name, and each CellX call below finds its column by header text,
        ' so renaming a header in the sheet layout breaks that field.
        sht = PrescriptionSpread.Sheets("진료내역")

        Dim rJy As New jyRecord

        rJy.ysCode = GetStrNew(Trim(CellX(sht, row, "코드").Value), 0)        'ys code
        rJy.pYsCode = GetStrNew(Trim(CellX(sht, row, "코드.").Value), 0)     'p ys code
        rJy.Myung = GetStrNew(Trim(CellX(sht, row, "명칭").Value), 0)         ' 명칭
        ' Only the first character of the G cell is kept. An empty cell gives an empty string,
        ' which matches no case below and so passes through unchanged.
        rJy.Gu = Strings.Left(CStr(CellX(sht, row, "G").Value), 1)            ' G    group코드
        ' The match uses UCase, but the stored value keeps its case. A lowercase "a" is tested as
        ' "A" yet stays "a" when it is not cleared.
        Select Case UCase(rJy.Gu)
            Case "A", "B"
                ' Gu A or B survives only for Yuhyung "04" on or after the first cutoff, or "05"
                ' on or after the later cutoff. Ymd is compared as a string, which orders
                ' correctly only for same-width digit strings. For example, a "05" record dated
                ' between the two cutoffs has its Gu cleared.
                If (Trim(CurrentRecord.Yuhyung) = "04" And (Trim(CurrentRecord.Ymd) >= "20140401")) Or (Trim(CurrentRecord.Yuhyung) = "05" And Trim(CurrentRecord.Ymd) >= "20140701") Then
                Else
                    rJy.Gu = ""
                End If
            Case "D", "E"
                ' D and E share one cutoff that applies to both "04" and "05". Any other Yuhyung,
                ' or an earlier Ymd, leaves Gu blank.
                If (Trim(CurrentRecord.Yuhyung) = "04" Or Trim(CurrentRecord.Yuhyung) = "05") And Trim(CurrentRecord.Ymd) >= "20180401" Then
                Else
                    rJy.Gu = ""
                End If
        End Select
        rJy.Wecode = Trim(CellX(sht, row, "예").Value)       ' 원내/외
        ' Both overrides write "*", so when Hanbang is set the later test changes nothing.
        If Hanbang Then rJy.Wecode = "*"

        ' When Weibgu is "1" and Setup60 is "J", a free-text row (a name but no code) is marked
        ' "*".
        If Trim(CurrentRecord.Weibgu) = "1" And UCase(WSREC.Setup60) = "J" And Trim(rJy.ysCode) = "" And Trim(rJy.Myung) <> "" Then
            rJy.Wecode = "*"
        End If

        ' A blank 일투, D or 총 cell defaults to 1, not 0, so an empty row still gets a usable dose.
        ' Haesu and Chongto go through CInt, which rounds halves to even (2.5 becomes 2).
        rJy.Ilto = CDbl(NumericV(CellX(sht, row, "일투"), 1))                  ' 일투
        rJy.Ilto = modCommon.RoundD(rJy.Ilto, 4)        ' 일투
        rJy.Haesu = CInt(NumericV(CellX(sht, row, "D"), 1))                    ' d      일투
        rJy.Chongto = CInt(NumericV(CellX(sht, row, "총"), 1))            ' 총투
        rJy.Htoyak = 0
        ' The guard avoids division by zero. When Haesu is 0 or negative, Htoyak stays 0. For
        ' example, Ilto 3 and Haesu 2 give Htoyak 1.5.
        If rJy.Haesu > 0 Then
            rJy.Htoyak = rJy.Ilto / rJy.Haesu
        End If
        rJy.Yongbup = GetStrNew(Trim(CellX(sht, row, "용법").Value), 0)  ' YongBup  용법

        rJy.gubun = Trim(CellX(sht, row, "구분").Value)             ' 구분
        ' Check-box cells map to different encodings: 공 and 응 become "1"/"0", while 검 becomes "Y"
        ' or an empty string.
        If CellX(sht, row, "공").Value = True Then
            rJy.Jy7 = "1"                ' Jy7 제제 공전 의약품
        Else
            rJy.Jy7 = "0"
        End If
        If CellX(sht, row, "응").Value = True Then
            rJy.Jy6 = "1"                 ' Jy6
        Else
            rJy.Jy6 = "0"
        End If

        If CellX(sht, row, "검").Value = True Then
            rJy.gsChk = "Y"             ' 검사
        Else
            rJy.gsChk = ""
        End If

        rJy.pojang = If(CBool(CellX(sht, row, "따로포장").Value), "1", "")     ' 따로포장
        rJy.hCode = Trim(CellX(sht, row, "항").Value)                      ' 대분류항
        rJy.mCode = Trim(CellX(sht, row, "목").Value)                       ' 중분류목
        rJy.phCode = Trim(CellX(sht, row, "p항").Value)                   ' 처방선호 hang
        rJy.pmCode = Trim(CellX(sht, row, "p목").Value)                    ' 처방선호 mok
        rJy.Yakgu = Trim(CellX(sht, row, "약구").Value)                    ' 약구
        ' A row that becomes "M" later, from its Extendcode, is zeroed there.
        If UCase(rJy.Gu) = "M" Then rJy.Yakgu = CStr(0)
        rJy.Danga = CDbl(NumericV(CellX(sht, row, "점수"), 0))                ' 점수
        rJy.NotJumsu = Trim(CellX(sht, row, "Not").Value)             '점수놋
        rJy.Gasan = Trim(CellX(sht, row, "I/II").Value)                ' I/II
        rJy.Chamgo = GetStr(Trim(CellX(sht, row, "참고사항").Value), 0)          '참고사항
        rJy.Extendcode = Trim(CellX(sht, row, "확인코드").Value)                 ' 확인코드
        ' Forcing Extendcode to "M" here means the Extendcode test near the end still finds "M"
        ' for this row, so Gu stays "M".
        If UCase(rJy.Gu) = "M" Then
            rJy.Extendcode = CStr("M")
        End If
        rJy.Username = Trim(CellX(sht, row, "User").Value)                  ' User 처방의번호
        rJy.Send = Trim(CellX(sht, row, "전송").Value)                      ' 전송
        rJy.bCode = Trim(CellX(sht, row, "부서").Value)                     ' 부서
        rJy.jCode = Trim(CellX(sht, row, "지원").Value)                 ' 지원
        rJy.buBCode = Trim(CellX(sht, row, "부부서").Value)           ' 부부서
        rJy.BaseIlto = CDbl(NumericV(CellX(sht, row, "기본일투"), 0))   ' 기본일투
        rJy.rIlto = CDbl(NumericV(CellX(sht, row, "실일투"), 0))         ' 실일투
        rJy.mIlto = CDbl(NumericV(CellX(sht, row, "순번"), 0))              ' 순번
        rJy.lIlto = CDbl(NumericV(CellX(sht, row, "빈란"), 0))                ' 빈란
        rJy.dIlto = CDbl(NumericV(CellX(sht, row, "Pickup"), 0))           ' 픽업
        rJy.bIlto = CDbl(NumericV(CellX(sht, row, "Acting"), 0))              ' 액팅 

        rJy.dpGubun = Trim(CellX(sht, row, "위탁구분").Value)               ' 위탁구분
        rJy.dpCode = Trim(CellX(sht, row, "위탁코드").Value)                 ' 위탁코드
        rJy.SutakKiho = Trim(CellX(sht, row, "위탁기관").Value)             ' 위탁수탁기관기호
        rJy.Gumsaymd = Trim(CellX(sht, row, "위탁일자").Value)               ' 위탁일자
        rJy.ybChasu = Trim(CellX(sht, row, "접종차수").Value)  ' 접종차수

        ' On the "병동등록" screen, Bs is derived from the numeric P cell: 1 maps to "1", 2 maps to
        ' "2", and any other value, blank included, maps to "0". Every other screen copies the BS
        ' text as it is.
        Select Case PGNAME
            Case "병동등록"
                rJy.Bs = "0"
                If CellX(sht, row, "P").Value = 1 Then
                    rJy.Bs = "1"
                ElseIf CellX(sht, row, "P").Value = 2 Then
                    rJy.Bs = "2"
                End If
            Case Else
                rJy.Bs = Trim(CellX(sht, row, "BS").Value)             ' 출력부호
        End Select
        rJy.Giwang = Trim(CellX(sht, row, "기왕").Value)              ' 기왕처방
        ' CStr of NumericV with default 0 turns a blank cell into the string "0", not an empty
        ' string. The same holds for the other CStr(NumericV(...)) fields.
        rJy.Yewe = CStr(NumericV(CellX(sht, row, "예외"), 0))            ' 예외코드
        rJy.dCode = CStr(NumericV(CellX(sht, row, "관련코드"), 0))                ' 관련코드(SV)
        rJy.Amp = CStr(NumericV(CellX(sht, row, "Amp"), 0))                  ' 앰플수
        rJy.yCode = Trim(CellX(sht, row, "전산코드").Value)                    ' 전산코드
        rJy.Tejang = CDbl(NumericV(CellX(sht, row, "퇴장"), 0))       ' 퇴장(약국코드)
        rJy.ghChk = Trim(CellX(sht, row, "공.").Value)                       ' 공.
        rJy.smChk = Trim(CellX(sht, row, "심.").Value)                       ' 심.
        rJy.naiChk = Trim(CellX(sht, row, "소.").Value)                       ' 소.
        rJy.noinChk = Trim(CellX(sht, row, "노.").Value)                       ' 노.
        rJy.xrayChk = Trim(CellX(sht, row, "방.").Value)                    ' 방.
        rJy.maChk = Trim(CellX(sht, row, "마.").Value)                       ' 마.
        rJy.ycodeChk = Trim(CellX(sht, row, "산.").Value)                    ' 산.
        rJy.weChk = Trim(CellX(sht, row, "원내").Value)                  ' 원내
        rJy.AddPct = CInt(NumericV(CellX(sht, row, "가산"), 0))             ' 가산%
        rJy.MinusPct = CInt(NumericV(CellX(sht, row, "감산"), 0))         ' 감산%
        rJy.Sungbun = Trim(CellX(sht, row, "성분코드").Value)                 ' 성분코드
        rJy.Dur = Trim(CellX(sht, row, "DUR").Value)
        rJy.Age = Trim(CellX(sht, row, "나이").Value)
        rJy.AgeDanwi = Trim(CellX(sht, row, "단위").Value)
        rJy.spCode = Trim(CellX(sht, row, "참고분류").Value)
        rJy.spMyung = Trim(CellX(sht, row, "참고분류명칭").Value)
        rJy.NotLDRG = Trim(CellX(sht, row, "장기").Value)
        rJy.Bigup = Trim(CellX(sht, row, "법정").Value)
        rJy.Bohoon = Trim(CellX(sht, row, "보훈").Value)
        rJy.mcCode = Trim(CellX(sht, row, "Acting일시").Value)
        rJy.NotJumsu = Trim(CellX(sht, row, "Not").Value)
        rJy.OldJy = CInt(NumericV(CellX(sht, row, "Dup"), 0))
        rJy.mcAuto = CDbl(NumericV(CellX(sht, row, "mcSeq"), 0))
        rJy.OldJyAuto = CInt(NumericV(CellX(sht, row, "Auto"), 0))

        rJy.Jy1 = Trim(CellX(sht, row, "Gu").Value)       ' Gu
        ' Only "1", "3", "4", "5" and "6" are kept. Blank, "2" and any other text become "0".
        Select Case rJy.Jy1
            Case "1", "3", "4", "5", "6"
            Case Else
                rJy.Jy1 = "0"
        End Select

        rJy.pIlto = CDbl(NumericV(CellX(sht, row, "일투."), 0))                 ' 일투.
        rJy.pHaesu = CInt(NumericV(CellX(sht, row, "D."), 0))                 ' d.
        rJy.pYongbup = Trim(CellX(sht, row, "용법.").Value)            ' 용법.

        rJy.Jy5 = Trim(CellX(sht, row, "처방시간").Value)                   ' 처방시간
        rJy.Jy8 = Trim(CellX(sht, row, "발행").Value)                        ' 발행
        ' Flag columns like this are normalised to exactly "1" or "0". Any trimmed value other
        ' than "1", such as "Y", becomes "0".
        If rJy.Jy8 <> "1" Then
            rJy.Jy8 = "0"                                        ' 발행
        End If
        rJy.pGu = Trim(CellX(sht, row, "pG").Value)                      ' pG
        rJy.pWecode = Trim(CellX(sht, row, "pWecode").Value)                 ' pWecode
        rJy.pChongto = CInt(NumericV(CellX(sht, row, "pChongto"), 0))        ' 총투
        rJy.pSimya = Trim(CellX(sht, row, "pSimya").Value)              ' 식약코드
        rJy.pGonghyu = Trim(CellX(sht, row, "pGonghyu").Value)          ' 제약회사
        rJy.pStat = Trim(CellX(sht, row, "pStat").Value)                ' 상태
        rJy.pGsChk = Trim(CellX(sht, row, "pGschk").Value)                      ' 검사
        rJy.pExtendcode = Trim(CellX(sht, row, "pExtendcode").Value)                 ' 확인코드
        rJy.pChamgo = Trim(CellX(sht, row, "pChamgo").Value)             ' 참고사항
        rJy.pGiwang = Trim(CellX(sht, row, "pGiwang").Value)           ' 기왕처방
        rJy.pdpGubun = Trim(CellX(sht, row, "pdpGubun").Value)         ' 위탁구분
        rJy.pdpCode = Trim(CellX(sht, row, "pdpCode").Value)           ' 위탁코드
        rJy.pSend = Trim(CellX(sht, row, "pSend").Value)                     ' 전송
        rJy.oGu = Trim(CellX(sht, row, "oGu").Value)              ' oG
        rJy.oWecode = Trim(CellX(sht, row, "oWecode").Value)                 ' oWecode
        rJy.oIlto = CDbl(NumericV(CellX(sht, row, "oIlto"), 0))        ' 일투
        rJy.oHaesu = CInt(NumericV(CellX(sht, row, "oHaesu"), 0))          ' 일투
        rJy.oChongto = CInt(NumericV(CellX(sht, row, "oChongto"), 0))        ' 총투
        rJy.oYongbup = Trim(CellX(sht, row, "oYongbup").Value)             ' 용법
        rJy.oSimya = Trim(CellX(sht, row, "oSimya").Value)             ' 식약상태
        rJy.oGonghyu = Trim(CellX(sht, row, "oGonghyu").Value)             ' 제약회사
        rJy.oStat = Trim(CellX(sht, row, "oStat").Value)                 ' 상태
        rJy.oGsChk = Trim(CellX(sht, row, "oGschk").Value)                         ' 검사
        rJy.oExtendcode = Trim(CellX(sht, row, "oExtendcode").Value)            ' 확인코드
        rJy.oChamgo = Trim(CellX(sht, row, "oChamgo").Value)             ' 참고사항
        rJy.oGiwang = Trim(CellX(sht, row, "oGiwang").Value)              ' 기왕처방
        rJy.odpGubun = Trim(CellX(sht, row, "odpGubun").Value)            ' 위탁구분
        rJy.odpCode = Trim(CellX(sht, row, "odpCode").Value)             ' 위탁코드
        rJy.oSend = Trim(CellX(sht, row, "oSend").Value)               ' 전송
        rJy.Changed = Trim(CellX(sht, row, "Changed").Value)            ' 변경
        rJy.Jy14 = Trim(CellX(sht, row, "일").Value)               ' 일
        If rJy.Jy14 <> "1" Then
            rJy.Jy14 = "0"
        End If
        rJy.Jy15 = Trim(CellX(sht, row, "흉").Value)                              ' 차광/흉부
        If rJy.Jy15 <> "1" Then
            rJy.Jy15 = "0"
        End If
        rJy.Jy16 = CStr(NumericV(CellX(sht, row, "최대일투"), 0))                       ' 최대일투
        ' maxIlto is parsed back from Jy16, so both fields hold the same number.
        rJy.maxIlto = CDbl(rJy.Jy16)                                                         ' 최대일투
        rJy.upUser = Trim(CellX(sht, row, "수정유저").Value)                      ' 수정유저
        rJy.Etc3 = Trim(CellX(sht, row, "수정일시").Value)                       ' 수정시간
        rJy.docUser = Trim(CellX(sht, row, "docUser").Value)                   ' 도큐먼트
        rJy.docDate = Trim(CellX(sht, row, "docDate").Value)                       ' 도큐먼트 시간

        rJy.Jy17 = CStr(NumericV(CellX(sht, row, "상한단가"), 0))                       ' 상한단가    
        rJy.Jy20 = Trim(CellX(sht, row, "완화").Value)             ' 완화
        rJy.Jy21 = Trim(CellX(sht, row, "계산식사용여부").Value)                   ' 계산식 사용여부
        rJy.Jy22 = Trim(CellX(sht, row, "계산식").Value)                 ' 계산식
        rJy.Jy23 = CStr(NumericV(CellX(sht, row, "규격"), 0))                 ' 규격
        rJy.Jy24 = CStr(NumericV(CellX(sht, row, "기본용량"), 0))             ' 기본용량
        rJy.Jy27 = Trim(CellX(sht, row, "100/100").Value)                   ' 100/100
        rJy.Etc8 = Trim(CellX(sht, row, "진찰").Value)                   ' 진찰
        rJy.Etc9 = Trim(CellX(sht, row, "면허종류").Value)                    ' 면허종류
        rJy.Etc10 = Trim(CellX(sht, row, "면허번호").Value)             ' 면허번호
        rJy.Jy29 = Trim(CellX(sht, row, "적용일자").Value)                       ' 적용일자
        rJy.TewonYak = Trim(CellX(sht, row, "퇴원약").Value)                    ' 퇴원약
        If rJy.TewonYak <> "1" Then
            rJy.TewonYak = "0"
        End If
        ' Dashes are removed, so a dash-separated date reaches the record as digits only.
        rJy.OrderDay = Replace(Trim(CellX(sht, row, "OrderDay").Value), "-", "")       ' 오더일자
        rJy.OrderChongto = CInt(NumericV(CellX(sht, row, "OrderChongto"), 0))       ' 오더총투
        rJy.Jy34 = Trim(CellX(sht, row, "성형").Value)           ' 성형
        If rJy.Jy34 <> "1" Then
            rJy.Jy34 = "0"
        End If
        rJy.Jy35 = Trim(CellX(sht, row, "계산식(시간체크)").Value)        ' 계산식(시간체크)
        If rJy.Jy35 <> "1" Then
            rJy.Jy35 = "0"
        End If
        rJy.Etc13 = Trim(CellX(sht, row, "ER").Value)                       ' ER
        If rJy.Etc13 <> "1" Then
            rJy.Etc13 = "0"
        End If
        rJy.Jy37 = Trim(CellX(sht, row, "응급수가여부").Value)   ' 응급수가여부
        If rJy.Jy37 <> "1" Then
            rJy.Jy37 = "0"
        End If
        rJy.Jy39 = CStr(NumericV(CellX(sht, row, "증가용량"), 0))                 ' 증가용량
        rJy.orderNumber = Trim(CellX(sht, row, "오더번호").Value)          ' 오더번호
        rJy.durNumber = Trim(CellX(sht, row, "DUR교부번호").Value)          ' DUR교부번호
        rJy.Jy28 = Trim(CellX(sht, row, "향정구분").Value)     ' 향정구분

        rJy.satChk = Trim(CellX(sht, row, "의원야간").Value)                                 ' 의원야간
        rJy.Neuro = Trim(CellX(sht, row, "신경").Value)
        rJy.NotReChongto = Trim(CellX(sht, row, "입원총투풀림x").Value)
        rJy.JunyongMyung = Trim(CellX(sht, row, "준용명칭").Value)
        ' This reads the Tag of the 준용명칭 cell, not its Value, and stores it in the p field. The
        ' same pattern is used for 액팅시간 below.
        rJy.pJunyongMyung = Trim(CellX(sht, row, "준용명칭").Tag)
        rJy.ChangeOrder = Trim(CellX(sht, row, "변경오더").Value)
        ' IIf returns Object, so the result is wrapped in CStr to store "1" or "0".
        rJy.NotPulv = CStr(IIf(CellX(sht, row, "가루X").Value = True, "1", "0"))
        rJy.pNotPulv = Trim(CellX(sht, row, "pNotPulv").Value)
        rJy.oNotPulv = Trim(CellX(sht, row, "oNotPulv").Value)
        rJy.OrderListStr = Trim(CellX(sht, row, "변경내용").Value) ' 변경내용
        rJy.ActingTime = Trim(CellX(sht, row, "액팅시간").Value)
        rJy.pActingTime = Trim(CellX(sht, row, "액팅시간").Tag)
        rJy.JGubun = Trim(CellX(sht, row, "JGubun").Value)
        rJy.npNot = Trim(CellX(sht, row, "NPNot").Value)
        rJy.hemoNot = Trim(CellX(sht, row, "HemoNot").Value)
        rJy.overNot = Trim(CellX(sht, row, "14일초과").Value)
        rJy.Gongsang = Trim(CellX(sht, row, "공상수가").Value)
        rJy.Changeymd = Trim(CellX(sht, row, "검체채취일자").Value)              ' 검체채취일자
        rJy.Kind = Trim(CellX(sht, row, "종류").Value)
        ' The Tag object is stored as it is, without Trim or conversion.
        rJy.obj = CellX(sht, row, "종류").Tag

        rJy.inputNs = CBool(CellX(sht, row, "간호전송").Value)
        rJy.ReIn = CStr(CellX(sht, row, "재입원").Value)
        rJy.onlyMedicalJumsu = CStr(CellX(sht, row, "병원점수당단가사용").Value)

        ' Automatic ER applies when Weibgu is "2", the user's Bu is "10", Jy is "Y"
        ' (case-insensitive) and OldJyAuto is 0. Because Etc13 was already normalised to "1" or
        ' "0", the last test means it is still "0".
        If Trim(CurrentRecord.Weibgu) = "2" And Trim(_currentUser.Bu) = "10" And UCase(CurrentRecord.Jy) = "Y" And rJy.OldJyAuto = 0 And Trim(rJy.Etc13) <> "1" Then
            ' The integer 1 is converted on assignment, so Etc13 ends up "1", the same as a ticked
            ' ER cell.
            rJy.Etc13 = 1       ' 자동 ER
        End If
        ' This runs after OrderChongto is read, so Jy30 holds the order's total as text, for
        ' example "0" for a blank cell.
        rJy.Jy30 = CStr(rJy.OrderChongto)                ' 오더 원본 총투
        ' Val reads the leading number, so "4" and "4x" both match, and a blank gives 0. A match
        ' overrides the Send value read from the 전송 column.
        If Val(rJy.dpGubun) = 4 Then
            rJy.Send = "N"
        End If

        ' This runs after the date rules, so an Extendcode of "M" (case-insensitive) turns Gu into
        ' "M" and zeroes Yakgu. The one exception is Gu "8", which keeps both Gu and Yakgu.
        If UCase(rJy.Extendcode) = "M" And Trim(rJy.Gu) <> "8" Then
            rJy.Gu = "M"
            rJy.Yakgu = CStr(0)
        End If

        ' This is the last change to Gu. Outside Yuhyung "07", a Gu of "7" becomes "0". A row
        ' already turned to "M" is unaffected.
        If Not (Trim(CurrentRecord.Yuhyung) = "07") And Trim(rJy.Gu) = "7" Then
            rJy.Gu = "0"
        End If

        ' The result is returned by assigning to the function name.
        GetJyByRow = rJy

    End Function

End Class
