Imports cspCalculateStructure
Imports cspModCommon

Partial Public Class frmPrescriptions
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Saves every row of ojrsR.jyR for one visit record. Each row is numbered, then written to the
    ''' jy table by update or insert, plus the ji table where the insurance mode applies. The row
    ''' also triggers its related saves (relation, blood, herbal, medindate). After the loop come
    ''' the follow-up calls (gdSave, order messages, jr flag updates). Every path that reaches the
    ''' end returns True. saveGubun 3 switches sequence lookups to the chart-based queries and calls
    ''' syTableInsert with "T" instead of "A".
    ''' </summary>
    Private Function jySave(ByRef ojrsR As modDataSeek.jinryoRecords, Ymd As String, Optional saveGubun As Integer = 0, Optional serverTime As String = "", Optional Another_ChojaeChange As String = Nothing, Optional JdTabTag As String = "") As Boolean
        Dim saveCtx As SaveContext
        Dim orderChanged As Boolean
        Dim itemCtx As ItemContext
        Dim actingCtx As ActingContext
        ' saveCtx.DateText carries serverTime to jyTableInsert, syTableInsert, MdJGubunActingSave
        ' and, through itemCtx.User, to jiTableInsert, so all rows of one save share the same time
        ' text.
        saveCtx = New SaveContext(saveCtx)
        saveCtx.Owner = Me
        saveCtx.DateText = serverTime
        Dim sql As String
        ' These flags and message texts build up across all rows in the loop and are read after it
        ' to decide which messages to send and whether Jr12 changes.
        Dim hasOldOrder As Boolean = False
        Dim hasNewOrder As Boolean = False
        Dim relationChanged As Boolean = False
        Dim bcode01Changed As Boolean = False
        Dim sendLabMessage As Boolean = False
        Dim bcode03Changed As Boolean = False
        Dim sendRadiologyMessage As Boolean = False
        Dim resetBs As Boolean = False
        Dim seqNo As Integer = 0
        Dim jiAuto As Double = 0
        Dim jiSeq As Integer = 0
        Dim maxJiSeq As Integer = 0
        Dim oldMcAuto As Integer = 0
        Dim newMcAuto As Integer = 0
        Dim oldJiMcAuto As Integer = 0
        Dim newJiMcAuto As Integer = 0
        ' Starts at 0 so only negative Chongto values can replace it, keeping the most negative
        ' one; rows with -3 and -5 leave -5, and minusGdCheck runs after the loop only if it ends
        ' below -1.
        Dim minChongto As Integer = 0
        Dim newAuto As Double = 0
        Dim jiCode As String = ""
        Dim addOrderText As String = ""
        Dim radiologyMessage As String = ""
        Dim labMessage As String = ""
        Dim jyFlag As String = "N"
        Dim addedAfterJr3 As Boolean = False
        Dim isPickupTab As Boolean = False
        Dim relationMap As New Dictionary(Of String, String)()
        Dim isWard As Boolean = PGNAME = "병동등록"
        Dim jrRec As clsCalculateStructure.jrRecord = ojrsR.jrR
        ' Not computed on the "처방일괄입력" screen, which leaves it False there; otherwise True when
        ' the selected tab's trimmed Tag is "PICKUP" or "ACTING". It is passed to jyTableUpdate.
        If PGNAME <> "처방일괄입력" Then
            isPickupTab = CBool(IIf(Trim(CStr(Public_Main.frmJd_ib.Tab_Main.SelectedTab.Tag)) = "PICKUP" Or Trim(CStr(Public_Main.frmJd_Ib.Tab_Main.SelectedTab.Tag)) = "ACTING", True, False))
        End If
        Dim addOrderNames As List(Of String)
        ' For saveGubun 3, IbwonJinchal is called before any sequence lookup or row save.
        If saveGubun = 3 Then
            modDataSeek.IbwonJinchal(jrRec.Chart, _itemRecord.Ibymd, jrRec.Ymd, _itemRecord.Bscode, "")
        End If
        seqNo = 0
        ' In repeat-day, saveGubun 3 or batch-entry mode, numbering continues after rows already
        ' stored. In every other case seqNo stays 0, so rows get Dup 1, 2, 3 and so on. For
        ' example, if jyMaxDupSeek returns 4, the first saved row gets Dup 5. If the MAXJYSEQ
        ' lookup returns 0, it falls back to seqNo.
        If ojrsR.repeatDay Or saveGubun = 3 Or PGNAME = "처방일괄입력" Then
            If saveGubun = 3 Then
                seqNo = CInt(modDataSeek.jyMaxSeqSeekFromChart(DBNAME, ojrsR.jyTbl, jrRec.Saup, jrRec.Weibgu, jrRec.Chart, jrRec.Yuhyung, jrRec.Jinchal, jrRec.Ymd))
            ElseIf jrRec.Auto <> 0 Then
                seqNo = CInt(modDataSeek.jyMaxDupSeek(DBNAME, ojrsR.jyTbl, jrRec.Saup, jrRec.Auto))
            End If
            If saveGubun = 3 Then
                Public_Main.MAXJYSEQ = modDataSeek.jyMaxSeqSeekFromChart(DBNAME, ojrsR.jyTbl, jrRec.Saup, jrRec.Weibgu, jrRec.Chart, jrRec.Yuhyung, jrRec.Jinchal, jrRec.Ymd)
            Else
                Public_Main.MAXJYSEQ = modDataSeek.jyMaxSeqSeek(DBNAME, ojrsR.jyTbl, jrRec.Saup, jrRec.Auto)
            End If
            If Public_Main.MAXJYSEQ = 0 Then
                Public_Main.MAXJYSEQ = seqNo
            End If
        End If
        maxJiSeq = 0
        ' Same sequence setup for the ji table, done only outside Hanbang, with EmrInsuranceCode
        ' above 0 and Weibgu "1"; maxJiSeq is the counter used later for ji rows whose jiAuto
        ' comes back 0.
        If Not Hanbang AndAlso EmrInsuranceCode > 0 And Trim(jrRec.Weibgu) = "1" Then
            If saveGubun = 3 Then
                maxJiSeq = CInt(modDataSeek.jyMaxSeqSeekFromChart(DBNAME, ojrsR.jiTbl, jrRec.Saup, jrRec.Weibgu, jrRec.Chart, jrRec.Yuhyung, jrRec.Jinchal, jrRec.Ymd))
            ElseIf jrRec.Auto <> 0 Then
                maxJiSeq = CInt(modDataSeek.jyMaxDupSeek(DBNAME, ojrsR.jiTbl, jrRec.Saup, jrRec.Auto))
            End If
            If saveGubun = 3 Then
                Public_Main.MAXJISEQ = modDataSeek.jyMaxSeqSeekFromChart(DBNAME, ojrsR.jiTbl, jrRec.Saup, jrRec.Weibgu, jrRec.Chart, jrRec.Yuhyung, jrRec.Jinchal, jrRec.Ymd)
            Else
                Public_Main.MAXJISEQ = modDataSeek.jyMaxSeqSeek(DBNAME, ojrsR.jiTbl, jrRec.Saup, jrRec.Auto)
            End If
            If Public_Main.MAXJISEQ = 0 Then
                Public_Main.MAXJISEQ = maxJiSeq
            End If
        End If
        ' The visit's medindate rows are deleted first so the REPLACE INTO inside the loop
        ' rebuilds them from the current rows only. The date test is a string comparison, which
        ' orders correctly for fixed-width yyyyMMdd text.
        If Not Hanbang AndAlso Trim(jrRec.Weibgu) = "2" And Trim(jrRec.Ymd) >= "20081001" Then
            sql = String.Format("DELETE FROM medindate " & vbCrLf &
                                "                    WHERE mid_saup = '{0}' " & vbCrLf &
                                "                    AND mid_weibgu = '{1}' " & vbCrLf &
                                "                    AND mid_chart = '{2}' " & vbCrLf &
                                "                    AND mid_yuhyung = '{3}' " & vbCrLf &
                                "                    AND mid_ymd = '{4}' ", jrRec.Saup, jrRec.Weibgu, jrRec.Chart, jrRec.Yuhyung, jrRec.Ymd)
            ' When patient setup kSetup10 is "M" or kSetup28 is "Y", the delete is narrowed to the
            ' current Jinchal, so rows of other Jinchal values on the same date are kept.
            If UCase(Trim(modCommon.PatientSetupRecords(CInt(jrRec.Saup)).kSetup10)) = "M" Or UCase(Trim(modCommon.PatientSetupRecords(CInt(jrRec.Saup)).kSetup28)) = "Y" Then
                sql &= String.Format(" AND mid_jinchal = '{0}' ", jrRec.Jinchal)
            End If
            modCommon.My_EXECUTE(modCommon.DbConnection, sql, modCommon.WSREC.DBDir)
        End If
        addOrderNames = New List(Of String)()
        ' Items points at the same array as ojrsR.jyR, so every field set inside the With block is
        ' seen when ojrsR.jyR(idx) is passed to the table calls below.
        For idx As Integer = 0 To UBound(ojrsR.jyR, 1)
            itemCtx = New ItemContext(itemCtx)
            itemCtx.User = saveCtx
            itemCtx.Items = ojrsR.jyR
            itemCtx.Index = idx
            With itemCtx.Items(itemCtx.Index)
                ' Only rows with Chongto above 0 are saved here. Rows with a ysCode and Chongto
                ' below -1 on Weibgu "1" go to minusOrder. Chongto 0 or -1 rows are not saved.
                If .Chongto > 0 Then
                    ' Repeat-day rows marked jyEtc2 "NO" are skipped before numbering, so they
                    ' take no Dup value.
                    If ojrsR.repeatDay And UCase(.jyEtc2) = "NO" Then
                        Continue For
                    End If
                    If .OldJyAuto > 0 Then
                        hasOldOrder = True
                    End If
                    ' hasOldOrder stays set once any stored row is seen, so only new rows after it
                    ' count as added orders. For rows ordered new, old, new, only the third is
                    ' added to addOrderText and addOrderNames.
                    If hasOldOrder And .OldJyAuto = 0 Then
                        hasNewOrder = True
                        orderChanged = True
                        If Trim(addOrderText) = "" Then
                            ' Each added order becomes one line of slash-separated fields ending
                            ' with the ktMyungSeek name for hCode & "00"; later orders are joined
                            ' with vbCrLf.
                            addOrderText = jrRec.Ymd & "/" & .ysCode & "/" & .Myung & "/" & CStr(.Ilto) & "/" & CStr(.Haesu) & "/" & CStr(.OrderChongto) & "/" & .Yongbup & "/" & modCommon.ktMyungSeek(.hCode & "00")
                        Else
                            addOrderText = addOrderText & vbCrLf & jrRec.Ymd & "/" & .ysCode & "/" & .Myung & "/" & CStr(.Ilto) & "/" & CStr(.Haesu) & "/" & CStr(.OrderChongto) & "/" & .Yongbup & "/" & modCommon.ktMyungSeek(.hCode & "00")
                        End If
                        addOrderNames.Add(modCommon.ktMyungSeek(.hCode & "00"))
                    End If
                    seqNo += 1
                    .Dup = seqNo
                    ' jyFlag becomes "Y" if any saved row has a ysCode with Etc13 "1"; it is
                    ' written to jrR.Jy after the loop.
                    If Trim(.ysCode) <> "" And Trim(.Etc13) = "1" Then
                        jyFlag = "Y"
                    End If
                    ' If Setup206 is not "Y", Bs is forced to "1" and the pickup user, time and
                    ' jyEtc15 are cleared. Otherwise a Bs of "1" or higher stamps puUser and
                    ' puDate once, keeping earlier values.
                    If UCase(modCommon.WSREC.Setup206) <> "Y" Then
                        .Bs = CStr(1)
                        .puUser = ""
                        .puDate = ""
                        .jyEtc15 = ""
                    Else
                        If Trim(.Bs) >= "1" Then
                            If Trim(.puUser) = "" Then
                                .puUser = _currentUser.ID
                            End If
                            If Trim(.puDate) = "" Then
                                .puDate = Format(Now, "yyyyMMddHHmmss")
                            End If
                            .jyEtc15 = "0"
                        Else
                            .puUser = ""
                            .puDate = ""
                            .jyEtc15 = ""
                        End If
                        ' OrElse binds looser than And: batch-entry mode, or a new row while the
                        ' selected tab index is below 2, resets Bs to 0 and clears the pickup
                        ' stamp and bIlto.
                        If PGNAME = "처방일괄입력" OrElse .OldJyAuto = 0 And Public_Main.frmJd_ib.Tab_Main.SelectedTabIndex < 2 Then
                            .Bs = CStr(0)
                            .puUser = ""
                            .puDate = ""
                            .bIlto = 0
                        End If
                    End If
                    ' A stored row whose Ilto, Haesu or Yongbup differs from its p-prefixed
                    ' previous value gets dIlto 2 and counts as a change. This check is skipped
                    ' when the 수납등록픽업비해제 option is on and PGNAME is "수납등록".
                    If .OldJyAuto > 0 And Trim(.ysCode) <> "" Then
                        If Not modCommon.BaseListR.수납등록픽업비해제.사용 OrElse PGNAME <> "수납등록" Then
                            If .Ilto <> CDec(.pIlto) Or .Haesu <> .pHaesu Or Trim(.Yongbup) <> Trim(.pYongbup) Then
                                .dIlto = 2
                                ' Under Setup206 a changed row loses its pickup state (Bs 0), and
                                ' resetBs feeds the added-order message check after the loop.
                                If UCase(modCommon.WSREC.Setup206) = "Y" Then
                                    .Bs = CStr(0)
                                    resetBs = True
                                End If
                                orderChanged = True
                            End If
                        End If
                    End If
                    If Trim(.Username) = "" Then
                        .Username = Trim(_currentUser.ID)
                    End If
                    ' mIlto is renumbered from the shared MAXJYSEQ counter. A row with Gu "M" (or
                    ' Extendcode "M" with Gu "8") starts a group and takes the new number as
                    ' mcAuto. Later rows whose mcAuto equals the head's old number are moved to
                    ' the new one. For example, head mcAuto 3 renumbered to 12 makes following
                    ' rows with mcAuto 3 become 12.
                    If ojrsR.repeatDay Or saveGubun = 3 Or PGNAME = "처방일괄입력" Then
                        Public_Main.MAXJYSEQ = Public_Main.MAXJYSEQ + 1
                        .mIlto = CDbl(Public_Main.MAXJYSEQ)
                        If UCase(.Gu) = "M" Or UCase(.Extendcode) = "M" And Trim(.Gu) = "8" Then
                            oldMcAuto = CInt(.mcAuto)
                            newMcAuto = CInt(Public_Main.MAXJYSEQ)
                            .mcAuto = CDbl(Public_Main.MAXJYSEQ)
                        Else
                            ' A row with mcAuto 0 clears the group mapping. Rows seen while no
                            ' mapping is active are forced to mcAuto 0. Rows whose mcAuto doesn't
                            ' match an active mapping keep their value.
                            If .mcAuto = 0 Then
                                oldMcAuto = 0
                                newMcAuto = 0
                            End If
                            If oldMcAuto > 0 Then
                                If .mcAuto = oldMcAuto Then
                                    .mcAuto = newMcAuto
                                End If
                            Else
                                .mcAuto = 0
                            End If
                        End If
                        If saveGubun <> 3 Then
                            .Username = _currentUser.ID
                        End If
                    End If
                    ' A blank orderNumber is built from mIlto padded to five digits, then
                    ' jrRec.Ymd, then the clock time to milliseconds; mIlto 7 gives a value
                    ' starting "00007".
                    If Trim(.orderNumber) = "" Then
                        .orderNumber = Format(CInt(.mIlto), "00000") & jrRec.Ymd & Format(DateTime.Now, "HHmmssfff")
                    End If
                    ' jyEtc15 is reset to "0" here regardless of the Setup206 branch above. New
                    ' rows get "1" when Jr3 is "1" or higher outside "병동등록", and addedAfterJr3 is
                    ' then set for the message check.
                    .jyEtc15 = "0"
                    If Trim(jrRec.Jr3) >= "1" And .OldJyAuto = 0 AndAlso PGNAME <> "병동등록" Then
                        addedAfterJr3 = True
                        .jyEtc15 = "1"
                    End If
                    ' And binds tighter than Or: the jy save runs when EmrInsuranceCode isn't 2,
                    ' or when it is 2 and Weibgu is "2".
                    If Not (EmrInsuranceCode = 2) Or EmrInsuranceCode = 2 And Trim(jrRec.Weibgu) = "2" Then
                        actingCtx = New ActingContext(actingCtx)
                        actingCtx.List = itemCtx
                        Dim isOutpatient As Boolean = jrRec.Weibgu = "1"
                        ' Acting data is saved only on the Is진료실 screen for Weibgu "1" rows whose
                        ' JGubun is "op".
                        actingCtx.Dirty = Is진료실 AndAlso isOutpatient AndAlso .JGubun = "op"
                        Dim markAction As RowAction = New RowAction(AddressOf actingCtx.MarkActing)
                        ' For stored rows, MarkActing runs only when Bs is 0. Auto is restored
                        ' from OldJyAuto before jyTableUpdate so the update targets the stored
                        ' row. For saveGubun 3, JyInserted and ChChanged are forced so the
                        ' relation saves below still run.
                        If .OldJyAuto > 0 Then
                            If Val(.Bs) = 0 Then
                                markAction.Invoke()
                            End If
                            If saveGubun = 3 Then
                                .JyInserted = True
                                .ChChanged = True
                            End If
                            ' An mIlto of 0 would leave the row unnumbered, so it falls back to
                            ' the row's Dup.
                            If .mIlto = 0 Then
                                .mIlto = .Dup
                            End If
                            .Auto = .OldJyAuto
                            modDataSeek.jyTableUpdate(DBNAME, jrRec, ojrsR.jyR(idx), .JyInserted, ojrsR.jyTbl, ojrsR.syTbl, PGNAME, PJINCHAL, EMRSignAuto, EMRDocSignAuto, _currentUser, Not CanDataUpdate, isWard, isPickupTab, Hanbang, saveGubun, JdTabTag)
                            If actingCtx.Dirty Then
                                MdJGubunActingSave(ojrsR.jyTbl, jrRec, ojrsR.jyR(idx), saveCtx.DateText, True)
                            End If
                        Else
                            ' New rows always run MarkActing and are flagged inserted and changed.
                            ' Auto is replaced by the value jyTableInsert returns, which the ji
                            ' lookup and DeletedUpdate use later.
                            markAction.Invoke()
                            .JyInserted = True
                            .ChChanged = True
                            If modCommon.BaseListR.EMR인증.사용 Then
                                ojrsR.jyR(idx).pgName = PGNAME
                            End If
                            .Auto = modDataSeek.jyTableInsert(DBNAME, jrRec, ojrsR.jyR(idx), ojrsR.jyTbl, PJINCHAL, EMRSignAuto, EMRDocSignAuto, _currentUser.ID, newAuto, Hanbang, saveCtx.DateText)
                            ' The sy row is written only when CanDataUpdate is True, tagged "T"
                            ' for saveGubun 3 and "A" otherwise.
                            If CanDataUpdate Then
                                modDataSeek.syTableInsert(DBNAME, jrRec, ojrsR.jyR(idx), ojrsR.syTbl, If(saveGubun = 3, "T", "A"), PGNAME, PJINCHAL, EMRSignAuto, EMRDocSignAuto, _currentUser.ID, Hanbang, saveCtx.DateText)
                            End If
                            If actingCtx.Dirty Then
                                MdJGubunActingSave(ojrsR.jyTbl, jrRec, ojrsR.jyR(idx), saveCtx.DateText, False)
                            End If
                        End If
                        If .ChChanged Then
                            ' Gu "8" rows, and pharmacy or injection codes that cannot be sent,
                            ' skip the relation saves. Such a stored row on the same date as Ymd
                            ' calls DeletedUpdate only when its Gu has just become "8" or its
                            ' Wecode has been cleared.
                            If .Gu = "8" OrElse (.IsYakgukBuCode AndAlso Not .CanSendToYakguk OrElse .IsJusaBuCode AndAlso Not .CanSendToJusasil) Then
                                If .OldJyAuto <> 0 AndAlso Trim(jrRec.Ymd) = Trim(Ymd) AndAlso (.Gu = "8" And .pGu <> .Gu OrElse .Wecode = "" AndAlso .pWecode <> .Wecode) Then
                                    DeletedUpdate(jrRec.Ymd, jrRec.Auto, jrRec.Saup, jrRec.Weibgu, jrRec.Chart, jrRec.Yuhyung, jrRec.Jinchal, .Auto, .hCode, .mCode, .bCode, .ysCode, .Myung, .Ilto, .Haesu, .Chongto, .Yongbup, ojrsR.jyTbl, ojrsR.jiTbl, ojrsR.syTbl, ojrsR.chTbl, ojrsR.laTbl, "", "", .JGubun, True)
                                End If
                            ElseIf CanDataUpdate Then
                                ' FdSave runs for hCode "02" with an mCode starting with "9" under
                                ' JINSU, except for Gu "M". It is skipped when Setup202 is "Y" and
                                ' the date is on or after Setup203, and for Yuhyung "05" with
                                ' mCode "90" and Gu "1" or higher.
                                If Not (UCase(modCommon.WSREC.Setup202) = "Y" And Trim(jrRec.Ymd) >= Trim(modCommon.WSREC.Setup203)) AndAlso (Trim(.hCode) = "02" And Mid(.mCode, 1, 1) = "9" And JINSU And UCase(.Gu) <> "M") AndAlso Not (Trim(jrRec.Yuhyung) = "05" And Trim(.mCode) = "90" And Trim(.Gu) >= "1") Then
                                    FdSave(jrRec, ojrsR.jyR(idx), jrRec.Ymd, _itemRecord.Bscode)
                                End If
                                If Not Hanbang And Trim(.hCode) = "08" And (Trim(.mCode) = "30" Or Trim(.mCode) = "31" Or Trim(.mCode) = "32") And JINSU Then
                                    BloodOutSave(jrRec, ojrsR.jyR(idx), jrRec.Ymd, _itemRecord.Bscode)
                                End If
                                ' sendTarget is True when NonYn and JINSU agree, both True or both
                                ' False; isJiwonBcode uses string ranges, so "01" through "05"
                                ' plus "09", "20", "22" and "23" qualify.
                                Dim sendTarget As Boolean = modCommon.WSREC.NonYn And JINSU Or Not modCommon.WSREC.NonYn And Not JINSU
                                Dim isJiwonBcode As Boolean = .bCode >= "01" And .bCode <= "05" Or .bCode = "09" Or .bCode = "20" Or .bCode = "22" Or .bCode = "23"
                                If sendTarget And isJiwonBcode And .CanSendToJiwon And .Chongto > 0 Then
                                    RelationSave(jrRec, ojrsR.jyR(idx), jrRec.Ymd, ojrsR.chTbl, ojrsR.laTbl, _currentUser.ID, saveGubun, relationChanged, bcode01Changed, sendLabMessage, bcode03Changed, sendRadiologyMessage, labMessage, radiologyMessage, CStr(newAuto), relationMap)
                                End If
                                ' ToosukRelationSave runs for every changed row that reaches this
                                ' branch, with no send-target or bCode check.
                                ToosukRelationSave(jrRec, ojrsR.jyR(idx), jrRec.Ymd, ojrsR.chTbl, ojrsR.laTbl, _currentUser.ID, saveGubun, relationChanged, bcode01Changed, sendLabMessage, bcode03Changed, sendRadiologyMessage, labMessage, radiologyMessage, CStr(newAuto), relationMap)
                            End If
                        ElseIf (modCommon.WSREC.NonYn And JINSU Or Not modCommon.WSREC.NonYn And Not JINSU) And (Trim(.bCode) >= "01" And Trim(.bCode) <= "05" Or Trim(.bCode) = "09") And .CanSendToJiwon And .Chongto > 0 And Trim(.dpGubun) <> "04" AndAlso .OldJyAuto > 0 Then
                            Select Case Trim(.bCode)
                                Case "01"
                                    bcode01Changed = True
                                Case "03"
                                    bcode03Changed = True
                            End Select
                        End If
                    End If
                    ' In Hanbang mode, cheop data is saved only when the row's OrderDay equals the
                    ' visit date and its cheopList has entries; SaveHerbsRx runs for every saved
                    ' row.
                    If Hanbang Then
                        Dim herbRx As clsCalculateStructure.jyRecord = ojrsR.jyR(idx)
                        If herbRx.OrderDay = jrRec.Ymd AndAlso herbRx.cdR.cheopList IsNot Nothing AndAlso herbRx.cdR.cheopList.Count > 0 Then
                            frmCheopData.CheopDataSave(jrRec, herbRx, _itemRecord, _currentUser.ID)
                        End If
                        SaveHerbsRx(jrRec, herbRx)
                    Else
                        ' In mode 1, jiAutoSeek finds the ji row and Dup becomes its sequence.
                        ' Other modes reuse OldJyAuto and OldJy. A jiAuto of 0 means a new ji row
                        ' numbered from the next maxJiSeq.
                        If jrRec.Weibgu = "1" AndAlso EmrInsuranceCode > 0 And Trim(.ysCode) <> "" Then
                            If EmrInsuranceCode = 1 Then
                                jiAuto = modDataSeek.jiAutoSeek(DBNAME & jrRec.Saup, ojrsR.jiTbl, jrRec.Auto, jrRec.Saup, jrRec.Ymd, .ysCode, .Auto, jiCode)
                                .oAuto = .Auto
                                jiSeq = .Dup
                            Else
                                jiAuto = .OldJyAuto
                                jiSeq = .OldJy
                            End If
                            If jiAuto = 0 Then
                                maxJiSeq += 1
                                jiSeq = maxJiSeq
                            End If
                            ' Repeat-day or saveGubun 3 renumbers mIlto again, now from MAXJISEQ,
                            ' overwriting the jy numbering. It uses the same mcAuto grouping as
                            ' the jy path, except that unmatched rows keep their mcAuto instead of
                            ' being zeroed.
                            If ojrsR.repeatDay Or saveGubun = 3 Then
                                Public_Main.MAXJISEQ = Public_Main.MAXJISEQ + 1
                                .mIlto = CDbl(Public_Main.MAXJISEQ)
                                If UCase(.Gu) = "M" Or UCase(.Extendcode) = "M" And Trim(.Gu) = "8" Then
                                    oldJiMcAuto = CInt(.mcAuto)
                                    newJiMcAuto = CInt(Public_Main.MAXJISEQ)
                                    .mcAuto = CDbl(Public_Main.MAXJISEQ)
                                Else
                                    If .mcAuto = 0 Then
                                        oldJiMcAuto = 0
                                        newJiMcAuto = 0
                                    End If
                                    If oldJiMcAuto > 0 AndAlso .mcAuto = oldJiMcAuto Then
                                        .mcAuto = newJiMcAuto
                                    End If
                                End If
                            ElseIf jiAuto = 0 And .mIlto = 0 Then
                                .mIlto = jiSeq
                            End If
                            ' A found jiAuto updates the existing ji row; otherwise a new row is
                            ' inserted with jiSeq.
                            If jiAuto > 0 Then
                                modDataSeek.jiTableUpdate(DBNAME, jrRec, ojrsR.jyR(idx), jiAuto, jiCode, ojrsR.jiTbl, PJINCHAL, EMRSignAuto, EMRDocSignAuto, _currentUser, Not CanDataUpdate, isWard, EmrInsuranceCode)
                            Else
                                modDataSeek.jiTableInsert(DBNAME, jrRec, ojrsR.jyR(idx), ojrsR.jiTbl, PJINCHAL, jiSeq, EMRSignAuto, EMRDocSignAuto, _currentUser.ID, itemCtx.User.DateText)
                            End If
                        End If
                        ' A medindate row is written for Weibgu "2" rows with hCode "03", mCode
                        ' "10" and a Sungbun. Sungbun characters 1-4 and 7 fill two columns. The
                        ' end date is Ymd plus Chongto-1 days, so Chongto 3 ends two days after
                        ' Ymd.
                        If Trim(jrRec.Weibgu) = "2" And Trim(jrRec.Ymd) >= "20081001" And Trim(.hCode) = "03" And Trim(.mCode) = "10" And Trim(.Sungbun) <> "" And .Chongto >= 1 Then
                            sql = " REPLACE INTO medindate "
                            sql &= " ( mid_saup, mid_weibgu, mid_chart, mid_yuhyung, mid_jinchal, mid_ymd, mid_sungilyun, mid_sungtoyeo, mid_chongto, mid_eymd, mid_etc1"
                            sql &= " , mid_etc2, mid_etc3 ) "
                            sql &= " VALUES "
                            sql = sql & " ( '" & jrRec.Saup & "', '" & jrRec.Weibgu & "', '" & jrRec.Chart & "', '" & jrRec.Yuhyung & "'"
                            sql = sql & " , '" & jrRec.Jinchal & "', '" & jrRec.Ymd & "', '" & Mid(.Sungbun, 1, 4) & "', '" & Mid(.Sungbun, 7, 1) & "'"
                            sql = sql & " , " & CStr(.Chongto) & ", '" & Format(DateAdd("d", .Chongto - 1, modCommon.Dtrim(jrRec.Ymd)), "yyyyMMdd") & "', ' ', ' ', ' ' ) "
                            modCommon.My_EXECUTE(modCommon.DbConnection, sql, modCommon.WSREC.DBDir)
                        End If
                    End If
                ElseIf Trim(.ysCode) <> "" And .Chongto < -1 And Trim(jrRec.Weibgu) = "1" Then
                    If minChongto > .Chongto Then
                        minChongto = .Chongto
                    End If
                    minusOrder(jrRec, jrRec.Ymd, .Chongto, .ysCode, .Myung, .bCode)
                End If
                ' YbSave runs for saved rows whose trimmed ybChasu sorts above "0", outside
                ' Hanbang mode.
                If Not Hanbang AndAlso Trim(.ysCode) <> "" And .Chongto > 0 And Trim(.ybChasu) > "0" Then
                    YbSave(jrRec.Chart, jrRec.Ymd, .ysCode, .ybChasu, .Myung, .mCode, _currentUser.ID)
                End If
            End With
        Next
        ' gd data, the minus check and order messages are processed only when CanDataUpdate is
        ' True, after every row has been saved.
        If CanDataUpdate Then
            modDataSeek.gdSave(_itemRecord, jrRec, Hanbang, JINSU, _currentUser, Ymd, ojrsR.chTbl, ojrsR.tewonDay, jrRec.birthDay, _itemRecord.Bscode, saveGubun, ojrsR.laTbl)
            ActingRecordChecker.gdSave(Hanbang, jrRec.Chart, jrRec.Auto, Ymd)
            If minChongto < -1 Then
                minusGdCheck(jrRec, jrRec.Ymd, minChongto)
            End If
            ' Lab and radiology messages use the texts gathered by the relation saves; radiology
            ' is skipped in Hanbang mode.
            If JINSU Then
                Dim msgManager As AddOrderMessageManager = New AddOrderMessageManager(jrRec, _currentUser.ID)
                If sendLabMessage Then
                    msgManager.SendMessage(AddOrderMessageKind.Laboratory, labMessage)
                End If
                If Not Hanbang And sendRadiologyMessage Then
                    msgManager.SendMessage(AddOrderMessageKind.Radiology, radiologyMessage)
                End If
                ' In effect the added-order message is sent only outside "병동등록", for Weibgu "1",
                ' when repeat-day or a new row after a stored one produced non-blank addOrderText.
                If PGNAME <> "병동등록" AndAlso Trim(jrRec.Weibgu) = "1" AndAlso (ojrsR.repeatDay Or hasNewOrder Or resetBs Or addedAfterJr3) AndAlso ((ojrsR.repeatDay Or hasNewOrder) And Trim(addOrderText) <> "") Then
                    msgManager.SendMessage(AddOrderMessageKind.AddedOrder, addOrderText, _itemRecord.Bscode, addOrderNames)
                End If
            End If
        End If
        ojrsR.jrR.Jy = jyFlag
        ' A Jr12 of "2" is set back to "1" when a new row followed a stored one or a stored row's
        ' Ilto, Haesu or Yongbup changed.
        If orderChanged And Trim(jrRec.Jr12) = "2" Then
            ojrsR.jrR.Jr12 = "1"
        End If
        If ojrsR.jrR.Weibgu = "1" Then
            JrUpdate_Etc(ojrsR)
            JrDCUpdate_Etc(ojrsR)
        End If
        ' The chojae update and jrInfoAdd are skipped when Setup4 is "Y" and the last four
        ' characters of PGNAME are "처방등록".
        If Not (modCommon.WSREC.Setup4 = "Y" And Strings.Right(PGNAME, 4) = "처방등록") Then
            jr_Another_ChojaeUpdate(JRTABLE, DBNAME, jrRec, Ymd, Another_ChojaeChange, jrRec.Chojae, PGNAME, Hanbang)
            modCommon.jrInfoAdd(DBNAME & jrRec.Saup, ojrsR.jrTbl, ojrsR.jyTbl, jrRec.Saup, jrRec.Weibgu, jrRec.Chart, jrRec.Yuhyung, jrRec.Jinchal, jrRec.Ymd)
        End If
        Return True
    End Function
End Class
