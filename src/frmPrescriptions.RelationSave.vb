Imports cspCalculateStructure.clsCalculateStructure
Imports cspModCommon.modCommon
Imports cspModComRecord.modComRecord
Imports cspVarSetup
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Partial Public Class frmPrescriptions
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' 처방내역 세팅 적용
    ''' </summary>
    Public Function RelationSave(ByVal ojrR As jrRecord, ByVal ojyR As jyRecord, ByVal Ymd As String,
                                 ByVal chTbl As String, ByVal laTbl As String, ByVal USERNAME As String,
                                 Optional ByVal saveGubun As Integer = 0, Optional ByRef LabOrder As Boolean = False,
                                 Optional ByRef PhamOrder As Boolean = False, Optional ByRef PhamOrderCheck As Boolean = False,
                                 Optional ByRef labAddOrder As Boolean = False, Optional ByRef labAddOrderCheck As Boolean = False,
                                 Optional ByRef addPhamMessage As String = "", Optional ByRef addLabMessage As String = "",
                                 Optional ByVal DayCnt As String = "", Optional ByVal DicYakguk As Dictionary(Of String, String) = Nothing) As Boolean


        Dim strBCode1 As String = ""                                 '그룹 적용
        Dim strGroup As String = ""                                  'Group
        Dim ch As New chRecord

        Dim SQL As String
        Dim dt As DataTable
        Dim strOut As String
        Dim Result As Boolean
        Result = True

        '수혈처방
        If ojyR.Yongbup <> "" And (ojyR.hCode <> "" Or ojyR.bCode <> "") Then
            ' For "M" items the two-character prefix is chosen from bCode, otherwise from hCode,
            ' and Yongbup is appended. For example, bCode "02" with Yongbup "X" gives "14X". A
            ' code that is not listed leaves strBCode1 unassigned before brMyungSeek is called.
            If Trim(ojyR.Gu) = "M" Then
                Select Case ojyR.bCode
                    Case "01" : strBCode1 = "13" & ojyR.Yongbup
                    Case "02" : strBCode1 = "14" & ojyR.Yongbup
                    Case "03" : strBCode1 = "19" & ojyR.Yongbup
                    Case "04" : strBCode1 = "16" & ojyR.Yongbup
                    Case "05" : strBCode1 = "1A" & ojyR.Yongbup
                End Select
            Else
                Select Case ojyR.hCode
                    Case "03" : strBCode1 = "13" & ojyR.Yongbup
                    Case "04" : strBCode1 = "14" & ojyR.Yongbup
                    Case "06" : strBCode1 = "16" & ojyR.Yongbup
                    Case "08" : strBCode1 = "18" & ojyR.Yongbup
                    Case "09" : strBCode1 = "19" & ojyR.Yongbup
                    Case "10" : strBCode1 = "1A" & ojyR.Yongbup
                    Case "11" : strBCode1 = "1B" & ojyR.Yongbup
                    Case "12" : strBCode1 = "1C" & ojyR.Yongbup
                End Select
            End If

            ' strGroup comes from the lookup only when Yongbup and at least one of hCode or bCode
            ' are non-blank. The block below may then wrap it or replace it.
            strGroup = brMyungSeek(strBCode1)
        End If

        ' And binds tighter than Or, so this reads as (Wecode set And hCode "03"/"04") Or (bCode
        ' "03"/"04"/"05" And Gu upper-cased is "M") Or Chamgo set. Any Chamgo alone is enough to
        ' rebuild strGroup.
        If ojyR.Wecode <> "" And (ojyR.hCode = "04" Or ojyR.hCode = "03") Or _
            (ojyR.bCode = "03" Or ojyR.bCode = "04" Or ojyR.bCode = "05") And UCase(ojyR.Gu) = "M" Or ojyR.Chamgo <> "" Then
            ' With Yongbup "X", looked-up group "G" and Chamgo "C", the result is "X-G ☞C". With
            ' only Yongbup it is "X-G".
            If ojyR.Yongbup <> "" And ojyR.Chamgo <> "" Then
                strGroup = ojyR.Yongbup & "-" & strGroup & " ☞" & ojyR.Chamgo
            ElseIf Trim(ojyR.Yongbup) = "" And ojyR.Chamgo <> "" Then
                ' Chamgo alone discards any group found by brMyungSeek.
                strGroup = ojyR.Chamgo
            ElseIf Trim(ojyR.Yongbup) <> "" And ojyR.Chamgo = "" Then
                strGroup = ojyR.Yongbup & "-" & strGroup
            Else
                ' When both Yongbup and Chamgo are blank, the looked-up group is cleared, even if
                ' brMyungSeek returned something.
                strGroup = ""
            End If
        End If

        If ojyR.gubun <> "" Then
            ' The "-" separator is added only when strGroup already has text. For example, "X-G"
            ' plus gubun "Y" gives "X-G-Y", and an empty strGroup gives just "Y".
            strGroup &= IIf(strGroup = "", "", "-") + ojyR.gubun
        End If

        ''검사 코드 존재 여부.. 중앙검사실 확인 바로접수, 관리대장을 위해
        If ojyR.bCode = "03" Then
            ' LabOrder is ByRef and is only ever set to True here, never reset. A caller reusing
            ' one variable across items sees True once any item had bCode "03".
            LabOrder = True
        End If

        ' Auto and gdAuto start at 0. They are replaced by the stored row's values only in the
        ' update path.
        ch.Auto = 0
        ch.gdAuto = 0
        ch.jrAuto = ojrR.Auto
        ch.jyAuto = ojyR.Auto
        ch.Saup = Trim(ojrR.Saup)
        ch.Weibgu = Trim(ojrR.Weibgu)
        ch.Chart = Trim(ojrR.Chart)
        ch.Yuhyung = Trim(ojrR.Yuhyung)
        ch.Jinchal = Trim(ojrR.Jinchal)
        ch.Ymd = Trim(Ymd)
        ch.Gubun = Trim(ojyR.bCode)
        ch.SebuGubun = ""
        ch.buBCode = ojyR.buBCode
        ch.JupYmd = ""
        ch.Dup1 = ojyR.Dup
        ' The item's own Dup goes to Dup1 and is written to ch_dup1. ch_dup on a new row is always
        ' 1.
        ch.Dup = 1
        ch.ysCode = Trim(ojyR.ysCode)
        ' Chk starts at "0". It may become "2" under the setup check further down, or take the
        ' stored ch_chk in the update path when the quantities are unchanged.
        ch.Chk = "0"
        ch.Myung = Trim(ojyR.Myung)
        ch.Ilto = ojyR.Ilto
        ch.Haesu = ojyR.Haesu
        ch.Chongto = ojyR.Chongto
        ch.Gumymd = ""
        ch.subCode = ""
        ch.subMyung = ""
        '수탁시행 한/양 구분
        ch.Jungsang = ""
        ch.Values = ""
        ch.Etc11 = ojyR.NotPulv
        ch.orderCount = ojyR.OrderCount
        ' Hanbang decides which item-specific extras are copied. pojang is copied for Gubun "01"
        ' when Hanbang is off. Etc12–Etc15 are copied for "04" when Hanbang is on. Etc12 takes
        ' mcAuto for "05" when Hanbang is off. The Gubun and Hanbang tests keep these assignments
        ' from overlapping.
        If Hanbang = False Then
            If ch.Gubun = "01" Then   '01:약품
                ch.pojang = ojyR.pojang
            End If
        End If
        If Hanbang = True Then
            If ch.Gubun = "04" Then  '04:한방
                ch.Etc12 = ojyR.Chim '침구갯수
                ch.Etc13 = ojyR.Hyul1 '혈자리명1
                ch.Etc14 = ojyR.Hyul2 '혈자리명2
                ch.Etc15 = ojyR.Hyul3 '혈자리명3
            End If
        End If
        If Hanbang = False Then
            If ch.Gubun = "05" Then  '05:처치
                ch.Etc12 = ojyR.mcAuto
            End If
        End If
        ' sutakChk is "1" only for lab items ("03") whose dpGubun is "01" and whose dpCode has a
        ' positive numeric value. A non-numeric dpCode gives Val 0 and so "0".
        If Trim(ch.Gubun) = "03" And Trim(ojyR.dpGubun) = "01" And Val(ojyR.dpCode) > "0" Then
            ch.sutakChk = "1" '반출
        Else
            ch.sutakChk = "0" '비반출
        End If

        ' Only a trimmed Gu of exactly upper-case "M" gives "M"; everything else, including "m",
        ' becomes "J".
        If Trim(ojyR.Gu) = "M" Then ch.mCodeGubun = "M" Else ch.mCodeGubun = "J"

        ch.SaveChk = ""
        ch.Yongbup = Trim(ojyR.Yongbup)
        ch.Chamgo = strGroup
        ch.Username = USERNAME
        ch.DC = 0
        ch.orderDay = ojyR.OrderDay
        ch.orderChongto = ojyR.OrderChongto
        ch.oIlto = ojyR.pIlto
        ch.oHaesu = ojyR.pHaesu
        ch.oChongto = ojyR.pChongto
        ch.oYongbup = ojyR.pYongbup

        ' Unlike sutakChk, oSutak applies to any Gubun and only needs a non-blank dpCode. A row
        ' can therefore carry oSutak "1" with sutakChk "0".
        If Trim(ojyR.dpGubun) = "01" And Trim(ojyR.dpCode) <> "" Then
            ch.oSutak = "1" '반출
        Else
            ch.oSutak = "0" '비반출
        End If

        ' Non-M drug items keep Wecode in subCode. Non-M "04" items have Haesu overwritten with
        ' Ilto, and the update path later compares that value against the stored ilto and haesu.
        If Trim(ch.Gubun) = "01" And UCase(Trim(ch.mCodeGubun)) <> "M" Then  '약품일 경우
            ch.subCode = Trim(ojyR.Wecode)
        ElseIf Trim(ch.Gubun) = "04" And UCase(Trim(ch.mCodeGubun)) <> "M" Then
            ch.Haesu = ch.Ilto
        End If

        ''' 가운 경우
        If WSREC.NonYn = False And JINSU = False And (Mid(WSREC.Setup44, 3, 1) = "2" Or Mid(WSREC.Setup45, 3, 1) = "2" Or Mid(WSREC.Setup46, 3, 1) = "2" Or _
            Mid(WSREC.Setup47, 3, 1) = "2" Or Mid(WSREC.Setup48, 3, 1) = "2") AndAlso saveGubun = 2 Then
            ' Chk "2" needs all four conditions: NonYn and JINSU both false, the third character
            ' of at least one of Setup44–Setup48 is "2", and saveGubun is 2.
            ch.Chk = "2" '2가 선택
        End If

        ' For "05" items with SanjaeYn on, SebuGubun and JupYmd are filled only when Setup183 is
        ' "Y" or Bang_AutoCheck accepts jCode. Select Case True takes the first case that holds;
        ' otherwise both stay blank.
        If Trim(ch.Gubun) = "05" Then
            If WSREC.SanjaeYn = False Then
                ch.SebuGubun = Trim(ojyR.jCode)
                ch.JupYmd = Trim(Ymd)
            Else
                Select Case True
                    Case UCase(WSREC.Setup183) = "Y"
                        ch.SebuGubun = Trim(ojyR.jCode)
                        ch.JupYmd = Trim(Ymd)
                    Case Bang_AutoCheck(ojyR.jCode)
                        ch.SebuGubun = Trim(ojyR.jCode)
                        ch.JupYmd = Trim(Ymd)
                End Select
            End If
        ElseIf Trim(ch.Gubun) = "03" Then   ''혈액은 금일 기준으로 문진코드는 넣지 안는다.
            ' Lab items get SebuGubun but keep JupYmd blank.
            ch.SebuGubun = Trim(ojyR.jCode)
        Else
            ch.SebuGubun = Trim(ojyR.jCode)
            ch.JupYmd = Trim(Ymd)
        End If

        ' Etc3 is set only when both settings match; otherwise Etc3 is not assigned in this
        ' method.
        If UCase(WSREC.Setup206) = "Y" And Trim(WSREC.Setup177) = "P" Then ch.Etc3 = "0"

        '투여경로, 투여량 추가
        If Trim(ch.Gubun) = "01" Then
            ' Route and dose (Etc6/Etc7 of the item) are kept only for drugs. The update path
            ' likewise writes ch_etc4/ch_etc5 only for "01".
            ch.Etc4 = ojyR.Etc6
            ch.Etc5 = ojyR.Etc7
        End If

        ch.Etc6 = ojyR.TewonYak

        ch.orderNumber = Trim(ojyR.orderNumber)
        ch.durNumber = Trim(ojyR.durNumber)
        ch.psyMedi = Trim(ojyR.Jy28)
        ch.hCode = Trim(ojyR.hCode)
        ch.JGubun = ojyR.JGubun
        ch.Etc18 = ojyR.gubun


        ' na is written to ch_Addorder on insert and stays "0" for Gubun codes other than "01",
        ' "02" and "20".
        Dim na As String = "0"
        If ch.Gubun = "01" OrElse ch.Gubun = "02" OrElse ch.Gubun = "20" Then
            ' Without a dictionary from the caller, a fresh one is made, so nothing is cached
            ' beyond this call. A caller passing the same dictionary shares results across items.
            If DicYakguk Is Nothing Then DicYakguk = New Dictionary(Of String, String)
            ' The cache key is Ymd alone. The value computed for the first "01", "02" or "20" item
            ' on a date is reused for later items of any of these three codes on that date.
            If Not DicYakguk.Keys.Contains(Ymd) Then
                Select Case ch.Gubun
                    Case "01", "02", "20"
                        na = JiwonAddorderCheck(chTbl, ch.Gubun, ojrR.Saup, ojrR.Weibgu, ojrR.Chart,
                                                ojrR.Yuhyung, ojrR.Jinchal, Ymd)
                        DicYakguk.Add(Ymd, na)
                End Select
            Else
                na = DicYakguk(Ymd)
            End If
        End If

        ' Finds stored rows for the same jrauto, chart, jyauto and bCode whose ch_outage is '0' or
        ' '1'. Ordering by ch_dup makes Rows(0) the lowest-dup row, which is the only one the
        ' update path inspects.
        SQL = String.Format("
            SELECT ch_auto, ch_gdauto, ch_sebugubun, ch_chk, ch_ilto, 
                   ch_haesu, ch_yongbup, ch_dc, ch_joje, ch_outage 
            FROM {0} 
            WHERE ch_jrauto = {1} 
            AND ch_chart = '{2}' 
            AND ch_jyauto = {3} 
            AND ch_gubun = '{4}'
            AND ch_outage in ('0','1')
            ORDER BY ch_dup ASC ", chTbl, ojrR.Auto, ojrR.Chart, ojyR.Auto, ojyR.bCode)

        ' The With block below is bound to this table when entered. Later reassignments of dt are
        ' referred to by name, not through the With.
        dt = My_SELECT(DbConnection, SQL, WSREC.DBDir)
        With dt
            ' With no stored row, control falls into ChartInsert. Otherwise it goes to
            ' ChartUpdate, which may jump back to ChartInsert for a discontinued row.
            If .Rows.Count <> 0 Then GoTo ChartUpdate
ChartInsert:
            If Trim(ch.Gubun) = "01" Then
                ' PhamOrder and labAddOrder are set True by the update path of an earlier call
                ' that shared the caller's variables. An insert that follows such an update marks
                ' the Check flag and appends a line of the form
                ' "Ymd/ysCode/Myung/Ilto/Haesu/Yongbup". For example, a message "A" becomes "A" &
                ' vbCrLf & "B".
                If PhamOrder Then
                    PhamOrderCheck = True
                    addPhamMessage = If(Trim(addPhamMessage) = "", "", addPhamMessage & vbCrLf) &
                                     String.Format("{0}/{1}/{2}/{3}/{4}/{5}",
                                                ojrR.Ymd, ch.ysCode, ch.Myung, ch.Ilto,
                                                ch.Haesu, ch.Yongbup)
                End If
            End If
            If Trim(ch.Gubun) = "03" Then
                If labAddOrder Then
                    labAddOrderCheck = True
                    addLabMessage = If(Trim(addLabMessage) = "", "", addLabMessage & vbCrLf) &
                                     String.Format("{0}/{1}/{2}/{3}/{4}/{5}",
                                                ojrR.Ymd, ch.ysCode, ch.Myung, ch.Ilto,
                                                ch.Haesu, ch.Yongbup)
                End If
            End If

            ' ch_auto is given NULL so the database assigns the key. REPLACE INTO removes any row
            ' clashing on a unique key before inserting. The column list and the VALUES list must
            ' stay in the same order, so any new column needs an entry at the same position in
            ' both.
            SQL = "REPLACE INTO " & chTbl & " "
            '-------------------------------------------------------------------------------
            SQL = SQL & vbLf & " ( ch_auto, ch_gdauto, ch_jrauto, ch_jyauto, ch_saup, ch_weibgu, ch_chart, ch_yuhyung, ch_jinchal, ch_ymd, ch_gubun, ch_sebugubun, ch_jupymd"
            SQL = SQL & vbLf & " , ch_dup1, ch_dup, ch_yscode, ch_chk, ch_myung, ch_ilto, ch_chongto, ch_haesu, ch_gumymd, ch_subcode, ch_submyung, ch_sutakchk, ch_jungsang"
            SQL = SQL & vbLf & " , ch_values, ch_mcodegubun, ch_savechk, ch_yongbup, ch_chamgo, ch_username, ch_dc, ch_orderday, ch_orderchongto, ch_oilto, ch_ohaesu"
            SQL = SQL & vbLf & " , ch_ochongto, ch_oyongbup, ch_osutak, ch_progress, ch_progressrtf, ch_indate, ch_acdate, ch_opdate, ch_acuser, ch_opuser, ch_acsign"
            SQL = SQL & vbLf & " , ch_opsign, ch_accert, ch_opcert, ch_etc1, ch_etc2, ch_etc3, ch_etc4, ch_etc5, ch_etc6, ch_etc7, ch_etc8, ch_etc9, ch_etc10, ch_ordernumber"
            SQL = SQL & vbLf & " , ch_durnumber, ch_psymedi, ch_Addorder, ch_hcode,  ch_outage, ch_joje, ch_bubcode"
            SQL = SQL & vbLf & " , ch_etc11, ch_etc12, ch_etc13, ch_etc14, ch_etc15, ch_etc16, ch_etc18, ch_etc19, ch_etc20, ch_jgubun, ch_ordercount ) "
            SQL = SQL & vbLf & " VALUES "
            '-------------------------------------------------------------------------------
            SQL = SQL & vbLf & " ( NULL" & _
                    ", " & ch.gdAuto & _
                    ", " & ojrR.Auto & _
                    ", " & ojyR.Auto & _
                    ", '" & ch.Saup & "'" & _
                    ", '" & ch.Weibgu & "'" & _
                    ", '" & ch.Chart & "'" & _
                    ", '" & ch.Yuhyung & "'"
            SQL = SQL & vbLf & " , '" & ch.Jinchal & "'" & _
                    ", '" & Ymd & "'" & _
                    ", '" & ch.Gubun & "'" & _
                    ", '" & ch.SebuGubun & "'" & _
                    ", '" & ch.JupYmd & "'" & _
                    ", " & ch.Dup1 & _
                    ", " & ch.Dup & _
                    ", '" & ch.ysCode & "'"
            SQL = SQL & vbLf & " , '" & ch.Chk & "'" & _
                    ", '" & SqlStr(ch.Myung) & "'" & _
                    ", '" & ch.Ilto & "'" & _
                    ", '" & ch.Chongto & "'" & _
                    ", '" & ch.Haesu & "'" & _
                    ", '" & ch.Gumymd & "'" & _
                    ", '" & SqlStr(ch.subCode) & "'"
            SQL = SQL & vbLf & " , '" & ch.subMyung & "'" & _
                    ", '" & ch.sutakChk & "'" & _
                    ", '" & ch.Jungsang & "'" & _
                    ", '" & ch.Values & "'" & _
                    ", '" & ch.mCodeGubun & "'" & _
                    ", '" & ch.SaveChk & "'"
            SQL = SQL & vbLf & " , '" & SqlStr(ch.Yongbup) & "'" & _
                    ", '" & SqlStr(strGroup) & "'" & _
                    ", '" & ch.Username & "'" & _
                    ", '0'" & _
                    ", '" & ch.orderDay & "'" & _
                    ", " & ch.orderChongto & _
                    ", " & ch.oIlto & ", " & ch.oHaesu & ", " & ch.oChongto & _
                    ", '" & SqlStr(ch.oYongbup) & "'" & _
                    ", '" & ch.oSutak & "'" & _
                    ", ''" & _
                    ", ''"
            ' ch_indate is stamped with the server time as yyyyMMddHHmmss text, not a client
            ' value.
            SQL = SQL & vbLf & " , DATE_FORMAT(now(),'%Y%m%d%H%i%s')" & _
                    ", ''" & _
                    ", ''" & _
                    ", ''" & _
                    ", ''" & _
                    ", NULL" & _
                    ", NULL" & _
                    ", ''" & _
                    ", ''" & _
                    ", ''" & _
                    ", ''" & _
                    ", '" & ch.Etc3 & "'" & _
                    ", '" & SqlStr(ch.Etc4) & "'" & _
                    ", '" & SqlStr(ch.Etc5) & "'"
            ' This group fills ch_etc7 through ch_etc10, then ordernumber, durnumber, psymedi and
            ' ch_Addorder (na). ch_hcode follows, with ch_outage and ch_joje both 0, then bubcode.
            SQL = SQL & vbLf & " , '" & SqlStr(ch.Etc6) & "'" & _
                    ", ''" & _
                    ", ''" & _
                    ", '', '', '" & SqlStr(ch.orderNumber) & "', '" & SqlStr(ch.durNumber) & "', '" & SqlStr(ch.psyMedi) & "', '" & na & "'" & _
                    ", '" & SqlStr(ch.hCode) & "', 0, 0, '" & SqlStr(ch.buBCode) & "' "
            ' ch_etc16 receives ch.pojang, matching placeholder {21} in the UPDATE below.
            SQL = SQL & vbLf & " , '" & SqlStr(ch.Etc11) & "'" & _
                    ", '" & SqlStr(ch.Etc12) & "'" & _
                    ", '" & SqlStr(ch.Etc13) & "'" & _
                    ", '" & SqlStr(ch.Etc14) & "'" & _
                    ", '" & SqlStr(ch.Etc15) & "'" & _
                    ", '" & ch.pojang & "'" & _
                    ", '" & SqlStr(ch.Etc18) & "'" &
                    ",  '" & SqlStr(ch.Etc19) & "'" &
                    ",  '" & SqlStr(ch.Etc20) & "'" &
                    ", '" & SqlStr(ch.JGubun) & "'" &
                    ", " & ch.orderCount & " ) "
            '-------------------------------------------------------------------------------

            Call My_EXECUTE(DbConnection, SQL, WSREC.DBDir)
            ' Skips the update block so an inserted row is never also updated in the same call.
            GoTo ChartAdd
ChartUpdate:
            With .Rows(0)
                ' For a row marked ch_dc "1", a new row is inserted in two cases: pWecode is blank
                ' while Wecode is set, or a "di" item with bCode "20". In any other discontinued
                ' case nothing is written to chTbl and control drops to ChartAdd.
                If Trim(.Item("ch_dc") & "") = "1" Then
                    If ojyR.pWecode = "" AndAlso ojyR.Wecode <> "" Then  '빈번 미생성 오더
                        GoTo ChartInsert
                    ElseIf ojyR.JGubun = "di" AndAlso ojyR.bCode = "20" Then
                        GoTo ChartInsert

                    End If

                Else
                    ' From here the record adopts the stored keys. The UPDATE targets ch_auto, or
                    ' jyauto for labs, and the stored gdAuto feeds the lab key updates.
                    ch.Auto = .Item("ch_auto")
                    ch.gdAuto = .Item("ch_gdauto")

                    ' The stored SebuGubun replaces the computed one. It is not written back by
                    ' the UPDATE but goes into the lab key strOut.
                    ch.SebuGubun = Trim(.Item("ch_sebugubun") & "")
                    ' When joje is "1" for a non-Hanbang drug, the quantity columns are left out
                    ' of the UPDATE. DCOutageSetting handles them after the update instead.
                    Dim joje As String = Trim(.Item("ch_joje") & "")    ''원장님 감량 조제  '2011-05-04
                    Dim LastChk As String = Trim(.Item("ch_chk") & "")       '2014-06-24
                    Dim lotYn As Boolean = False   '2014-06-24
                    Dim dblGdAuto As Double
                    Dim oyongb As String = GetStr((Trim(.Item("ch_yongbup") & "")))
                    ' The stored ilto and haesu are read as Objects so that non-numeric or NULL
                    ' values fall back to 0. CInt rounds a fractional haesu.
                    Dim olto As Object = .Item("ch_ilto")   '처방 일수
                    Dim ohae As Object = .Item("ch_haesu")   '처방 횟수
                    Dim dblOyongb As Double = 0
                    Dim intOhae As Integer = 0
                    If IsNumeric(olto) Then dblOyongb = CDbl(olto)
                    If IsNumeric(ohae) Then intOhae = CInt(ohae)

                    ' For a non-M "04" item whose Ilto changed, the stored haesu is subtracted
                    ' when the stored chk is above "0". For example, new Ilto 5 against stored
                    ' ilto 3 and haesu 3 gives Haesu 5 - 3 = 2. An unchanged Ilto restores the
                    ' stored haesu.
                    If ch.Gubun = "04" And UCase(ch.mCodeGubun) <> "M" Then
                        If ch.Ilto <> dblOyongb Then
                            If Trim(LastChk) > "0" AndAlso intOhae > 0 Then ch.Haesu -= intOhae
                            lotYn = True
                        Else
                            ch.Haesu = intOhae
                        End If
                    End If
                    '2013-11-19
                    If Trim(ch.Gubun) = "01" And (ch.Ilto <> dblOyongb Or ch.Haesu <> intOhae Or Trim(ch.Yongbup) <> Trim(oyongb)) Then lotYn = True
                    '--------------------------------------
                    If lotYn = True Then
                        ' A changed quantity or usage writes gdAuto 0, so ch_gdauto is zeroed, and
                        ' keeps the freshly computed Chk. An unchanged row keeps its stored gdAuto
                        ' and chk.
                        dblGdAuto = 0
                    Else
                        dblGdAuto = ch.gdAuto
                        ch.Chk = LastChk
                    End If
                    Select Case Trim(ch.Gubun)
                        Case "20"
                            ' Gubun "20" items call UpdateDialysisOrderStatus with the assembled
                            ' record before the chart row is rewritten.
                            UpdateDialysisOrderStatus(ch)
                    End Select
                    If Trim(ch.Gubun) = "01" Then
                        ' These flags go back to the caller, and on a later call they route
                        ' inserted drug or lab items into the message lists.
                        PhamOrder = True
                    End If
                    If Trim(ch.Gubun) = "03" Then
                        labAddOrder = True
                    End If

                    SQL = String.Format("
                UPDATE {0} SET 
                  ch_myung = '{1}'
                , ch_ordernumber = '{2}' ", chTbl, SqlStr(ch.Myung), SqlStr(ch.orderNumber))

                    ' ch_durnumber is rewritten only for "01" and "02" items; other kinds keep
                    ' their stored value.
                    If Trim(ch.Gubun) = "01" Or Trim(ch.Gubun) = "02" Then
                        SQL = SQL & String.Format("  , ch_durnumber = '{0}'", SqlStr(ch.durNumber))
                    End If
                    ' Positional arguments {0}–{26} must match the list after the format string.
                    ' Note {8} takes dblGdAuto, not ch.gdAuto, and {21} takes pojang for ch_etc16.
                    SQL = SQL & String.Format("               
                , ch_psymedi = '{0}'
                , ch_orderday = '{1}'
                , ch_orderchongto = '{2}'
                , ch_etc6 = '{3}'
                , ch_oilto = {4}
                , ch_ohaesu = {5}
                , ch_ochongto = {6}
                , ch_oyongbup = '{7}'
                , ch_gdauto = {8}
                , ch_jrauto = {9}
                , ch_weibgu = '{10}'
                , ch_jinchal = '{11}'
                , ch_yongbup = '{12}'
                , ch_dup1 = {13}
                , ch_chamgo = '{14}'
                , ch_hcode = '{15}'
                , ch_etc11 = '{16}'
                , ch_etc12 = '{17}'
                , ch_etc13 = '{18}'
                , ch_etc14 = '{19}'
                , ch_etc15 = '{20}'
                , ch_etc16 = '{21}'
                , ch_etc18 = '{22}'
                , ch_etc19 = '{23}'
                , ch_etc20 = '{24}'
                , ch_jgubun = '{25}'
                , ch_ordercount = '{26}' ", SqlStr(ch.psyMedi), ch.orderDay, ch.orderChongto, SqlStr(ch.Etc6), ch.oIlto,
                               ch.oHaesu, ch.oChongto, SqlStr(ch.oYongbup), dblGdAuto, ch.jrAuto, ch.Weibgu,
                               ch.Jinchal, SqlStr(ch.Yongbup), ch.Dup1, SqlStr(strGroup), SqlStr(ch.hCode), SqlStr(ch.Etc11), SqlStr(ch.Etc12),
                               SqlStr(ch.Etc13), SqlStr(ch.Etc14), SqlStr(ch.Etc15), ch.pojang, SqlStr(ch.Etc18), SqlStr(ch.Etc19), SqlStr(ch.Etc20), SqlStr(ch.JGubun), ch.orderCount)
                    If Trim(ch.Gubun) = "01" Then
                        SQL = SQL & String.Format(" 
                , ch_etc4 = '{0}'
                , ch_etc5 = '{1}'", SqlStr(ch.Etc4), SqlStr(ch.Etc5))
                    End If

                    ' Quantities and chk are written unless this is a non-Hanbang drug with joje
                    ' "1". ch_chk is emitted unquoted.
                    If (Hanbang = True Or Not ch.Gubun = "01" Or Not joje = "1") Then
                        SQL = SQL & String.Format("
                , ch_chk = {0}
                , ch_ilto = '{1}'
                , ch_haesu = '{2}'
                , ch_chongto = '{3}'", ch.Chk, ch.Ilto, ch.Haesu, ch.Chongto)
                    End If

                    ' Non-lab rows are targeted by their own ch_auto. Lab rows are targeted by
                    ' jyauto, so every non-discontinued lab row of the item on that date and saup
                    ' is updated.
                    If Trim(ch.Gubun) <> "03" Then
                        SQL = SQL & String.Format("
                WHERE ch_auto = {0} 
                AND ch_saup = '{1}' 
                AND ch_ymd = '{2}' ", ch.Auto, ojrR.Saup, Ymd)
                    Else
                        SQL = SQL & String.Format("
                WHERE ch_jyauto = {0}
                AND ch_saup = '{1}' 
                AND ch_ymd = '{2}' ", ch.jyAuto, ch.Saup, Ymd)
                    End If

                    ' Rows with ch_dc '1' are never modified by this update.
                    SQL = SQL & " " & vbCrLf & "                AND ch_dc <> '1' "

                    Call My_EXECUTE(DbConnection, SQL, WSREC.DBDir)

                    If Hanbang = False And joje = "1" And ch.Gubun = "01" Then
                        ' Receives both the new quantities and the original oIlto/oHaesu/oChongto
                        ' for the row just updated.
                        cspModCommon.ReimbursementLog.DrugQuantityAdjuster.DCOutageSetting(chTbl, ch.Auto, "감량", ch.Ilto, ch.Haesu, ch.Chongto, ch.oIlto, ch.oHaesu, ch.oChongto)
                    End If

                    If Hanbang = False AndAlso Trim(ch.Gubun) = "03" Then
                        ' The lab key joins nine fields with commas, for example
                        ' "S,W,C,Y,J,Ymd,03,Sebu,1". The la table gets the full string, while
                        ' barlist, blwait and eqwait get only its first 34 characters.
                        strOut = String.Format("{0},{1},{2},{3},{4},{5},{6},{7},{8}",
                              ch.Saup, ch.Weibgu, ojrR.Chart, ch.Yuhyung, ch.Jinchal, ch.Ymd, ch.Gubun, ch.SebuGubun, ch.Dup1)
                        ' ch.gdAuto here is the stored value read from the row, even when
                        ' dblGdAuto zeroed ch_gdauto above.
                        SQL = String.Format("
                UPDATE {0} SET 
                  la_key = '{1}' 
                WHERE la_gdauto = {2} 
                AND la_chauto = {3} 
                AND la_dc <> '1'; 
                
                UPDATE barlist SET 
                  bar_key = '{4}' 
                WHERE bar_gdauto = {5}; 

                UPDATE blwait SET 
                  bw_key = '{6}' 
                WHERE bw_gdauto = '{7}'; " _
        , laTbl, strOut, ch.gdAuto, ch.Auto, Mid(strOut, 1, 34), ch.gdAuto, Mid(strOut, 1, 34), ch.gdAuto)
                        Call My_EXECUTE(DbConnection, SQL, WSREC.DBDir)
                        '-------------------------------------------------------------------------------
                        '나와피를 사용하는 경우 혈액에 대한 처방을 생성시 흰색바구니에만 칩이 나가서
                        '나와피에도 칩을 전송하도록 수정을 한다
                        If UCase(Trim(WSREC.Setup102)) = "Y" Then
                            ' eqwait receives the same 34-character key only when Setup102 is "Y".
                            SQL = String.Format("
                    UPDATE eqwait SET 
                      ew_key = '{0}' 
                    WHERE ew_gdauto = '{1}' ", Mid(strOut, 1, 34), ch.gdAuto)
                            Call My_EXECUTE(DbConnection, SQL, WSREC.DBDir)
                        End If
                        '-------------------------------------------------------------------------------
                    End If
                End If
            End With
ChartAdd:
            ' Both the insert path and the update path, as well as the skipped discontinued case,
            ' reach this point before the follow-up tables are handled.
            dt.Dispose()

            ' For "05" and "09" items an existing breport row is found. Weibgu "2" is searched
            ' when saveGubun is 3, and the row is then set to ojrR.Weibgu. Only Rows(0) is
            ' updated, and no row is created when none exists.
            If Trim(ch.Gubun) = "05" Or Trim(ch.Gubun) = "09" Then '05:처치, 09:초음파

                SQL = String.Format("
                SELECT bre_auto, bre_gdauto, bre_dup
                FROM breport 
                WHERE bre_saup = '{0}' 
                AND bre_chart = '{1}' 
                AND bre_yuhyung = '{2}' 
                AND bre_jyauto = {3}
                AND bre_ymd = '{4}' 
                AND bre_weibgu = '{5}'", ojrR.Saup, ojrR.Chart, ojrR.Yuhyung, ojyR.Auto, ojrR.Ymd, If(saveGubun = 3, "2", ojrR.Weibgu))

                dt = My_SELECT(DbConnection, SQL, WSREC.DBDir)

                If dt.Rows.Count > 0 Then

                    Dim brAuto As Double = dt.Rows(0)("bre_auto")

                    ' The lookup filters on ojrR.Ymd, but this update filters on ch.Ymd (the Ymd
                    ' parameter) and skips rows whose bre_dc is '1'.
                    SQL = String.Format("
                    UPDATE breport SET 
                      bre_jrauto = {0}
                    , bre_weibgu = '{1}'
                    , bre_jinchal = '{2}'
                    , bre_dup = {3}
                    WHERE bre_auto = {4}
                    AND bre_ymd = '{5}'
                    AND bre_dc <> '1'", ojrR.Auto, ojrR.Weibgu, ojrR.Jinchal, ojyR.Dup, brAuto, ch.Ymd)

                    Call My_EXECUTE(DbConnection, SQL, WSREC.DBDir)
                End If
                dt.Dispose()
                dt = Nothing
            End If

            ' The ak row is kept only when Jaboyn is on, Setup19 is non-blank and the item is an
            ' "M" "05" item. Weibgu is matched the same way as in breport.
            If WSREC.Jaboyn = True And Trim(ojyR.bCode) = "05" And Trim(WSREC.Setup19) <> "" And Trim(ojyR.Gu) = "M" Then
                SQL = String.Format("
                SELECT ak_auto FROM ak 
                WHERE ak_saup = '{0}' 
                AND ak_chart = '{1}' 
                AND ak_yuhyung = '{2}' 
                AND ak_jyauto = {3}
                AND ak_ymd = '{4}' 
                AND ak_weibgu = '{5}'", ojrR.Saup, ojrR.Chart, ojrR.Yuhyung, ojyR.Auto, ojrR.Ymd, If(saveGubun = 3, "2", ojrR.Weibgu))

                dt = My_SELECT(DbConnection, SQL, WSREC.DBDir)

                If dt.Rows.Count = 0 Then
                    ' A new row takes MaxAccessKey(Ymd) and MaxLinkNumber(Ymd) for its access and
                    ' link numbers.
                    SQL = String.Format("
                    REPLACE INTO ak(
                    ak_auto, ak_jrauto, ak_jyauto, ak_AccessNumber, ak_saup, ak_weibgu, 
                    ak_chart, ak_yuhyung, ak_jinchal, ak_ymd, ak_dup, ak_linknumber,
                    ak_etc1, ak_etc2, ak_etc3, ak_etc4, ak_etc5 
                    ) VALUES ( 
                    NULL, {0}, {1}, '{2}', '{3}', '{4}',
                    '{5}', '{6} ', '{7}', '{8}', {9}, '{10}',
                    '', '', '', '', '' 
                    ) ", ojrR.Auto, ojyR.Auto, MaxAccessKey(Ymd), ojrR.Saup, ojrR.Weibgu, ojrR.Chart, ojrR.Yuhyung, ojrR.Jinchal, Ymd, ojyR.Dup, MaxLinkNumber(Ymd))

                    Call My_EXECUTE(DbConnection, SQL, WSREC.DBDir)

                Else
                    Dim ar As Double = dt.Rows(0)("ak_auto")
                    ' An existing row keeps its access and link numbers; only the visit-related
                    ' fields and ak_dup are refreshed.
                    SQL = String.Format("
                    UPDATE ak SET 
                      ak_jrauto = {0}
                    , ak_saup = '{1}'
                    , ak_weibgu = '{2}'
                    , ak_chart = '{3}'
                    , ak_yuhyung = '{4}'
                    , ak_jinchal = '{5}'
                    , ak_dup = {6}
                    WHERE ak_auto = {7}", ojrR.Auto, ojrR.Saup, ojrR.Weibgu, ojrR.Chart, ojrR.Yuhyung, ojrR.Jinchal, ojyR.Dup, ar)

                    Call My_EXECUTE(DbConnection, SQL, WSREC.DBDir)
                End If
                dt.Dispose()
                dt = Nothing
            End If
        End With

        ' Result is never reassigned, so every path that reaches this line returns True.
        Return Result

    End Function

End Class
