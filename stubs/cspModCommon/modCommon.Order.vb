' Stand-in for the maker's cspModCommon.modCommon module (order sheet part): CbDisplay writes an order line (jyRecord)
' into a row of an order sheet, column by column header tag, the reverse of the screen's reading of a row.
Imports cspCalculateStructure.clsCalculateStructure
Imports FarPoint.Win.Spread

Namespace cspModCommon
    Partial Public Module modCommon
        ''' <summary>
        ''' Writes jy into row (-1: the row after the last filled one) of the sheet. newOrder "N" is a line read back from
        ''' the database: its Auto and the saved values (p.../o... columns) are written too, so a change can be seen.
        ''' A colour manager (GetColor(code) As Color) colours the code's text.
        ''' </summary>
        Public Sub CbDisplay(user As Object, spread As FpSpread, sheetName As String, hanbang As Boolean, weibgu As String, pgName As String,
                             jinsu As Boolean, emrInsuranceCode As Integer, kbys As Object, jr As jrRecord, setupGroupTree As String,
                             row As Integer, jy As jyRecord, display As Boolean, newOrder As String,
                             Optional noColor As Boolean = False, Optional colorManager As Object = Nothing)
            Dim sv As SheetView = spread.Sheets(sheetName)
            If sv Is Nothing Then Return
            If row < 0 Then row = sv.GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
            If row >= sv.RowCount Then sv.RowCount = row + 100
            Dim S = Sub(tag As String, v As Object)
                        Dim c = sv.Columns(tag)
                        If c IsNot Nothing Then sv.Cells(row, c.Index).Value = v
                    End Sub
            With jy
                S("코드", .ysCode) : S("명칭", .Myung) : S("G", .Gu) : S("예", .Wecode)
                S("일투", .Ilto) : S("D", .Haesu) : S("총", .Chongto) : S("용법", .Yongbup) : S("구분", .gubun)
                S("항", .hCode) : S("목", .mCode) : S("약구", .Yakgu) : S("점수", .Danga) : S("단가", .Danga) : S("Not", .NotJumsu)
                S("I/II", .Gasan) : S("참고사항", .Chamgo) : S("확인코드", .Extendcode) : S("User", .Username) : S("전송", .Send)
                S("부서", .bCode) : S("지원", .jCode) : S("부부서", .buBCode) : S("기본일투", .BaseIlto) : S("순번", .mIlto)
                S("위탁구분", .dpGubun) : S("위탁코드", .dpCode) : S("위탁기관", .SutakKiho) : S("위탁일자", .Gumsaymd) : S("접종차수", .ybChasu)
                S("BS", .Bs) : S("기왕", .Giwang) : S("예외", .Yewe) : S("관련코드", .dCode) : S("Amp", .Amp) : S("전산코드", .yCode) : S("퇴장", .Tejang)
                S("공.", .ghChk) : S("심.", .smChk) : S("소.", .naiChk) : S("노.", .noinChk) : S("방.", .xrayChk) : S("마.", .maChk) : S("산.", .ycodeChk)
                S("원내", .weChk) : S("가산", .AddPct) : S("감산", .MinusPct) : S("성분코드", .Sungbun) : S("DUR", .Dur) : S("나이", .Age) : S("단위", .AgeDanwi)
                S("참고분류", .spCode) : S("장기", .NotLDRG) : S("법정", .Bigup) : S("보훈", .Bohoon) : S("mcSeq", If(.mcAuto > 0, CObj(.mcAuto), Nothing))
                S("Gu", .Jy1) : S("최대일투", .Jy16) : S("상한단가", .Jy17) : S("계산식사용여부", .Jy21) : S("계산식", .Jy22) : S("적용일자", .Jy29)
                S("퇴원약", .TewonYak) : S("OrderDay", .OrderDay) : S("OrderChongto", .OrderChongto) : S("금액", .Kumak) : S("JGubun", .JGubun)
                S("따로포장", .pojang = "1") : S("처방시간", .Jy5) : S("준용명칭", .JunyongMyung)
                If hanbang Then S("가감", .Basis) : S("가감코드", .seCode) : S("혈1", .Hyul1) : S("혈2", .Hyul2) : S("혈3", .Hyul3)
                If sv.Columns("코드") IsNot Nothing Then sv.Cells(row, sv.Columns("코드").Index).Tag = jy
                If UCase(newOrder) = "N" Then
                    S("Auto", .Auto) : S("Dup", .Dup) : S("DC", .DC)
                    S("코드.", .ysCode) : S("일투.", .Ilto) : S("D.", .Haesu) : S("용법.", .Yongbup) : S("pG", .Gu) : S("pWecode", .Wecode)
                    S("pChongto", .Chongto) : S("pChamgo", .Chamgo) : S("p항", .hCode) : S("p목", .mCode)
                    S("oGu", .Gu) : S("oWecode", .Wecode) : S("oIlto", .Ilto) : S("oHaesu", .Haesu) : S("oChongto", .Chongto)
                    S("oYongbup", .Yongbup) : S("oChamgo", .Chamgo)
                Else
                    S("oGu", .Gu)
                End If
            End With
            If display AndAlso Not noColor AndAlso colorManager IsNot Nothing AndAlso sv.Columns("코드") IsNot Nothing Then
                Dim c As Color = colorManager.GetColor(jy.ysCode)
                If c <> Color.Empty Then sv.Cells(row, 0, row, sv.ColumnCount - 1).ForeColor = c
            End If
        End Sub
    End Module
End Namespace
