Imports cspModCommon
Imports cspCalculateStructure
Imports cspVarSetup
Imports MySql.Data.MySqlClient


Partial Public Class frmPrescriptions
    Inherits UserControl
    Implements IByEntrySettingsObserver, IHCheop


    ''' <summary>
    ''' Compares a prescription line being edited with its stored row, records billing-check acting
    ''' rows, and inserts or updates rows in the yb table. jyUpdateChk finds the stored row by
    ''' OldJyAuto and returns a flat list of strings. Each compared field in that list is tagged
    ''' "1/" when it differs from the in-memory jyRecord and "0/" when it matches.
    ''' MdJGubunActingSave fills an mdRecord from a jrRecord, a jyRecord and the form's _itemRecord,
    ''' inserts it, and then writes the acting values back to the prescription table. YbSave writes
    ''' one yb row keyed by chart, Ymd, Chasu and ysCode.
    ''' </summary>
    Private Function jyUpdateChk(saup As String, jyR As cspCalculateStructure.clsCalculateStructure.jyRecord) As List(Of String)
        ' The database name is DBNAME with saup appended. The table name is JYTABLE plus the first
        ' six characters of CurrentRecord.Ymd, so all Ymd values sharing those six characters read
        ' the same table.
        Dim db As String = DBNAME & saup
        Dim mdTable = JYTABLE & Mid(CurrentRecord.Ymd, 1, 6)
        Dim result = New List(Of String)

        ' An empty saup returns Nothing, not an empty list. An empty list comes back when Etc3 is
        ' empty or no row matches, so callers must handle both.
        If saup = "" Then
            Return Nothing
        End If

        '자동 변경체크
        If jyR.Etc3 <> "" Then
            ' The row is found by OldJyAuto, the key saved before editing, not by the record's
            ' current key.
            Dim iSql As String = String.Format(" SELECT * FROM {0} WHERE jy_auto = {1} ", db & "." & mdTable, jyR.OldJyAuto)
            Dim dt = My_SELECT(DbConnection, iSql, WSREC.DBDir)
            ' Entries carry no field names, so only their order ties each one to its field.
            If dt.Rows.Count <> 0 Then
                For Each dtRow As DataRow In dt.Rows

                    ' The first two entries are the stored code and name, with no change flag.
                    result.Add(dtRow("jy_yscode"))
                    result.Add(dtRow("jy_myung"))

                    ' Each flagged entry is the flag plus the stored value, not the edited one.
                    ' For example, jyR.Gu "A" against a stored "B" adds "1/B".
                    If jyR.Gu <> dtRow("jy_gu") Then
                        result.Add("1/" & dtRow("jy_gu"))
                    Else
                        result.Add("0/" & dtRow("jy_gu"))
                    End If

                    If jyR.Wecode <> dtRow("jy_wecode") Then
                        result.Add("1/" & dtRow("jy_wecode"))
                    Else
                        result.Add("0/" & dtRow("jy_wecode"))
                    End If

                    If jyR.Ilto <> dtRow("jy_ilto") Then
                        result.Add("1/" & dtRow("jy_ilto"))
                    Else
                        result.Add("0/" & dtRow("jy_ilto"))
                    End If

                    If jyR.Haesu <> dtRow("jy_haesu") Then
                        result.Add("1/" & dtRow("jy_haesu"))
                    Else
                        result.Add("0/" & dtRow("jy_haesu"))
                    End If

                    If jyR.Chongto <> dtRow("jy_chongto") Then
                        result.Add("1/" & dtRow("jy_chongto"))
                    Else
                        result.Add("0/" & dtRow("jy_chongto"))
                    End If


                    If jyR.Yongbup <> dtRow("jy_yongbup") Then
                        result.Add("1/" & dtRow("jy_yongbup"))
                    Else
                        result.Add("0/" & dtRow("jy_yongbup"))
                    End If


                    If jyR.dpGubun <> dtRow("jy_dpgubun") Then
                        result.Add("1/" & dtRow("jy_dpgubun"))
                    Else
                        result.Add("0/" & dtRow("jy_dpgubun"))
                    End If

                    If jyR.dpCode <> dtRow("jy_dpcode") Then
                        result.Add("1/" & dtRow("jy_dpcode"))
                    Else
                        result.Add("0/" & dtRow("jy_dpcode"))
                    End If

                    If jyR.SutakKiho <> dtRow("jy_sutakkiho") Then
                        result.Add("1/" & dtRow("jy_sutakkiho"))
                    Else
                        result.Add("0/" & dtRow("jy_sutakkiho"))
                    End If

                    ' A non-empty stored value adds "S" or "Y" with its flag, and any other
                    ' non-empty value adds nothing. An empty stored value adds "N", flagged "1"
                    ' whenever jyR.Simya is non-empty.
                    If dtRow("jy_simya") <> "" Then
                        If jyR.Simya <> dtRow("jy_simya") Then
                            If dtRow("jy_simya") = "S" Then
                                result.Add("1/S")
                            ElseIf dtRow("jy_simya") = "Y" Then
                                result.Add("1/Y")
                            End If
                        Else
                            If dtRow("jy_simya") = "S" Then
                                result.Add("0/S")
                            ElseIf dtRow("jy_simya") = "Y" Then
                                result.Add("0/Y")
                            End If
                        End If
                    Else
                        If jyR.Simya <> dtRow("jy_simya") Then
                            result.Add("1/N")
                        Else
                            result.Add("0/N")
                        End If

                    End If

                    ' The first character of jy_etc4 is compared with jyR.Jy7. A "1" is reported
                    ' as Y and anything else as N.
                    If Strings.Left(dtRow("jy_etc4"), 1) = "1" Then                 '전탕
                        If jyR.Jy7 <> Strings.Left(dtRow("jy_etc4"), 1) Then
                            result.Add("1/Y")
                        Else
                            result.Add("0/Y")
                        End If
                    Else
                        If jyR.Jy7 <> Strings.Left(dtRow("jy_etc4"), 1) Then
                            result.Add("1/N")
                        Else
                            result.Add("0/N")
                        End If
                    End If

                    ' The second character of jy_etc4 is compared with jyR.Jy6, using the same Y/N
                    ' mapping.
                    If Mid(dtRow("jy_etc4"), 2, 1) = "1" Then
                        If jyR.Jy6 <> Mid(dtRow("jy_etc4"), 2, 1) Then
                            result.Add("1/Y")
                        Else
                            result.Add("0/Y")
                        End If
                    Else
                        If jyR.Jy6 <> Mid(dtRow("jy_etc4"), 2, 1) Then
                            result.Add("1/N")
                        Else
                            result.Add("0/N")
                        End If
                    End If

                    ' Only "Y" is reported as Y and any other stored value as N. The flag still
                    ' compares the raw values, so a stored "" against jyR.gsChk "N" gives "1/N".
                    If dtRow("jy_gschk") = "Y" Then
                        If jyR.gsChk <> dtRow("jy_gschk") Then
                            result.Add("1/Y")
                        Else
                            result.Add("0/Y")
                        End If
                    Else
                        If jyR.gsChk <> dtRow("jy_gschk") Then
                            result.Add("1/N")
                        Else
                            result.Add("0/N")
                        End If
                    End If

                    ' An empty stored jy_etc20 is treated as "0": it is flagged only when NotPulv
                    ' is "1". For example, NotPulv "0" with a stored "" adds "0/N". Any other
                    ' stored value adds no entry.
                    If dtRow("jy_etc20") = "1" Then
                        If jyR.NotPulv <> dtRow("jy_etc20") Then
                            result.Add("1/Y")
                        Else
                            result.Add("0/Y")
                        End If
                    ElseIf dtRow("jy_etc20") = "0" Then
                        If jyR.NotPulv <> dtRow("jy_etc20") Then
                            result.Add("1/N")
                        Else
                            result.Add("0/N")
                        End If
                    ElseIf dtRow("jy_etc20") = "" Then
                        If jyR.NotPulv = "1" Then
                            result.Add("1/N")

                        Else
                            result.Add("0/N")
                        End If
                    End If

                    ' jy_etc26 follows the same "1"/"0"/empty rule as jy_etc20, compared against
                    ' jyR.pojang.
                    If dtRow("jy_etc26") = "1" Then
                        If jyR.pojang <> dtRow("jy_etc26") Then
                            result.Add("1/Y")
                        Else
                            result.Add("0/Y")
                        End If
                    ElseIf dtRow("jy_etc26") = "0" Then
                        If jyR.pojang <> dtRow("jy_etc26") Then
                            result.Add("1/N")
                        Else
                            result.Add("0/N")
                        End If
                    ElseIf dtRow("jy_etc26") = "" Then
                        If jyR.pojang = "1" Then
                            result.Add("1/N")
                        Else
                            result.Add("0/N")
                        End If
                    End If


                Next
            End If
        End If
        ' When saup is non-empty, the list is returned even if it is empty.
        Return result
    End Function


    '20210106 청구체크분 처방 미입력건에 대하여 체크값을 입력한다.
    Private Sub MdJGubunActingSave(JyTbl As String, JrR As clsCalculateStructure.jrRecord, JyR As clsCalculateStructure.jyRecord, serverTime As String, Optional ExistsPass As Boolean = False)
        ' The record is filled from three sources: patient and visit fields from JrR, prescription
        ' fields from JyR, and IbYmd, Teymd and bsCode from the form's _itemRecord. _itemRecord
        ' must therefore hold the current item before this runs.
        Dim mdR As New cspModCommon.ActingRecordChecker.mdRecord(True)
        Dim jyDb As String = DBNAME & JrR.Saup


        mdR.Saup = JrR.Saup
        mdR.Chart = JrR.Chart
        mdR.IbYmd = _itemRecord.Ibymd
        mdR.Ymd = JrR.Ymd
        mdR.Dup = 0
        mdR.Teymd = _itemRecord.Teymd
        mdR.Yuhyung = JrR.Yuhyung
        mdR.bsCode = _itemRecord.Bscode
        mdR.Jinchal = JrR.Jinchal
        mdR.Suname = JrR.Suname
        mdR.ilto = JyR.Ilto
        mdR.Haesu = JyR.Haesu
        mdR.hCode = JyR.hCode
        mdR.mCode = JyR.mCode
        mdR.Yongbup = JyR.Yongbup
        ' The display name is looked up from the code, the Yongbup value and JyR.Wecode.
        mdR.YongbupName = modCommon.YongbupNameSeek(DbConnection, mdR.hCode, mdR.Yongbup, JyR.Wecode)
        mdR.Chamgo = JyR.Chamgo
        mdR.ysCode = JyR.ysCode
        mdR.Username = _currentUser.ID
        mdR.jyAuto = JyR.Auto
        mdR.Etc1 = JyR.Myung
        mdR.Auto = 0
        ' Check slot 1 is marked with the current user's name and the server time as HHmm. For
        ' example, 14:05 becomes "1405".
        mdR.Chk(1) = "1"
        mdR.User(1) = _currentUser.Name
        mdR.Time(1) = getDate(serverTime).ToString("HHmm")
        ' tActing and actingHaesu are both set to 1, and these same values are passed to UpdateJy
        ' below.
        mdR.tActing = 1

        mdR.actingHaesu = 1
        mdR.actUser = _currentUser.ID
        mdR.actDate = serverTime

        ' AndAlso runs the lookup only when ExistsPass is set. The method then stops if mdAutoSeek
        ' returns a positive value for this saup, chart, Ymd and jyAuto. When ExistsPass is False,
        ' a row is always inserted.
        If ExistsPass AndAlso ActingRecordChecker.mdAutoSeek(mdR.Saup, mdR.Chart, mdR.Ymd, mdR.jyAuto) > 0 Then
            Exit Sub
        End If
        ' The target table is "hmd" when Hanbang is True, otherwise "md".
        ActingRecordChecker.InsertMd(If(Hanbang = True, "hmd", "md"), mdR, Hanbang, _currentUser.ID, _currentUser.Name)
        '처방default save와 다르게 청구 체크분 insert후 다시 처방테이블의 청구체크(actingHaesu) 업데이트
        ActingRecordChecker.UpdateJy(JyTbl, jyDb, mdR.actingHaesu, mdR.tActing, mdR.actUser, mdR.actDate, mdR.jyAuto, mdR.Ymd)

    End Sub

    ''' <summary>
    ''' Writes one yb row identified by chart, Ymd, Chasu and ysCode, choosing an insert or an
    ''' update based on whether that row already exists.
    ''' </summary>
    Public Sub YbSave(Chart As String, Ymd As String, ysCode As String, Chasu As String, ysMyung As String, mCode As String, tUser As String)
        Dim nRec As Integer = 0
        Dim iSql As String = ""

        ' Each argument turns Nothing into "" and is escaped, because every value is concatenated
        ' into quoted SQL literals below.
        Chart = MySqlHelper.EscapeString(If(Chart, ""))
        Ymd = MySqlHelper.EscapeString(If(Ymd, ""))
        ysCode = MySqlHelper.EscapeString(If(ysCode, ""))
        Chasu = MySqlHelper.EscapeString(If(Chasu, ""))
        ysMyung = MySqlHelper.EscapeString(If(ysMyung, ""))
        mCode = MySqlHelper.EscapeString(If(mCode, ""))
        tUser = MySqlHelper.EscapeString(If(tUser, ""))

        Dim dt = New DataTable
        iSql = ""
        iSql += vbLf + "SELECT yb_chart"
        iSql += vbLf + "FROM yb "
        iSql += vbLf + "WHERE yb_chart = '" & Chart & "' "
        iSql += vbLf + " AND yb_ymd = '" & Ymd & "' "
        iSql += vbLf + " AND yb_chasu = '" & Chasu & "' "
        iSql += vbLf + " AND yb_yscode = '" & ysCode & "' "
        ' Only the row count from this query is used.
        dt = My_SELECT(DbConnection, iSql, WSREC.DBDir)

        nRec = dt.Rows.Count

        ' When no row exists, all seven columns are written, including yb_username.
        If nRec = 0 Then
            iSql = ""
            iSql += vbLf + "REPLACE INTO yb "
            iSql += vbLf + "      ( yb_chart, yb_ymd, yb_mcode, yb_chasu, yb_yscode, yb_ysmyung, yb_username ) "
            iSql += vbLf + "VALUES"
            iSql += vbLf + "      ( '" & Chart & "', '" & Ymd & "', '" & mCode & "', '" & Chasu & "','" & ysCode & "', '" & ysMyung & "', '" & tUser & "' ) "
            My_EXECUTE(DbConnection, iSql, WSREC.DBDir)

        Else

            ' For an existing row, only the code and name columns change and yb_username keeps its
            ' old value. Because ysCode is also in the WHERE clause, setting yb_yscode leaves it
            ' as it was.
            iSql = ""
            iSql += vbLf + "UPDATE yb SET "
            iSql += vbLf + "      yb_mcode = '" & mCode & "'"
            iSql += vbLf + "    , yb_yscode = '" & ysCode & "'"
            iSql += vbLf + "    , yb_ysmyung = '" & ysMyung & "'"
            iSql += vbLf + "WHERE yb_chart = '" & Chart & "'"
            iSql += vbLf + "  AND yb_ymd = '" & Ymd & "'"
            iSql += vbLf + "  AND yb_chasu = '" & Chasu & "'"
            iSql += vbLf + "  AND yb_yscode = '" & ysCode & "'"
            My_EXECUTE(DbConnection, iSql, WSREC.DBDir)

        End If
    End Sub

End Class
