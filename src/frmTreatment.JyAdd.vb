Imports cspCalculateStructure.clsCalculateStructure
Imports cspVarSetup.clsVarSetup
Imports cspModCommon
Imports MySql.Data.MySqlClient

Partial Public Class frmTreatment
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Saves one ordered item for the current patient and returns its jy row id, or 0 when ysSeek
    ''' rejects the code. A jyAuto above 0 takes the update path, which only changes the quantity on
    ''' rows that already exist. A jyAuto of 0 or less inserts new rows into jy, sy and, depending
    ''' on setup flags, ji, md and mdlog, then updates the jr row. CurrentPatient must already be
    ''' loaded, because every statement takes its saup, chart and dates from it.
    ''' </summary>
    Private Function jyAdd(ByVal jyAuto As Double,
                           ByVal jrAuto As Double,
                           ByVal ysCode As String,
                           ByVal ysMyung As String,
                           ByVal Ilto As Double,
                           ByVal Gonghyu As String,
                           ByVal Nurse As String,
                           ByVal cTime As String,
                           Optional Jr3 As String = "",
                           Optional Jr4 As String = "",
                           Optional Jr12 As String = "") As Double

        Dim mSql As String
        Dim jrTB As String
        Dim jyTB As String
        Dim jiTB As String
        Dim syTB As String
        Dim Dup As Integer
        Dim jy As jyRecord
        Dim iREC2 As userRecord

        Dim maxIlto As Integer
        Dim maxDup As Integer

        Dim syDup As Integer

        ' ysSeek fills this record below, and its fields supply the values of every insert on the
        ' new-item path.
        jy = New jyRecord
        ' The logged-in user record: ID goes into the audit and deletion columns, and Name goes
        ' into md_user1.
        iREC2 = Public_Main.mUsrR

        ' The monthly table names come from the first six characters of CurrentPatient.Ymd, so an
        ' Ymd shaped YYYYMMDD selects jrYYYYMM, jyYYYYMM, jiYYYYMM and syYYYYMM. All four
        ' statements on one call therefore hit the same month.
        jrTB = "jr" & Microsoft.VisualBasic.Left(CurrentPatient.Ymd, 6)
        jyTB = "jy" & Microsoft.VisualBasic.Left(CurrentPatient.Ymd, 6)
        jiTB = "ji" & Microsoft.VisualBasic.Left(CurrentPatient.Ymd, 6)
        syTB = "sy" & Microsoft.VisualBasic.Left(CurrentPatient.Ymd, 6)

        ' Update path: only jy_ilto and the jy_etc3 timestamp change. The WHERE also checks chart
        ' and code, so a jyAuto belonging to another patient or item matches no row.
        If jyAuto > 0 Then

            mSql = " UPDATE " & jyTB & " SET "
            mSql = mSql & " jy_ilto = " & Ilto & ", "
            mSql = mSql & " jy_etc3 = DATE_FORMAT(now(),'%Y%m%d%H%i%s') "
            mSql = mSql & " WHERE jy_auto = " & jyAuto & " "
            mSql = mSql & " AND jy_chart = '" & SqlText(CurrentPatient.Chart) & "' "
            mSql = mSql & " AND jy_yscode = '" & SqlText(ysCode) & "' "
            Call My_EXECUTE(DbConnection, mSql, DBNAME & CurrentPatient.Saup)

            ' This matches on sy_jyauto alone, so every sy row linked to the item gets gubun 'R'
            ' and the deleting user and time. No new sy row is written on this path.
            mSql = " UPDATE " & syTB & " SET "
            mSql = mSql & " sy_gubun = 'R', "
            mSql = mSql & " sy_deleteuser = '" & iREC2.ID & "', "
            mSql = mSql & " sy_deletetime = DATE_FORMAT(now(),'%Y%m%d%H%i%s'), "
            mSql = mSql & " sy_etc5 = '" & "간호처치기록지" & "' "
            mSql = mSql & " WHERE sy_jyauto = " & jyAuto & " "
            Call My_EXECUTE(DbConnection, mSql, DBNAME & CurrentPatient.Saup)

            ' ji rows point back to their jy row through jy_oauto, not jy_auto, so that column is
            ' the match key here.
            If UCase(WSREC.Setup204) = "Y" Then

                mSql = " UPDATE " & jiTB & " SET "
                mSql = mSql & " jy_ilto = " & Ilto & ", "
                mSql = mSql & " jy_etc3 = DATE_FORMAT(now(),'%Y%m%d%H%i%s') "
                mSql = mSql & " WHERE jy_oauto = " & jyAuto & " "
                mSql = mSql & " AND jy_chart = '" & SqlText(CurrentPatient.Chart) & "' "
                mSql = mSql & " AND jy_yscode = '" & SqlText(ysCode) & "' "
                Call My_EXECUTE(DbConnection, mSql, DBNAME & CurrentPatient.Saup)

            End If

            ' md lives in the database named by WSREC.DBDir, not in DBNAME plus saup like the
            ' monthly tables.
            If UCase(WSREC.Setup206) = "Y" Then

                mSql = " UPDATE md SET "
                mSql = mSql & " md_ilto = " & Ilto & " "
                mSql = mSql & " WHERE md_jyauto = " & jyAuto & " "
                mSql = mSql & " AND md_chart = '" & SqlText(CurrentPatient.Chart) & "' "
                mSql = mSql & " AND md_yscode = '" & SqlText(ysCode) & "' "
                Call My_EXECUTE(DbConnection, mSql, WSREC.DBDir)

            End If

            ' Returning here skips the jr_etc3, jr_etc4 and jr_etc12 updates at the end, which run
            ' only when a new item is added.
            jyAdd = jyAuto
            Exit Function

        End If
        ' ysSeek resolves the code into jy. When it returns False, the function returns 0 before
        ' any statement has run, so nothing is written.
        If ysSeek(ysCode, ysMyung, Ilto, CurrentPatient.Ymd, Gonghyu, CurrentPatient.Yuhyung, jy, Public_Main.mUsrR.ID) = False Then
            jyAdd = 0
            Exit Function
        End If
        ' Dup is written as jy_dup, sy_dup and the ji jy_dup, and jyAutoSeek later uses it to find
        ' the inserted row again. It is also the fallback sequence when the jr row has no items
        ' yet.
        Dup = jyDupSeek(jyTB)

        ' The sequence stored in mIlto continues from the highest one already recorded for this
        ' jrAuto. For example, if jyMaxSeqSeek returns 4, mIlto becomes 5. If it returns 0, Dup is
        ' used instead. This overwrites any mIlto that ysSeek set.
        maxDup = jyMaxSeqSeek(DBNAME, jyTB, CurrentPatient.Saup, jrAuto)
        If maxDup = 0 Then
            maxDup = Dup
        Else
            maxDup = maxDup + 1
        End If

        jy.mIlto = maxDup
        ' Jy10 and Jy11 both hold the user ID, a tab and a local yyyyMMddHHmmss stamp. Jy10 is
        ' written to jy_etc1 and Jy11 to jy_etc5.
        jy.Jy10 = iREC2.ID & vbTab & Format(Now, "yyyyMMddHHmmss")
        jy.Jy11 = iREC2.ID & vbTab & Format(Now, "yyyyMMddHHmmss")
        ' The order number is mIlto padded to five digits, then Ymd, then the time as HHmmssfff.
        ' With mIlto 5 and an eight-character Ymd, that gives "00005", the date and nine time
        ' digits, 22 characters in all.
        jy.orderNumber = Format(jy.mIlto, "00000") & CurrentPatient.Ymd & Format(DateTime.Now, "HHmmssfff")

        ' jy_auto is sent as NULL so the server assigns the id. Columns and values are matched
        ' only by position, so any added column needs a value at the same place. jy_etc4 receives
        ' Jy6, Jy7 and Jy8 joined together, and jy_etc2 receives the server time.
        mSql = " REPLACE INTO " & jyTB & " "
        mSql = mSql & " ( jy_auto, jy_jrauto, jy_saup, jy_weibgu, jy_chart, jy_yuhyung, jy_jinchal, jy_dd, jy_ymd, jy_dup, jy_mcauto, jy_yscode, jy_myung, jy_gu, jy_wecode, jy_hcode, jy_mcode, jy_danga, "
        mSql = mSql & " jy_jumsu, jy_ilto, jy_haesu, jy_chongto, jy_htoyak, jy_yongbup, jy_simya, jy_extendcode, jy_gyobu, jy_kumak, jy_gumymd, jy_changeymd, jy_gschk, jy_username, jy_giwang, jy_dpgubun, "
        mSql = mSql & " jy_dpcode, jy_sutakkiho, jy_send, jy_bcode, jy_jcode, jy_chamgo, jy_bs, jy_rilto, jy_milto, jy_lilto, jy_dilto, jy_bilto, jy_ybchasu, jy_etc1, jy_etc2, jy_etc3, jy_etc4, jy_etc5, jy_dc, "
        mSql = mSql & " jy_orderday, jy_orderchongto, jy_tewonyak, jy_ogu, jy_owecode, jy_oilto, jy_ohaesu, jy_ochongto, jy_oyongbup, jy_osimya, jy_ogonghyu, jy_ostat, jy_ogschk, jy_oextendcode, jy_ochamgo, "
        mSql = mSql & " jy_ogiwang, jy_odpgubun, jy_odpcode, jy_osend, jy_docdate, jy_dcdate, jy_pudate, jy_actdate, jy_docuser, jy_upuser, jy_dcuser, jy_puuser, jy_actuser, jy_insign, jy_docsign, jy_upsign, "
        mSql = mSql & " jy_dcsign, jy_pusign, jy_actsign, jy_incert, jy_doccert, jy_upcert, jy_dccert, jy_pucert, jy_actcert, jy_etc6, jy_etc7, jy_etc8, jy_etc9, jy_etc10, jy_etc11, jy_etc12, jy_etc13, jy_etc14, "
        mSql = mSql & " jy_etc15, jy_ordernumber ) "
        mSql = mSql & " VALUES ( "
        mSql = mSql & " NULL, " & jrAuto & ", '" & CurrentPatient.Saup & "', '1', '" & CurrentPatient.Chart & "', '" & CurrentPatient.Yuhyung & "', '" & CurrentPatient.Jinchal & "', '" & Microsoft.VisualBasic.Right(CurrentPatient.Ymd, 2) & "', '" & CurrentPatient.Ymd & "', " & Dup & ", "
        mSql = mSql & " " & jy.mcAuto & ", '" & SqlText(jy.ysCode) & "', '" & SqlText(GetStr(jy.Myung, 0)) & "', '" & jy.Gu & "', '" & jy.Wecode & "', '" & jy.hCode & "', '" & jy.mCode & "', " & jy.Danga & ", " & jy.Jumsu & ", " & jy.Ilto & ", "
        mSql = mSql & " " & jy.Haesu & ", " & jy.Chongto & ", " & jy.Htoyak & ", '" & jy.Yongbup & "', '" & jy.Simya & "', '" & jy.Extendcode & "', " & jy.Gyobu & ", " & jy.Kumak & ", '" & jy.Gumsaymd & "', '" & jy.Changeymd & "', "
        mSql = mSql & " '" & jy.gsChk & "', '" & jy.Username & "', '" & jy.Giwang & "', '" & jy.dpGubun & "', '" & jy.dpCode & "', '" & jy.SutakKiho & "', '" & jy.Send & "', '" & jy.bCode & "', '" & jy.jCode & "', '" & SqlText(jy.Chamgo) & "', "
        mSql = mSql & " '" & jy.Bs & "', " & jy.rIlto & ", " & jy.mIlto & ", " & jy.lIlto & ", " & jy.dIlto & ", " & jy.bIlto & ", '" & jy.ybChasu & "', '" & jy.Jy10 & "', DATE_FORMAT(now(),'%Y%m%d%H%i%s'), '', "
        mSql = mSql & " '" & jy.Jy6 & jy.Jy7 & jy.Jy8 & "', '" & jy.Jy11 & "', '0', '" & CurrentPatient.Ymd & "', " & jy.Chongto & ", '" & jy.TewonYak & "', '', '', 0, 0, 0, '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', "
        mSql = mSql & " '', '', '', '', NULL, NULL, NULL, NULL, NULL, NULL, '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '" & jy.orderNumber & "' ) "
        Call My_EXECUTE(DbConnection, mSql, DBNAME & CurrentPatient.Saup)

        ' The executed statement does not give back the new id, so it is read back by jr row,
        ' saup, date, Dup and code. The id found here becomes the link value for sy, ji, md and
        ' mdlog, and it is also the return value.
        jyAuto = jyAutoSeek(DBNAME, jyTB, jrAuto, CurrentPatient.Saup, CurrentPatient.Ymd, Dup, jy.ysCode)

        ' The new sy row has gubun 'A', the server time in sy_time and the new jy id in sy_jyauto.
        ' The update path marks these rows 'R'. The fixed label goes to sy_etc4 and COMNAME to
        ' sy_etc5, and sy_username takes the logged-in user ID, not jy.Username.
        mSql = " REPLACE INTO " & syTB & " "
        mSql = mSql & " ( sy_jyauto, sy_saup, sy_weibgu, sy_chart, sy_yuhyung, sy_jinchal, sy_dd, sy_ymd, sy_gubun, sy_time, sy_dup, sy_yscode, sy_myung, sy_gu, sy_wecode, sy_hcode, sy_mcode, sy_danga, sy_jumsu, "
        mSql = mSql & " sy_ilto, sy_haesu, sy_chongto, sy_htoyak, sy_yongbup, sy_simya, sy_extendcode, sy_gyobu, sy_kumak, sy_gumymd, sy_changeymd, sy_gschk, sy_username, sy_deletetime, sy_deleteuser, sy_etc1, "
        mSql = mSql & " sy_etc2, sy_etc3, sy_giwang, sy_dpgubun, sy_sutakgu, sy_sutakkiho, sy_send, sy_bcode, sy_jcode, sy_chamgo, sy_bs, sy_rilto, sy_milto, sy_lilto, sy_dilto, sy_bilto, sy_ybchasu, sy_etc4, "
        mSql = mSql & " sy_etc5, sy_dc, sy_ogu, sy_owecode, sy_oilto, sy_ohaesu, sy_ochongto, sy_oyongbup, sy_osimya, sy_ogonghyu, sy_ostat, sy_ogschk, sy_oextendcode, sy_ochamgo, sy_ogiwang, sy_odpgubun, "
        mSql = mSql & " sy_odpcode, sy_osend, sy_docdate, sy_dcdate, sy_docuser, sy_dcuser, sy_insign, sy_docsign, sy_upsign, sy_dcsign, sy_incert, sy_doccert, sy_upcert, sy_dccert, sy_etc6, sy_etc7, sy_etc8, "
        mSql = mSql & " sy_etc9, sy_etc10 ) "
        mSql = mSql & " VALUES ( "
        mSql = mSql & " " & jyAuto & ", '" & CurrentPatient.Saup & "', '1', '" & CurrentPatient.Chart & "', '" & CurrentPatient.Yuhyung & "', "
        mSql = mSql & " '" & CurrentPatient.Jinchal & "', '" & Microsoft.VisualBasic.Right(CurrentPatient.Ymd, 2) & "', '" & CurrentPatient.Ymd & "', 'A', DATE_FORMAT(now(),'%Y%m%d%H%i%s'), " & Dup & ", '" & SqlText(jy.ysCode) & "', '" & SqlText(GetStr(jy.Myung, 0)) & "', '" & jy.Gu & "', "
        mSql = mSql & " '" & jy.Wecode & "', '" & jy.hCode & "', '" & jy.mCode & "', " & jy.Danga & ", " & jy.Jumsu & ", " & jy.Ilto & ", " & jy.Haesu & ", " & jy.Chongto & ", " & jy.Htoyak & ", '" & jy.Yongbup & "', '" & jy.Simya & "', "
        mSql = mSql & " '" & jy.Extendcode & "', " & jy.Gyobu & ", " & jy.Kumak & ", '" & jy.Gumsaymd & "', '" & jy.Changeymd & "', '" & jy.gsChk & "', '" & iREC2.ID & "', '', '', '0', '', '', '" & jy.Giwang & "', "
        mSql = mSql & " '" & jy.dpGubun & "', '" & jy.dpCode & "', '" & jy.SutakKiho & "', '" & jy.Send & "', '" & jy.bCode & "', '" & jy.jCode & "', '" & SqlText(jy.Chamgo) & "', '" & jy.Bs & "', " & jy.rIlto & ", " & jy.mIlto & ", "
        mSql = mSql & " " & jy.lIlto & ", " & jy.dIlto & ", " & jy.bIlto & ", '" & jy.ybChasu & "', '간호처치기록지', '" & COMNAME & "', '0', '" & jy.pGu & "', '" & jy.pWecode & "', " & jy.pIlto & ", " & jy.pHaesu & ", "
        mSql = mSql & " " & jy.pChongto & ", '" & jy.pYongbup & "', '" & jy.pSimya & "', '" & jy.pGonghyu & "', '" & jy.pStat & "', '" & jy.gsChk & "', '" & jy.pExtendcode & "', '" & SqlText(jy.pChamgo) & "', "
        mSql = mSql & " '" & jy.pGiwang & "', '" & jy.pdpGubun & "', '" & jy.pdpCode & "', '" & jy.pSend & "', '', '', '', '', "
        mSql = mSql & " NULL, NULL, NULL, NULL, '" & jy.inCert & "', '', '', '', '', '', '', '', '' ) "
        Call My_EXECUTE(DbConnection, mSql, DBNAME & CurrentPatient.Saup)

        ' ji gets its own sequence, following the same rule applied against the ji table. Because
        ' this overwrites jy.mIlto after jy and sy are written, only the ji row carries the new
        ' value. orderNumber keeps the value built from the jy sequence.
        If UCase(WSREC.Setup204) = "Y" Then
            maxIlto = jyMaxSeqSeek(DBNAME, jiTB, CurrentPatient.Saup, jrAuto)
            If maxIlto = 0 Then
                maxIlto = Dup
            Else
                maxIlto = maxIlto + 1
            End If
            jy.mIlto = maxIlto

            ' jy_oauto stores the new jy id, which is what the update path matches on. The jy_o
            ' columns are filled from the current values: Jy7 goes to jy_ogonghyu and Jy6 to
            ' jy_ostat.
            mSql = " REPLACE INTO " & jiTB & " "
            mSql = mSql & " ( jy_auto, jy_oauto, jy_jrauto, jy_saup, jy_weibgu, jy_chart, jy_yuhyung, jy_jinchal, jy_dd, jy_ymd, jy_dup, jy_mcauto, jy_yscode, jy_myung, jy_gu, jy_wecode, "
            mSql = mSql & " jy_hcode, jy_mcode, jy_danga, jy_jumsu, jy_ilto, jy_haesu, jy_chongto, jy_htoyak, jy_yongbup, jy_simya, jy_extendcode, jy_gyobu, jy_kumak, jy_gumymd, "
            mSql = mSql & " jy_changeymd, jy_gschk, jy_username, jy_giwang, jy_dpgubun, jy_dpcode, jy_sutakkiho, jy_send, jy_bcode, jy_jcode, jy_chamgo, jy_bs, jy_rilto, jy_milto, "
            mSql = mSql & " jy_lilto, jy_dilto, jy_bilto, jy_ybchasu, jy_etc1, jy_etc2, jy_etc3, jy_etc4, jy_etc5, jy_ogu, jy_owecode, jy_oilto, jy_ohaesu, jy_ochongto, jy_oyongbup, "
            mSql = mSql & " jy_osimya, jy_ogonghyu, jy_ostat, jy_ogschk, jy_oextendcode, jy_ochamgo, jy_ogiwang, jy_odpgubun, jy_odpcode, jy_osend, jy_changed, jy_etc6, jy_etc7, jy_etc8, "
            mSql = mSql & " jy_etc9, jy_etc10, jy_etc11, jy_etc12, jy_etc13, jy_etc14, jy_etc15, jy_etc16, jy_etc17, jy_etc18, jy_etc19, jy_etc20, jy_dc, jy_orderday, jy_orderchongto, "
            mSql = mSql & " jy_tewonyak, jy_docdate, jy_dcdate, jy_pudate, jy_actdate, jy_docuser, jy_upuser, jy_dcuser, jy_puuser, jy_actuser, jy_insign, jy_docsign, jy_upsign, jy_dcsign, "
            mSql = mSql & " jy_pusign, jy_actsign, jy_incert, jy_doccert, jy_upcert, jy_dccert, jy_pucert, jy_actcert, jy_ordernumber ) "
            mSql = mSql & " VALUES ( "
            mSql = mSql & " NULL, " & jyAuto & ", " & jrAuto & ", '" & CurrentPatient.Saup & "', '1', '" & CurrentPatient.Chart & "', '" & CurrentPatient.Yuhyung & "', '" & CurrentPatient.Jinchal & "', '" & Microsoft.VisualBasic.Right(CurrentPatient.Ymd, 2) & "', '" & CurrentPatient.Ymd & "', " & Dup & ", "
            mSql = mSql & " " & jy.mcAuto & ", '" & SqlText(jy.ysCode) & "', '" & SqlText(GetStr(jy.Myung, 0)) & "', '" & jy.Gu & "', '" & jy.Wecode & "', '" & jy.hCode & "', '" & jy.mCode & "', " & jy.Danga & ", " & jy.Jumsu & ", " & jy.Ilto & ", " & jy.Haesu & ", "
            mSql = mSql & " " & jy.Chongto & ", " & jy.Htoyak & ", '" & jy.Yongbup & "', '" & jy.Simya & "', '" & jy.Extendcode & "', " & jy.Gyobu & ", " & jy.Kumak & ", '" & jy.Gumsaymd & "', "
            mSql = mSql & " '" & jy.Changeymd & "', '" & jy.gsChk & "', '" & jy.Username & "', '" & jy.Giwang & "', '" & jy.dpGubun & "', '" & jy.dpCode & "', '" & jy.SutakKiho & "', "
            mSql = mSql & " '" & jy.Send & "', '" & jy.bCode & "', '" & jy.jCode & "', '" & SqlText(jy.Chamgo) & "', '" & jy.Bs & "', " & jy.rIlto & ", " & jy.mIlto & ", " & jy.lIlto & ", "
            mSql = mSql & " " & jy.dIlto & ", " & jy.bIlto & ", '" & jy.ybChasu & "', '" & jy.Jy10 & "', DATE_FORMAT(now(),'%Y%m%d%H%i%s'), ' ', '" & jy.Jy6 & jy.Jy7 & jy.Jy8 & "', "
            mSql = mSql & " ' ', '" & jy.Gu & "', '" & jy.Wecode & "', " & jy.Ilto & ", " & jy.Haesu & ", " & jy.Chongto & ", '" & jy.Yongbup & "', '" & jy.Simya & "', '" & jy.Jy7 & "', "
            mSql = mSql & " '" & jy.Jy6 & "', '" & jy.gsChk & "', '" & jy.Extendcode & "', '" & SqlText(jy.Chamgo) & "', '" & jy.Giwang & "', '" & jy.dpGubun & "', '" & jy.dpCode & "', "
            mSql = mSql & " '" & jy.Send & "', '0', ' ', ' ', ' ', ' ', ' ', ' ', ' ', ' ', ' ', ' ', ' ', ' ', ' ', ' ', ' ', '0', '" & jy.OrderDay & "', "
            mSql = mSql & " " & jy.OrderChongto & ", '" & jy.TewonYak & "', '', '', '', '', '', '', '', '', '', NULL, NULL, NULL, "
            mSql = mSql & " NULL, NULL, NULL, '" & jy.inCert & "', '', '', '', '', '', '" & jy.orderNumber & "' ) "
            Call My_EXECUTE(DbConnection, mSql, DBNAME & CurrentPatient.Saup)
        End If

        ' md_dup reuses the dup already stored for this jy id. When mdDupSeek returns 0,
        ' mdMaxDupSeek supplies one for the patient and date instead.
        If UCase(WSREC.Setup206) = "Y" Then

            syDup = mdDupSeek(jyAuto, CurrentPatient.Saup, CurrentPatient.Chart, CurrentPatient.Ymd, "md")
            If syDup = 0 Then
                syDup = mdMaxDupSeek(CurrentPatient.Saup, CurrentPatient.Chart, CurrentPatient.Ymd, Public_Main.HanBang)
            End If

            ' md_auto is NULL so the server assigns it. Check slot 1 is filled with '1', the
            ' user's name and cTime, and slots 2 to 6 are left as single spaces. md_ilto and
            ' md_haesu are sent as quoted text.
            mSql = " REPLACE INTO md "
            mSql = mSql & " ( md_auto, md_saup, md_chart, md_ibymd, md_ymd, md_dup, md_teymd, md_yuhyung, md_bscode, md_jinchal, md_suname, md_jumin, md_nurse, md_weymd, md_ilto, md_haesu, "
            mSql = mSql & " md_hcode, md_mcode, md_yongbup, md_chamgo, md_yscode, md_chk1, md_user1, md_time1, md_chk2, md_user2, md_time2, md_chk3, md_user3, md_time3, md_chk4, md_user4, "
            mSql = mSql & " md_time4, md_chk5, md_user5, md_time5, md_chk6, md_user6, md_time6, md_username, md_jyauto, md_etc1, md_etc2, md_etc3, md_etc4, md_etc5, md_dc, md_sign1, "
            mSql = mSql & " md_sign2, md_sign3, md_sign4, md_sign5, md_sign6, md_cert1, md_cert2, md_cert3, md_cert4, md_cert5, md_cert6, md_etc6, md_etc7, md_etc8, md_etc9, md_etc10 ) "
            mSql = mSql & " VALUES ( "
            mSql = mSql & " NULL, '" & CurrentPatient.Saup & "', '" & SqlText(CurrentPatient.Chart) & "', '" & CurrentPatient.Ibymd & "', '" & CurrentPatient.Ymd & "', " & syDup & ", '" & CurrentPatient.Teymd & "', '" & CurrentPatient.Yuhyung & "', "
            mSql = mSql & " '" & CurrentPatient.Bscode & "', '" & CurrentPatient.Jinchal & "', '" & SqlText(CurrentPatient.Suname) & "', '', '" & SqlText(Nurse) & "', ' ', '" & jy.Ilto & "', "
            mSql = mSql & " '" & jy.Haesu & "', '" & jy.hCode & "', '" & jy.mCode & "', '" & jy.Yongbup & "', '" & SqlText(jy.Chamgo) & "', '" & SqlText(jy.ysCode) & "', '1', '" & SqlText(iREC2.Name) & "', "
            mSql = mSql & " '" & SqlText(cTime) & "', ' ', ' ', ' ', ' ', ' ', ' ', ' ', ' ', ' ', ' ', ' ', ' ', ' ', ' ', ' ', '" & iREC2.ID & "', " & jyAuto & ", "
            mSql = mSql & " '" & SqlText(jy.Myung) & "', ' ', ' ', ' ', ' ', '0', NULL, NULL, NULL, NULL, NULL, NULL, '', '', '', '', '', '', '', '', '', '', ''  ) "
            Call My_EXECUTE(DbConnection, mSql, WSREC.DBDir)

            ' j is the id of the md row just written, looked up through the jy id. It lets the
            ' mdlog row below keep the same md_auto as its md row.
            Dim j As Double
            j = mdAutoSeek(CurrentPatient.Saup, CurrentPatient.Chart, CurrentPatient.Ymd, jyAuto, False)

            ' This is the same column and value list as the md insert, except for md_auto. It goes
            ' to the database named DBDir plus "log", so both lists must be changed together.
            mSql = " REPLACE INTO mdlog "
            mSql = mSql & " ( md_auto, md_saup, md_chart, md_ibymd, md_ymd, md_dup, md_teymd, md_yuhyung, md_bscode, md_jinchal, md_suname, md_jumin, md_nurse, md_weymd, md_ilto, md_haesu, "
            mSql = mSql & " md_hcode, md_mcode, md_yongbup, md_chamgo, md_yscode, md_chk1, md_user1, md_time1, md_chk2, md_user2, md_time2, md_chk3, md_user3, md_time3, md_chk4, md_user4, "
            mSql = mSql & " md_time4, md_chk5, md_user5, md_time5, md_chk6, md_user6, md_time6, md_username, md_jyauto, md_etc1, md_etc2, md_etc3, md_etc4, md_etc5, md_dc, md_sign1, "
            mSql = mSql & " md_sign2, md_sign3, md_sign4, md_sign5, md_sign6, md_cert1, md_cert2, md_cert3, md_cert4, md_cert5, md_cert6, md_etc6, md_etc7, md_etc8, md_etc9, md_etc10 ) "
            mSql = mSql & " VALUES ( "
            mSql = mSql & " " & j & ", '" & CurrentPatient.Saup & "', '" & SqlText(CurrentPatient.Chart) & "', '" & CurrentPatient.Ibymd & "', '" & CurrentPatient.Ymd & "', " & syDup & ", '" & CurrentPatient.Teymd & "', '" & CurrentPatient.Yuhyung & "', "
            mSql = mSql & " '" & CurrentPatient.Bscode & "', '" & CurrentPatient.Jinchal & "', '" & SqlText(CurrentPatient.Suname) & "', '', '" & SqlText(Nurse) & "', ' ', '" & jy.Ilto & "', "
            mSql = mSql & " '" & jy.Haesu & "', '" & jy.hCode & "', '" & jy.mCode & "', '" & jy.Yongbup & "', '" & SqlText(jy.Chamgo) & "', '" & SqlText(jy.ysCode) & "', '1', '" & SqlText(iREC2.Name) & "', "
            mSql = mSql & " '" & SqlText(cTime) & "', ' ', ' ', ' ', ' ', ' ', ' ', ' ', ' ', ' ', ' ', ' ', ' ', ' ', ' ', ' ', '" & iREC2.ID & "', " & jyAuto & ", "
            mSql = mSql & " '" & SqlText(jy.Myung) & "', ' ', ' ', ' ', ' ', '0', NULL, NULL, NULL, NULL, NULL, NULL, '', '', '', '', '', '', '', '', '', '', ''  ) "
            Call My_EXECUTE(DbConnection, mSql, WSREC.DBDir & "log")

        End If

        ' The return value is set here, and the jr updates below do not change it.
        jyAdd = jyAuto

        ' A value that is "0" after trimming becomes "1"; any other value, including the empty
        ' default, is written unchanged. Calling without Jr3 or Jr4 therefore writes an empty
        ' string into jr_etc3 or jr_etc4.
        If Trim(Jr3) = "0" Then Jr3 = "1"
        If Trim(Jr4) = "0" Then Jr4 = "1"
        mSql = " UPDATE " & jrTB & " SET "
        mSql = mSql & " jr_etc3 = '" & SqlText(Jr3) & "', "
        mSql = mSql & " jr_etc4 = '" & SqlText(Jr4) & "' "
        mSql = mSql & " WHERE jr_auto = " & jrAuto & " "
        Call My_EXECUTE(DbConnection, mSql, DBNAME & CurrentPatient.Saup)

        ' jr_etc12 is touched only when Jr12 trims to "2", and it is then set to "1". Any other
        ' value leaves the column as it is.
        If Trim(Jr12) = "2" Then
            Jr12 = "1"
            mSql = " UPDATE " & jrTB & " SET "
            mSql = mSql & " jr_etc12 = '" & Jr12 & "' "
            mSql = mSql & " WHERE jr_auto = " & jrAuto & " "
            Call My_EXECUTE(DbConnection, mSql, DBNAME & CurrentPatient.Saup)
        End If
    End Function

    ''' <summary>
    ''' Turns Nothing into an empty string, otherwise escapes quotes and backslashes with
    ''' MySqlHelper.EscapeString. The result is meant to sit inside a single-quoted SQL literal, as
    ''' every call in jyAdd uses it.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return MySqlHelper.EscapeString(value)
    End Function

End Class
