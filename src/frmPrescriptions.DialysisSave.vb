Imports FarPoint.Win.Spread
Imports Microsoft.VisualBasic.ApplicationServices
Imports Microsoft.VisualBasic.CompilerServices
Imports cspCalculateStructure
Imports cspDraw
Imports cspModCommon
Imports cspModCommon.modCommon
Imports cspModComRecord
Imports cspModels.Common
Imports cspModels.Common.CommonSearch.Encounter
Imports cspModels.Models.Common.CommonSearch.Encounter
Imports cspModels.Repositories.CodeRepository
Imports cspModels.Repositories.Common.Code
Imports cspModels.Repositories.Common.Common
Imports cspModels.Repositories.Pharmacy
Imports cspModels.Repositories.Prescription
Imports cspModels.Repositories.Total.Base
Imports cspModels.Services.ServiceCal
Imports cspVarSetup
Imports GrapeCity.Win.Spreadsheet
Imports VBC = Microsoft.VisualBasic

Partial Public Class frmPrescriptions
	Inherits UserControl
	Implements IByEntrySettingsObserver, IHCheop

#Region "투석오더사용여부"

    ''' <summary>
    ''' Resets a jy row's status when its Ilto or Haesu changed: it clears flags in the database and
    ''' matching fields on chr. chr is ByRef, so the caller's record carries the cleared values.
    ''' </summary>
    Private Sub UpdateDialysisOrderStatus(ByRef chr As modComRecord.chRecord)
        Dim 투석오더사용여부 = BaseListR.투석실.투석오더사용여부

        ' When both Ilto and Haesu equal their old values, neither the database nor chr is
        ' touched.
        If chr.oIlto <> chr.Ilto OrElse chr.oHaesu <> chr.Haesu Then

            ' The table is "jy" plus the first six characters of Ymd, so for Ymd "12345678" it is
            ' jy123456.
            Dim strSQL As String = $" UPDATE jy{VBC.Mid(chr.Ymd, 1, 6)} Set "

            ' jy_bs and jy_bilto are reset only when 투석오더사용여부 is on. jy_gschk is cleared in both
            ' cases.
            If 투석오더사용여부 Then
                strSQL &= " jy_bs = '0', "
                strSQL &= " jy_bilto = '0', "
            End If

            strSQL &= " jy_gschk = '' "
            ' jy_auto selects the single row, and rows already flagged DC "1" are left unchanged.
            strSQL &= $" WHERE jy_auto = {chr.jyAuto} "
            strSQL &= "  AND jy_dc <> '1' "

            ' The database name is JinryoDir followed by the record's business code.
            modCommon.DpExecute(DbConnection, strSQL, Nothing, WSREC.JinryoDir & chr.Saup)

            ' SaveChk follows the same setting: "0" when the order option is on, empty otherwise.
            If 투석오더사용여부 Then
                chr.SaveChk = "0"
            Else
                chr.SaveChk = ""
            End If

            chr.Chk = "0"
            chr.Etc4 = ""
            chr.Etc5 = ""
            chr.subMyung = ""
            chr.sutakChk = ""


            chr.Jungsang = "0"
            chr.Values = "0"
        End If
    End Sub

#End Region

    ''' <summary>
    ''' When 투석오더사용여부 is on and the screen is not Hanbang, forces bCode to "20" and refreshes the
    ''' codes through bjCodeSeek. It then either runs the full RelationSave with every option passed
    ''' through unchanged, or only marks the rows through ChRepository.UpdateToosukDc. With the
    ''' setting off, nothing happens.
    ''' </summary>
    Private Sub ToosukRelationSave(
        ojrR As clsCalculateStructure.jrRecord,
        ojyR As clsCalculateStructure.jyRecord,
        Ymd As String,
        chTbl As String,
        laTbl As String,
        USERNAME As String,
        Optional saveGubun As Integer = 0,
        Optional LabOrder As Boolean = False,
        Optional PhamOrder As Boolean = False,
        Optional PhamOrderCheck As Boolean = False,
        Optional labAddOrder As Boolean = False,
        Optional labAddOrderCheck As Boolean = False,
        Optional addPhamMessage As String = "",
        Optional addLabMessage As String = "",
        Optional DayCnt As String = "",
        Optional DicYakguk As Dictionary(Of String, String) = Nothing
    )

		If 투석오더사용여부 Then
			' A row that already has bCode "20" returns at once, so calling this again for the
			' same row does nothing.
			If ojyR.bCode = "20" Then Exit Sub

			If Hanbang Then Exit Sub

			Dim isWeibgu = CurrentRecord.Weibgu = "1"
			ojyR.bCode = "20"
			bjCodeSeek(ojyR.bCode, ojyR.jCode, Hanbang)
			' The save stops when bjCodeSeek leaves bCode blank.
			If String.IsNullOrWhiteSpace(ojyR.bCode) Then Exit Sub

			' Rows with JGubun "di", or with buBCode "20", get the full relation save. Every other
			' row only has its chTbl entries updated for the jr and jy Auto pair.
			If ojyR.JGubun = "di" OrElse ojyR.buBCode = "20" Then
				RelationSave(ojrR, ojyR, Ymd, chTbl, laTbl, USERNAME, saveGubun,
								LabOrder, PhamOrder, PhamOrderCheck, labAddOrder, labAddOrderCheck,
								addPhamMessage, addLabMessage, DayCnt, DicYakguk)
			Else
				ChRepository.UpdateToosukDc(chTbl, ojrR.Auto, ojyR.Auto)
			End If
		End If

	End Sub

#Region "ak key 생성"

	''' <summary>
	''' Returns the next ak_accessnumber for a date. With no key yet it starts at Ymd &amp; "00001",
	''' so Ymd "12345678" gives "1234567800001".
	''' </summary>
	Private Function MaxAccessKey(Ymd As String) As String

		Dim dt As New DataTable
		Dim query As String

		query = ""
		' IFNULL turns a date with no rows into '', which the blank check below treats the same as
		' DBNull.
		query += vbLf & "SELECT IFNULL(MAX(ak_accessnumber), '') AS maxkey"
		query += vbLf & "FROM ak "
		query += vbLf & "WHERE ak_ymd = '" & Ymd & "' "

		dt = My_SELECT(DbConnection, query, WSREC.DBDir)

		If dt.Rows.Count = 0 Then
			MaxAccessKey = Ymd & "00001"
			GoTo MaxAccessKeyExit
		Else

			If IsDBNull(dt.Rows(0)("maxkey")) Or Trim(dt.Rows(0)("maxkey") & "") = "" Then
				MaxAccessKey = Ymd & "00001"
				GoTo MaxAccessKeyExit
			Else
				' The stored key is added to 1 as a number and converted back to text, so
				' "1234567800005" becomes "1234567800006".
				MaxAccessKey = dt.Rows(0)("maxkey") + 1
				GoTo MaxAccessKeyExit
			End If
		End If

MaxAccessKeyExit:

		dt = Nothing
	End Function

	''' <summary>
	''' Returns the next ak_linknumber across the whole ak table, with no date filter, as ten
	''' zero-padded digits.
	''' </summary>
	Private Function MaxLinkNumber(Ymd As String) As String
		Dim dt As New DataTable
		Dim query As String

		query = ""
		query += vbLf & "SELECT IFNULL(MAX(ak_linknumber), '') AS maxlink"
		query += vbLf & "FROM ak "

		dt = My_SELECT(DbConnection, query, WSREC.DBDir)

		If dt.Rows.Count = 0 Then
			MaxLinkNumber = "0000000001"
			GoTo MaxLinkNumberExit
		Else

			If IsDBNull(dt.Rows(0)("maxlink")) Or Trim(dt.Rows(0)("maxlink") & "") = "" Then
				MaxLinkNumber = "0000000001"
				GoTo MaxLinkNumberExit
			Else
				' "0000000041" plus 1 is formatted as "0000000042". CInt throws once the sum
				' passes Int32's maximum.
				MaxLinkNumber = Format(CInt(dt.Rows(0)("maxlink") + 1), "0000000000")
				GoTo MaxLinkNumberExit
			End If
		End If

MaxLinkNumberExit:

		dt = Nothing

	End Function

#End Region

#Region "진료 일수 "

	''' <summary>
	''' Returns the highest jy_daycnt for this chart and date, plus one. The database is JinryoDir
	''' or MisDir, depending on Hanbang, followed by Saup. jyTbl must already be the full table
	''' name.
	''' </summary>
	Function Jinryo_DayCnt(Hanbang As Boolean, jyTbl As String, Saup As String, Chart As String, Ymd As String) As Double

		Dim jyDir As String
		Dim query As String
		Dim dt01 As DataTable

		jyDir = ""
		If Hanbang = False Then
			jyDir = WSREC.JinryoDir
		Else
			jyDir = WSREC.MisDir
		End If

		Jinryo_DayCnt = 0
		query = ""

		' IFNULL makes a date with no rows return 0, so the first day count is 1. The result stays
		' 0 only if no row comes back at all.
		query += vbLf & "SELECT IFNULL(MAX(jy_daycnt), 0) as DayCnt"
		query += vbLf & "FROM " & jyTbl & ""
		query += vbLf & "WHERE jy_chart = '" & Chart & "'"
		query += vbLf & "  AND jy_ymd = '" & Ymd & "'"

		dt01 = My_SELECT(DbConnection, query, jyDir & Saup)

		If dt01.Rows.Count > 0 Then
			Jinryo_DayCnt = dt01.Rows(0)("DayCnt") + 1
		End If

		dt01 = Nothing

	End Function

#End Region

#Region "처방전"

    ''' <summary>
    ''' Writes the meal record for one jy row. A blank Yongbup is derived from Ilto, and a given one
    ''' is looked up as text. An existing fd row found by fdAutoSeek is updated; otherwise a new row
    ''' is inserted with all four check flags at '0'.
    ''' </summary>
    Sub FdSave(wJr As clsCalculateStructure.jrRecord, wJy As clsCalculateStructure.jyRecord,
            Ymd As String, bsCode As String)

        Dim Query As String
        Dim yyDetail As String = ""
        yyDetail = ""

        If Trim(wJy.Yongbup) = "" Then

            ' Ilto 3 gives Yongbup "7", 2 gives "4" and 1 gives "1". Any other Ilto leaves both
            ' Yongbup and yyDetail blank.
            If wJy.Ilto = 3 Then
                wJy.Yongbup = "7"
                yyDetail = "아침+점심+저녁"
            ElseIf wJy.Ilto = 2 Then
                wJy.Yongbup = "4"
                yyDetail = "아침+점심"
            ElseIf wJy.Ilto = 1 Then
                wJy.Yongbup = "1"
                yyDetail = "아침"
            End If

        Else

            yyDetail = YongbupNameSeek(DbConnection, "12", wJy.Yongbup, "", False)

            ' Numeric text goes through CDec, so a looked-up "007" is stored as "7".
            If IsNumeric(yyDetail) Then
                yyDetail = CDec(yyDetail)
            End If

        End If

        wJy.Chamgo = GetStr(wJy.Chamgo, 0)

        ' fdAutoSeek matches on business, date, chart, code, dup and both Auto values. A positive
        ' result updates that row in place, leaving its B/L/D/K check flags as they are and
        ' resetting fd_etc3 to '0'.
        Dim FdAuto As Double = fdAutoSeek(wJr.Saup, Ymd, wJr.Chart, wJy.ysCode, wJy.Dup, wJr.Auto, wJy.Auto)
        If FdAuto > 0 Then
            Query = ""
            Query += vbLf & "UPDATE fd SET "
            Query += vbLf & "      fd_jrauto = " & wJr.Auto & ""
            Query += vbLf & "    , fd_dup = " & wJy.Dup & ""
            Query += vbLf & "    , fd_brcode = '" & SqlText(wJy.Yongbup) & "'"
            Query += vbLf & "    , fd_yongbup = '" & SqlText(yyDetail) & "'"
            Query += vbLf & "    , fd_etc1 = '" & SqlText(wJy.Chamgo) & "'"
            Query += vbLf & "    , fd_etc2 = '" & SqlText(wJy.Myung) & "'"
            Query += vbLf & "    , fd_etc3 = '0'"
            Query += vbLf & "WHERE fd_auto = " & FdAuto & ""
            My_EXECUTE(DbConnection, Query, WSREC.DBDir)
            Exit Sub
        End If

        Query = ""
        ' A NULL fd_auto lets the database assign the key. The user written is _currentUser.ID.
        Query += vbLf & "REPLACE INTO fd "
        Query += vbLf & "      ( fd_auto, fd_jrauto, fd_jyauto, fd_saup, fd_ymd, fd_chart, fd_yscode, fd_dup, fd_Bchk, fd_Lchk, fd_Dchk, fd_Kchk, fd_bscode, fd_suname, fd_sex"
        Query += vbLf & "      , fd_age, fd_brcode, fd_yongbup, fd_user, fd_etc1, fd_etc2, fd_etc3 ) "
        Query += vbLf & "VALUES "
        Query += vbLf & "      ( NULL, " & wJr.Auto & ", " & wJy.Auto & ", '" & SqlText(wJr.Saup) & "', '" & SqlText(Ymd) & "', '" & SqlText(wJr.Chart) & "', '" & SqlText(wJy.ysCode) & "', " & wJy.Dup & ", '0', '0', '0'"
        Query += vbLf & "      , '0', '" & SqlText(bsCode) & "', '" & SqlText(wJr.Suname) & "', '" & SqlText(wJr.Sex) & "', '" & wJr.Age & "', '" & SqlText(wJy.Yongbup) & "', '" & SqlText(yyDetail) & "', '" & SqlText(_currentUser.ID) & "'"
        Query += vbLf & "      , '" & SqlText(wJy.Chamgo) & "', '" & SqlText(wJy.Myung) & "', '0' ) "

        My_EXECUTE(DbConnection, Query, WSREC.DBDir)

    End Sub

#End Region

#Region "헌혈 출고 처리"

    ''' <summary>
    ''' Keeps one bloodout row per unit, with bo_dup running from 1 to Ilto. BoKey joins Saup,
    ''' Weibgu, Chart, Yuhyung, Jinchal, Ymd and Dup with commas. The MID(bo_key, 21, 8) filters
    ''' match Ymd only when the parts before it, with their commas, fill exactly 20 characters.
    ''' </summary>
    Sub BloodOutSave(
           wJr As clsCalculateStructure.jrRecord, wJy As clsCalculateStructure.jyRecord,
           Ymd As String, Byungsil As String)

        Dim Query As String
        Dim BoKey As String = ""
        Dim BoRh As String = ""

        BoKey = Trim(wJr.Saup) & "," & Trim(wJr.Weibgu) & "," & Trim(wJr.Chart) & "," & Trim(wJr.Yuhyung) & "," & Trim(wJr.Jinchal) & "," & Trim(Ymd) & "," & wJy.Dup

        ' Yongbup "ON", in any letter case, stores "1" in bo_etc2; anything else stores "0".
        If UCase(wJy.Yongbup) = "ON" Then
            BoRh = "1"
        Else
            BoRh = "0"
        End If

        Dim k As Integer
        Dim h As Integer = 1
        Dim bHead As Boolean = True

        ' For a row that was saved before, a larger Ilto only adds the new units: pIlto 2 and Ilto
        ' 4 insert dups 3 and 4. Otherwise the existing rows are updated and dups above Ilto are
        ' deleted, with no inserts: pIlto 4 and Ilto 2 delete dups 3 and 4. A new row inserts dups
        ' 1 to Ilto.
        If wJy.OldJyAuto > 0 Then
            If wJy.Ilto > wJy.pIlto Then
                bHead = True
                h = wJy.pIlto + 1
            Else
                bHead = False
                Query = ""

                ' The update skips rows flagged DC "1" and records the previous count, pIlto, in
                ' bo_oilto.
                Query += vbLf & "UPDATE bloodout SET "
                Query += vbLf & "      bo_oilto = " & wJy.pIlto & ""
                Query += vbLf & "    , bo_key = '" & SqlText(BoKey) & "'"
                Query += vbLf & "    , bo_byungsil = '" & SqlText(Byungsil) & "'"
                Query += vbLf & "    , bo_etc2 = '" & BoRh & "'"
                Query += vbLf & "WHERE bo_jrauto = " & wJr.Auto & ""
                Query += vbLf & "  AND MID(bo_key, 21, 8) = '" & SqlText(Ymd) & "'"
                Query += vbLf & "  AND bo_jyauto = " & wJy.Auto & ""
				Query += vbLf & "  AND bo_dc <> '1' "

				My_EXECUTE(DbConnection, Query, WSREC.DBDir)

                Query = ""
                ' The delete does not check bo_dc, so DC rows above Ilto are removed as well.
                Query += vbLf & "DELETE FROM bloodout "
                Query += vbLf & "WHERE bo_jrauto = " & wJr.Auto & " "
                Query += vbLf & "  AND bo_jyauto = " & wJy.Auto & " "
                Query += vbLf & "  AND MID(bo_key, 21, 8) = '" & SqlText(Ymd) & "' "
                Query += vbLf & "  AND bo_dup > " & wJy.Ilto & " "
                My_EXECUTE(DbConnection, Query, WSREC.DBDir)

            End If
        End If

        If bHead = True Then
            ' When Ilto is below h, the loop does not run and no rows are inserted.
            For k = h To wJy.Ilto

                Query = ""
                Query += vbLf & "REPLACE INTO bloodout "
                Query += vbLf & "       ( bo_auto, bo_jrauto, bo_jyauto, bo_key, bo_dup, bo_chk, bo_yscode, bo_myung, bo_outymd, bo_barno, bo_suname, bo_sex, bo_nai, bo_jumin"
                Query += vbLf & "       , bo_byungsil, bo_abotype, bo_rhotype, bo_tester, bo_accepter, bo_etc1, bo_etc2, bo_etc3, bo_dc, bo_oilto, bo_opdate, bo_opuser, bo_acuser"
                Query += vbLf & "       , bo_opsign, bo_acsign, bo_opcert, bo_accert, bo_etc4, bo_etc5, bo_etc6, bo_etc7, bo_etc8, bo_etc9, bo_etc10 ) "
                Query += vbLf & "VALUES "
                Query += vbLf & "       ( NULL, " & wJr.Auto & ", " & wJy.Auto & ", '" & SqlText(BoKey) & "', " & k & ", '0', '" & SqlText(wJy.ysCode) & "', '" & SqlText(wJy.Myung) & "', '', '', '" & SqlText(wJr.Suname) & "'"
                Query += vbLf & "       , '" & SqlText(wJr.Sex) & "', '" & wJr.Age & "', '', '" & SqlText(Byungsil) & "', '', '', '', '', '', '" & BoRh & "', '', '0', " & wJy.pIlto & ", '', '', ''"
                Query += vbLf & "       , NULL, NULL, '', '', '', '', '', '', '', '', '' ) "

                My_EXECUTE(DbConnection, Query, WSREC.DBDir)

            Next
        End If

    End Sub

#End Region

#Region "지지중재술 판독처리 최소 3일"

    ''' <summary>
    ''' minusDay is negated, so callers pass a negative count. A positive count ends before Symd,
    ''' and then the loop does not run. The count is capped by Setup103 when that is numeric, and at
    ''' 31; otherwise it is capped at 7. For example, -10 with Setup103 "5" covers five days
    ''' starting at Symd.
    ''' </summary>
    Sub minusGdCheck(ojrR As clsCalculateStructure.jrRecord, Symd As String, minusDay As Integer)

        Dim minusYmd As String = ""
        Dim minusYmd2 As String = ""
        Dim chTbl As String = ""
        Dim chTbl2 As String = ""

        minusDay = -minusDay

        If IsNumeric(WSREC.Setup103) Then

            If minusDay > CInt(WSREC.Setup103) Then
                minusDay = CInt(WSREC.Setup103)
            End If

            If minusDay > 31 Then
                minusDay = 31
            End If

        Else
            If minusDay > 7 Then
                minusDay = 7
            End If
        End If

        '**************************************************************************************
        '* 현재일자로 부터 최종일자 전일로 설정된 일자까지의 판독 테이블을 검색한다
        '**************************************************************************************
        minusYmd = Symd
        minusYmd2 = Format(DateAdd("d", minusDay - 1, Dtrim(minusYmd)), "yyyyMMdd")

        ' The dates are yyyyMMdd text, so comparing them as strings follows date order.
        Do While Trim(minusYmd) <= Trim(minusYmd2)

            chTbl = IIf(Hanbang, "hch", "ch") & Mid(minusYmd, 1, 6)

            ' chTbl2 holds the last table name, so TableCreate runs once for each month the range
            ' enters. The table is "hch" or "ch" plus yyyyMM.
            If Trim(chTbl2) <> Trim(chTbl) Then
                TableCreate(DbConnection, "support", WSREC.DBDir, chTbl)
                chTbl2 = Trim(chTbl)
            End If

            minusGdSave(ojrR, minusYmd, chTbl)

            minusYmd = Format(DateAdd("d", 1, Dtrim(minusYmd)), "yyyyMMdd")

        Loop

    End Sub

    ''' <summary>
    ''' For gubun 01 to 05 and 09, when that gd table exists, looks for non-DC order rows for this
    ''' patient, date and gubun: in chTbl for 01 to 05, in breport for 09. If none remain, the
    ''' matching gd rows are flagged DC. GdChkUpdate then runs for that gubun either way.
    ''' </summary>
    Sub minusGdSave(ojrR As clsCalculateStructure.jrRecord, Ymd As String, chTbl As String)

        Dim query As String

        For k As Integer = 1 To 9

            ' k 6, 7 and 8 are skipped.
            If k < 6 Or k = 9 Then

                Dim Gubun As String = Format(k, "00")
                Dim gdTable As String = IIf(Hanbang, "hgd", "gd") & Gubun

                If TableManagement.Instance.Exists(WSREC.DBDir, gdTable) Then

                    If k = 9 Then

                        query = ""
                        query += vbLf & "SELECT DISTINCT bre_gdauto AS gdauto,  bre_sebugubun AS sebugubun"
                        query += vbLf & "FROM breport "
                        query += vbLf & "WHERE bre_saup = '" & ojrR.Saup & "' "
                        query += vbLf & "  AND bre_weibgu = '" & ojrR.Weibgu & "' "
                        query += vbLf & "  AND bre_chart = '" & ojrR.Chart & "' "
                        query += vbLf & "  AND bre_yuhyung = '" & ojrR.Yuhyung & "' "

                        ' Jinchal is added only when kSetup10 is "M" or kSetup28 is "Y". The gd
                        ' update below uses the same condition, so both statements cover the same
                        ' rows.
                        If UCase(Trim(PatientSetupRecords(ojrR.Saup).kSetup10)) = "M" Or UCase(Trim(PatientSetupRecords(ojrR.Saup).kSetup28)) = "Y" Then
                            query += vbLf & "  AND bre_jinchal = '" & ojrR.Jinchal & "' "
                        End If

                        query += vbLf & "  AND bre_ymd = '" & Ymd & "' "
                        query += vbLf & "  AND bre_gubun = '" & Gubun & "' "
                        query += vbLf & "  AND bre_dc <> '1' "

                        query += vbLf & "ORDER BY bre_gubun ASC, bre_sebugubun ASC, bre_gdauto ASC "

                    Else

                        ' Gubun 05 under Sanjae with Setup183 "Y" also selects ch_sutakchk. Only
                        ' the row count is used below, so this does not change the result.
                        If Trim(Gubun) = "05" And WSREC.SanjaeYn = True And UCase(WSREC.Setup183) = "Y" Then

                            query = ""
                            query += vbLf & "SELECT DISTINCT ch_gdauto AS gdauto, ch_sebugubun AS sebugubun, ch_sutakchk AS chjupchk"
                            query += vbLf & "FROM " & chTbl & " "

                        Else

                            query = ""
                            query += vbLf & "SELECT DISTINCT ch_gdauto AS gdauto, ch_sebugubun AS sebugubun"
                            query += vbLf & "FROM " & chTbl & " "

                        End If

                        query += vbLf & "WHERE ch_saup = '" & ojrR.Saup & "' "
                        query += vbLf & "  AND ch_weibgu = '" & ojrR.Weibgu & "' "
                        query += vbLf & "  AND ch_chart = '" & ojrR.Chart & "' "
                        query += vbLf & "  AND ch_yuhyung = '" & ojrR.Yuhyung & "' "
                        If UCase(Trim(PatientSetupRecords(ojrR.Saup).kSetup10)) = "M" Or UCase(Trim(PatientSetupRecords(ojrR.Saup).kSetup28)) = "Y" Then
                            query += vbLf & "  AND ch_jinchal = '" & ojrR.Jinchal & "' "
                        End If
                        query += vbLf & "  AND ch_ymd = '" & Ymd & "' "
                        query += vbLf & "  AND ch_gubun = '" & Gubun & "' "
                        query += vbLf & "  AND ch_dc <> '1' "
                        query += vbLf & "ORDER BY ch_gubun ASC, ch_sebugubun ASC, ch_gdauto ASC "

                    End If

                    ' Zero rows means no order remains for that gubun and day, so the gd rows are
                    ' closed.
                    If My_SELECT(DbConnection, query, WSREC.DBDir).Rows.Count = 0 Then

                        query = ""
                        query += vbLf & "UPDATE " & gdTable & " SET "
                        query += vbLf & "      gd_dc = '1' "
                        query += vbLf & "WHERE gd_saup = '" & ojrR.Saup & "' "
                        query += vbLf & "  AND gd_weibgu = '" & ojrR.Weibgu & "' "
                        query += vbLf & "  AND gd_chart = '" & ojrR.Chart & "' "
                        query += vbLf & "  AND gd_yuhyung = '" & ojrR.Yuhyung & "' "
                        If UCase(Trim(PatientSetupRecords(ojrR.Saup).kSetup10)) = "M" Or UCase(Trim(PatientSetupRecords(ojrR.Saup).kSetup28)) = "Y" Then
                            query += vbLf & "  AND gd_jinchal = '" & ojrR.Jinchal & "' "
                        End If

                        query += vbLf & "  AND gd_ymd = '" & Ymd & "' "
                        query += vbLf & "  AND gd_gubun = '" & Gubun & "' "
                        query += vbLf & "  AND gd_dc <> '1' "

                        My_EXECUTE(DbConnection, query, WSREC.DBDir)

                    End If

                    ' GdChkUpdate runs whether or not the DC update ran.
                    GdChkUpdate(Format(k, "00"), ojrR.Saup, ojrR.Chart, ojrR.Weibgu, ojrR.Yuhyung, ojrR.Jinchal, Ymd, Hanbang, False)

                End If

            End If

        Next

    End Sub

#End Region

End Class
