' Stand-in for the maker's cspCalculateStructure.clsCalculateStructure.jyRecord: a record that holds the fields its callers read and write.
Namespace cspCalculateStructure
    Partial Public Class clsCalculateStructure
        Public Structure jyRecord
            Public hCode As String
            Public ysCode As String
            Public Yongbup As String
            Public Myung As String
            Public Gu As String
            Public Ilto As Double
            Public Auto As Long
            Public mCode As String
            Public Chongto As Integer
            Public Haesu As Integer
            Public yCode As String
            Public cdR As hCheopDataRecord
            Public bCode As String
            Public Wecode As String
            Public Chamgo As String
            Public Sungbun As String
            Public Bs As String
            Public Dup As Integer
            Public Danga As Double
            Public Yakgu As String
            Public dpGubun As String
            Public Simya As String
            Public jCode As String
            Public Jinchal As String
            Public Username As String
            Public gsChk As String
            Public mIlto As Double
            Public Extendcode As String
            Public Gyobu As Integer
            Public Jy7 As String
            Public OldJyAuto As Long
            Public Hyul1 As String
            Public Hyul2 As String
            Public Hyul3 As String
            Public dpCode As String
            Public Chim As String
            Public jrAuto As Long
            Public Basis As String
            Public Htoyak As Double
            Public Jy6 As String
            Public OrderDay As String
            Public Yuhyung As String
            Public seCode As String
            Public Ymd As String
            Public DC As String
            Public Gasan As String
            Public SutakKiho As String
            Public bIlto As Double
            Public mcAuto As Long
            Public spCode As String
            Public JGubun As String
            Public Jy1 As String
            Public TewonYak As String
            Public OrderChongto As Integer
            Public Saup As String
            Public Amp As String
            Public Jy37 As String
            Public NotPulv As String
            Public gubun As String
            Public BaseIlto As Double
            Public Etc13 As String
            Public Jy16 As String
            Public Jy28 As String
            Public Send As String
            Public Yewe As String
            Public pIlto As Double
            Public weChk As String
            Public ybChasu As String
            Public ActingTime As String
            Public Etc2 As String
            Public Giwang As String
            Public Jy12 As String
            Public Jy13 As String
            Public Jy17 As String
            Public Jy34 As String
            Public Jy35 As String
            Public NotJumsu As String
            Public Sutakgu As String
            Public orderNumber As String
            Public pojang As String
            Public smChk As String
            Public Gumsaymd As String
            Public Jy8 As String
            Public OldJy As Integer
            Public Yoyangno As String
            Public buBCode As String
            Public ghChk As String
            Public AddPct As Integer
            Public Bigup As String
            Public Bohoon As String
            Public ChangeOrder As String
            Public Changeymd As String
            Public Jumsu As String
            Public Jy14 As String
            Public Jy15 As String
            Public Jy21 As String
            Public Jy22 As String
            Public Jy23 As String
            Public Jy24 As String
            Public Jy27 As String
            Public Jy39 As String
            Public Jy5 As String
            Public Kumak As String
            Public MinusPct As Integer
            Public NotLDRG As String
            Public Tejang As Double
            Public dIlto As Double
            Public lIlto As Double
            Public maChk As String
            Public naiChk As String
            Public noinChk As String
            Public onlyMedicalJumsu As String
            Public rIlto As Double
            Public xrayChk As String
            Public ycodeChk As String
            Public Etc18 As String
            Public Jy11 As String
            Public Jy29 As String
            Public Kind As String
            Public dcDate As String
            Public pHaesu As Integer
            Public spMyung As String
            Public Age As String
            Public AgeDanwi As String
            Public Dur As String
            Public Etc11 As String
            Public Etc3 As String
            Public Gongsang As String
            Public JunyongMyung As String
            Public Jy10 As String
            Public Jy20 As String
            Public Neuro As String
            Public OrderListStr As String
            Public dCode As String
            Public dcUser As String
            Public durNumber As String
            Public inCert As String
            Public jyEtc15 As String
            Public obj As Object
            Public pChongto As Integer
            Public pWecode As String
            Public pYongbup As String
            Public phCode As String
            Public pmCode As String
            Public Changed As String
            Public ChildIlto1 As String
            Public ChildIlto2 As String
            Public ChildIlto3 As String
            Public ChildIlto4 As String
            Public Etc10 As String
            Public Etc7 As String
            Public Etc8 As String
            Public Etc9 As String
            Public Jy25 As String
            Public ListolR As List(Of OrderlistRecord)
            Public NotReChongto As String
            Public OrderCount As String
            Public ReIn As String
            Public docDate As String
            Public docUser As String
            Public hemoNot As String
            Public inputNs As Boolean
            Public mcCode As String
            Public npNot As String
            Public oChamgo As String
            Public oChongto As Integer
            Public oExtendcode As String
            Public oGiwang As String
            Public oGonghyu As String
            Public oGsChk As String
            Public oGu As String
            Public oHaesu As Integer
            Public oIlto As Double
            Public oNotPulv As String
            Public oSend As String
            Public oSimya As String
            Public oStat As String
            Public oWecode As String
            Public oYongbup As String
            Public odpCode As String
            Public odpGubun As String
            Public overNot As String
            Public pChamgo As String
            Public pExtendcode As String
            Public pGiwang As String
            Public pGonghyu As String
            Public pGu As String
            Public pSend As String
            Public pSimya As String
            Public pStat As String
            Public pYsCode As String
            Public pdpCode As String
            Public pdpGubun As String
            Public satChk As String
            Public upUser As String
            Public ysGu As String
            Public CanSendToJusasil As Boolean
            Public CanSendToYakguk As Boolean
            Public Etc25 As String
            Public Etc6 As String
            Public IsJusaBuCode As Boolean
            Public IsYakgukBuCode As Boolean
            Public CanSendToJiwon As Boolean
            Public JyInserted As Boolean
            Public ChChanged As Boolean
            Public jyEtc2 As String
            Public oAuto As Double
            Public pgName As String
            Public Jy30 As String
            Public actCert As String
            Public actDate As String
            Public actUser As String
            Public dcCert As String
            Public docCert As String
            Public maxIlto As Double
            Public oBasis As String
            Public oChim As String
            Public oHyul1 As String
            Public oHyul2 As String
            Public oHyul3 As String
            Public oSeCode As String
            Public pActingTime As String
            Public pGsChk As String
            Public pJunyongMyung As String
            Public pNotPulv As String
            Public puCert As String
            Public puDate As String
            Public puUser As String
            Public upCert As String
            Public Chart As String
            ''' <summary>Fills the record from a row of a jy table: each field from its jy_ column of the same name, where the row has it.</summary>
            Public Sub New(ro As DataRow)
                Dim t = Function(c As String) If(ro.Table.Columns.Contains("jy_" & c), Trim(ro("jy_" & c) & ""), "")
                Dim d = Function(c As String) Val(t(c))
                Dim i = Function(c As String) CInt(Val(t(c)))
                Dim l = Function(c As String) CLng(Val(t(c)))
                Dim b = Function(c As String) t(c) = "1" OrElse t(c).ToLower() = "true"
                hCode = t("hcode") : ysCode = t("yscode") : Yongbup = t("yongbup") : Myung = t("myung") : Gu = t("gu") : Ilto = d("ilto")
                Auto = l("auto") : mCode = t("mcode") : Chongto = i("chongto") : Haesu = i("haesu") : yCode = t("ycode") : bCode = t("bcode")
                Wecode = t("wecode") : Chamgo = t("chamgo") : Sungbun = t("sungbun") : Bs = t("bs") : Dup = i("dup") : Danga = d("danga")
                Yakgu = t("yakgu") : dpGubun = t("dpgubun") : Simya = t("simya") : jCode = t("jcode") : Jinchal = t("jinchal") : Username = t("username")
                gsChk = t("gschk") : mIlto = d("milto") : Extendcode = t("extendcode") : Gyobu = i("gyobu") : Jy7 = t("jy7") : OldJyAuto = l("oldjyauto")
                Hyul1 = t("hyul1") : Hyul2 = t("hyul2") : Hyul3 = t("hyul3") : dpCode = t("dpcode") : Chim = t("chim") : jrAuto = l("jrauto")
                Basis = t("basis") : Htoyak = d("htoyak") : Jy6 = t("jy6") : OrderDay = t("orderday") : Yuhyung = t("yuhyung") : seCode = t("secode")
                Ymd = t("ymd") : DC = t("dc") : Gasan = t("gasan") : SutakKiho = t("sutakkiho") : bIlto = d("bilto") : mcAuto = l("mcauto")
                spCode = t("spcode") : JGubun = t("jgubun") : Jy1 = t("jy1") : TewonYak = t("tewonyak") : OrderChongto = i("orderchongto") : Saup = t("saup")
                Amp = t("amp") : Jy37 = t("jy37") : NotPulv = t("notpulv") : gubun = t("gubun") : BaseIlto = d("baseilto") : Etc13 = t("etc13")
                Jy16 = t("jy16") : Jy28 = t("jy28") : Send = t("send") : Yewe = t("yewe") : pIlto = d("pilto") : weChk = t("wechk")
                ybChasu = t("ybchasu") : ActingTime = t("actingtime") : Etc2 = t("etc2") : Giwang = t("giwang") : Jy12 = t("jy12") : Jy13 = t("jy13")
                Jy17 = t("jy17") : Jy34 = t("jy34") : Jy35 = t("jy35") : NotJumsu = t("notjumsu") : Sutakgu = t("sutakgu") : orderNumber = t("ordernumber")
                pojang = t("pojang") : smChk = t("smchk") : Gumsaymd = t("gumsaymd") : Jy8 = t("jy8") : OldJy = i("oldjy") : Yoyangno = t("yoyangno")
                buBCode = t("bubcode") : ghChk = t("ghchk") : AddPct = i("addpct") : Bigup = t("bigup") : Bohoon = t("bohoon") : ChangeOrder = t("changeorder")
                Changeymd = t("changeymd") : Jumsu = t("jumsu") : Jy14 = t("jy14") : Jy15 = t("jy15") : Jy21 = t("jy21") : Jy22 = t("jy22")
                Jy23 = t("jy23") : Jy24 = t("jy24") : Jy27 = t("jy27") : Jy39 = t("jy39") : Jy5 = t("jy5") : Kumak = t("kumak")
                MinusPct = i("minuspct") : NotLDRG = t("notldrg") : Tejang = d("tejang") : dIlto = d("dilto") : lIlto = d("lilto") : maChk = t("machk")
                naiChk = t("naichk") : noinChk = t("noinchk") : onlyMedicalJumsu = t("onlymedicaljumsu") : rIlto = d("rilto") : xrayChk = t("xraychk") : ycodeChk = t("ycodechk")
                Etc18 = t("etc18") : Jy11 = t("jy11") : Jy29 = t("jy29") : Kind = t("kind") : dcDate = t("dcdate") : pHaesu = i("phaesu")
                spMyung = t("spmyung") : Age = t("age") : AgeDanwi = t("agedanwi") : Dur = t("dur") : Etc11 = t("etc11") : Etc3 = t("etc3")
                Gongsang = t("gongsang") : JunyongMyung = t("junyongmyung") : Jy10 = t("jy10") : Jy20 = t("jy20") : Neuro = t("neuro") : OrderListStr = t("orderliststr")
                dCode = t("dcode") : dcUser = t("dcuser") : durNumber = t("durnumber") : inCert = t("incert") : jyEtc15 = t("jyetc15") : pChongto = i("pchongto")
                pWecode = t("pwecode") : pYongbup = t("pyongbup") : phCode = t("phcode") : pmCode = t("pmcode") : Changed = t("changed") : ChildIlto1 = t("childilto1")
                ChildIlto2 = t("childilto2") : ChildIlto3 = t("childilto3") : ChildIlto4 = t("childilto4") : Etc10 = t("etc10") : Etc7 = t("etc7") : Etc8 = t("etc8")
                Etc9 = t("etc9") : Jy25 = t("jy25") : NotReChongto = t("notrechongto") : OrderCount = t("ordercount") : ReIn = t("rein") : docDate = t("docdate")
                docUser = t("docuser") : hemoNot = t("hemonot") : inputNs = b("inputns") : mcCode = t("mccode") : npNot = t("npnot") : oChamgo = t("ochamgo")
                oChongto = i("ochongto") : oExtendcode = t("oextendcode") : oGiwang = t("ogiwang") : oGonghyu = t("ogonghyu") : oGsChk = t("ogschk") : oGu = t("ogu")
                oHaesu = i("ohaesu") : oIlto = d("oilto") : oNotPulv = t("onotpulv") : oSend = t("osend") : oSimya = t("osimya") : oStat = t("ostat")
                oWecode = t("owecode") : oYongbup = t("oyongbup") : odpCode = t("odpcode") : odpGubun = t("odpgubun") : overNot = t("overnot") : pChamgo = t("pchamgo")
                pExtendcode = t("pextendcode") : pGiwang = t("pgiwang") : pGonghyu = t("pgonghyu") : pGu = t("pgu") : pSend = t("psend") : pSimya = t("psimya")
                pStat = t("pstat") : pYsCode = t("pyscode") : pdpCode = t("pdpcode") : pdpGubun = t("pdpgubun") : satChk = t("satchk") : upUser = t("upuser")
                ysGu = t("ysgu") : CanSendToJusasil = b("cansendtojusasil") : CanSendToYakguk = b("cansendtoyakguk") : Etc25 = t("etc25") : Etc6 = t("etc6") : IsJusaBuCode = b("isjusabucode")
                IsYakgukBuCode = b("isyakgukbucode") : Jy30 = t("jy30") : actCert = t("actcert") : actDate = t("actdate") : actUser = t("actuser") : dcCert = t("dccert")
                docCert = t("doccert") : maxIlto = d("maxilto") : oBasis = t("obasis") : oChim = t("ochim") : oHyul1 = t("ohyul1") : oHyul2 = t("ohyul2")
                oHyul3 = t("ohyul3") : oSeCode = t("osecode") : pActingTime = t("pactingtime") : pGsChk = t("pgschk") : pJunyongMyung = t("pjunyongmyung") : pNotPulv = t("pnotpulv")
                puCert = t("pucert") : puDate = t("pudate") : puUser = t("puuser") : upCert = t("upcert") : Chart = t("chart")
            End Sub
            ''' <summary>One change of an order (처방 변경내용), kept in jy_etc22.</summary>
            Public Class OrderlistRecord
                Public Gubun As String = ""
                Public Code As String = ""
                Public Myung As String = ""
                Public Neyong As String = ""
                Public Ymd As String = ""
            End Class
            ''' <summary>Clears the record: text fields to "", the rest to their zero value.</summary>
            Public Sub Initialize()
                hCode = "" : ysCode = "" : Yongbup = "" : Myung = "" : Gu = "" : mCode = "" : yCode = "" : bCode = ""
                Wecode = "" : Chamgo = "" : Sungbun = "" : Bs = "" : Yakgu = "" : dpGubun = "" : Simya = "" : jCode = ""
                Jinchal = "" : Username = "" : gsChk = "" : Extendcode = "" : Jy7 = "" : Hyul1 = "" : Hyul2 = "" : Hyul3 = ""
                dpCode = "" : Chim = "" : Basis = "" : Jy6 = "" : OrderDay = "" : Yuhyung = "" : seCode = "" : Ymd = ""
                DC = "" : Gasan = "" : SutakKiho = "" : spCode = "" : JGubun = "" : Jy1 = "" : TewonYak = "" : Saup = ""
                Amp = "" : Jy37 = "" : NotPulv = "" : gubun = "" : Etc13 = "" : Jy16 = "" : Jy28 = "" : Send = ""
                Yewe = "" : weChk = "" : ybChasu = "" : ActingTime = "" : Etc2 = "" : Giwang = "" : Jy12 = "" : Jy13 = ""
                Jy17 = "" : Jy34 = "" : Jy35 = "" : NotJumsu = "" : Sutakgu = "" : orderNumber = "" : pojang = "" : smChk = ""
                Gumsaymd = "" : Jy8 = "" : Yoyangno = "" : buBCode = "" : ghChk = "" : Bigup = "" : Bohoon = "" : ChangeOrder = ""
                Changeymd = "" : Jumsu = "" : Jy14 = "" : Jy15 = "" : Jy21 = "" : Jy22 = "" : Jy23 = "" : Jy24 = ""
                Jy27 = "" : Jy39 = "" : Jy5 = "" : Kumak = "" : NotLDRG = "" : maChk = "" : naiChk = "" : noinChk = ""
                onlyMedicalJumsu = "" : xrayChk = "" : ycodeChk = "" : Etc18 = "" : Jy11 = "" : Jy29 = "" : Kind = "" : dcDate = ""
                spMyung = "" : Age = "" : AgeDanwi = "" : Dur = "" : Etc11 = "" : Etc3 = "" : Gongsang = "" : JunyongMyung = ""
                Jy10 = "" : Jy20 = "" : Neuro = "" : OrderListStr = "" : dCode = "" : dcUser = "" : durNumber = "" : inCert = ""
                jyEtc15 = "" : pWecode = "" : pYongbup = "" : phCode = "" : pmCode = "" : Changed = "" : ChildIlto1 = "" : ChildIlto2 = ""
                ChildIlto3 = "" : ChildIlto4 = "" : Etc10 = "" : Etc7 = "" : Etc8 = "" : Etc9 = "" : Jy25 = "" : NotReChongto = ""
                OrderCount = "" : ReIn = "" : docDate = "" : docUser = "" : hemoNot = "" : mcCode = "" : npNot = "" : oChamgo = ""
                oExtendcode = "" : oGiwang = "" : oGonghyu = "" : oGsChk = "" : oGu = "" : oNotPulv = "" : oSend = "" : oSimya = ""
                oStat = "" : oWecode = "" : oYongbup = "" : odpCode = "" : odpGubun = "" : overNot = "" : pChamgo = "" : pExtendcode = ""
                pGiwang = "" : pGonghyu = "" : pGu = "" : pSend = "" : pSimya = "" : pStat = "" : pYsCode = "" : pdpCode = ""
                pdpGubun = "" : satChk = "" : upUser = "" : ysGu = "" : Etc25 = "" : Etc6 = "" : Jy30 = "" : actCert = ""
                actDate = "" : actUser = "" : dcCert = "" : docCert = "" : oBasis = "" : oChim = "" : oHyul1 = "" : oHyul2 = ""
                oHyul3 = "" : oSeCode = "" : pActingTime = "" : pGsChk = "" : pJunyongMyung = "" : pNotPulv = "" : puCert = "" : puDate = ""
                puUser = "" : upCert = ""
            End Sub
        End Structure
    End Class
End Namespace
