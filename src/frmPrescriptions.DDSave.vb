Imports cspModCommon
Imports cspModCommon.modCommon
Imports cspCalculateStructure
Imports cspCalculateStructure.clsCalculateStructure

Partial Public Class frmPrescriptions
    Inherits System.Windows.Forms.UserControl

    Partial Private Class DDSave

        ''' <summary>
        ''' 상병을 이력으로 전환
        ''' </summary>
        Private Sub SkToHistory()
            ' Each diagnosis with a non-blank skCode becomes one gubun "C" history row. Blank
            ' codes are skipped and take no dup number.
            For ix As Integer = 0 To UBound(_diagnoses)
                With _diagnoses(ix)
                    If Trim(.skCode) = "" Then Continue For
                    ' The jr table is chosen by the first six characters of the diagnosis's own
                    ' Symd, so a yyyyMMdd value such as "YYYYMMDD" reads from jrYYYYMM. That month
                    ' can differ from the form-level ymd used by the other methods.
                    Dim table As String = "jr" & Microsoft.VisualBasic.Left(.Symd, 6)
                    Dim sql As String
                    ' Looks up the jr visit for the diagnosis's start day (Symd), skipping rows
                    ' with jr_dc '1'. Only jr_jinchal and jr_chojae are read from it, and only
                    ' from the first row.
                    sql = String.Format(vbCrLf & "SELECT jr_jinchal, jr_chojae FROM {0}" & vbCrLf & _
                                        "WHERE jr_saup = '{1}' " & vbCrLf & _
                                        "AND jr_weibgu = '{2}' " & vbCrLf & _
                                        "AND jr_chart = '{3}' " & vbCrLf & _
                                        "AND jr_yuhyung = '{4}' " & vbCrLf & _
                                        "AND jr_ymd = '{5}' " & vbCrLf & _
                                        "AND jr_dc <> '1' ", table, _jrData.Saup, _jrData.Weibgu, _jrData.Chart, _jrData.Yuhyung, .Symd)
                    ' Whether jr_jinchal is also matched depends on weibgu and on the site setup
                    ' flags. Without that extra filter, the first matching visit of the day is
                    ' taken whatever its jinchal.
                    If Trim(_jrData.Weibgu) = "1" Then
                        ' This kSetup10 "M" / kSetup28 "Y" test recurs in every query in this
                        ' class. When either flag holds, rows are kept apart per jinchal.
                        If UCase(Trim(PatientSetupRecords(_jrData.Saup).kSetup10)) = "M" Or UCase(Trim(PatientSetupRecords(_jrData.Saup).kSetup28)) = "Y" Then
                            sql &= String.Format(" " & vbCrLf & _
                            "AND jr_jinchal = '{0}' ", .Jinchal)
                        End If
                    Else
                        ' For weibgu other than "1", the setup flags only add the jinchal filter
                        ' when Setup250 is also "Y". In that case the bohun filter may be added as
                        ' well.
                        If (UCase(Trim(PatientSetupRecords(_jrData.Saup).kSetup10)) = "M" Or UCase(Trim(PatientSetupRecords(_jrData.Saup).kSetup28)) = "Y") And Trim(WSREC.Setup250) = "Y" Then
                            sql &= String.Format(vbCrLf & _
                                                 "AND jr_jinchal = '{0}' ", .Jinchal)
                            ' A bohunGubun of "00" adds no bohun filter, even when bohunUse is on.
                            If bohunUse AndAlso Trim(bohunGubun) <> "00" Then
                                sql &= String.Format(vbCrLf & _
                                                     "AND jr_bohungubun = '{0}' ", bohunGubun)
                            End If
                        ElseIf UCase(WSREC.Setup176) = "Y" Or Trim(_jrData.Ymd) >= "20130701" Then
                            ' Here the jinchal filter comes either from Setup176 or from
                            ' _jrData.Ymd. The Ymd test is a plain string comparison against a
                            ' fixed yyyyMMdd cutoff, which orders correctly only for equal-length
                            ' date text.
                            sql &= String.Format(vbCrLf & _
                                                 "AND jr_jinchal = '{0}' ", .Jinchal)
                        End If
                    End If

                    Dim dt As DataTable = My_SELECT(DbConnection, sql, _jinryoDb)
                    Dim uJinchal As String
                    Dim uChojae As String
                    ' When no visit is found, the form's own jinchal and chojae are used. For
                    ' weibgu "1", chojae is forced to "1".
                    If dt.Rows.Count = 0 Then
                        uJinchal = Trim(_jrData.Jinchal)
                        uChojae = If(_jrData.Weibgu = "1", "1", Trim(_jrData.Chojae))
                    Else
                        uJinchal = Trim(dt.Rows(0).Item("jr_jinchal") & "")
                        uChojae = Trim(dt.Rows(0).Item("jr_chojae") & "")
                    End If
                    dt.Dispose()

                    ' Under the setup flags, the diagnosis's own Jinchal wins over whatever the
                    ' query returned. This keeps the row in the same jinchal group that
                    ' HistoryMaxDupSeek counts.
                    If UCase(Trim(PatientSetupRecords(_jrData.Saup).kSetup10)) = "M" Or UCase(Trim(PatientSetupRecords(_jrData.Saup).kSetup28)) = "Y" Then
                        uJinchal = .Jinchal
                    End If

                    ' The next dup is one past the highest dd_dup already stored for that patient
                    ' on Symd. No rows gives 0 from the IFNULL, so the first row gets dup 1.
                    Dim dup As Integer = HistoryMaxDupSeek(uJinchal, .Symd)
                    dup += 1
                    ' Etc4 is overwritten in place in _diagnoses with the GetStr result. That same
                    ' value is then stored as myung.
                    .Etc4 = GetStr(.Etc4, 0)

                    ' ilto takes Symd characters 1–6 and haesu characters 7–8. SpecialCode is
                    ' written to both yewe and chamgo.
                    Dim dd = New DdModel With {
                        .saup = _jrData.Saup,
                        .weibgu = _jrData.Weibgu,
                        .chart = _jrData.Chart,
                        .yuhyung = _jrData.Yuhyung,
                        .jinchal = uJinchal,
                        .ymd = _diagnoses(ix).Symd,
                        .dup = dup,
                        .chojae = uChojae,
                        .gubun = "C",
                        .code = _diagnoses(ix).skCode,
                        .myung = _diagnoses(ix).Etc4,
                        .ilto = Mid(_diagnoses(ix).Symd, 1, 6),
                        .haesu = Mid(_diagnoses(ix).Symd, 7, 2),
                        .chongto = _diagnoses(ix).Kwamok,
                        .yongbup = _diagnoses(ix).Result,
                        .gupyeo = _diagnoses(ix).Sanghae,
                        .yewe = _diagnoses(ix).SpecialCode,
                        .gyobu = _diagnoses(ix).Part,
                        .username = _userInfo.ID,
                        .chamgo = _diagnoses(ix).SpecialCode,
                        .etc1 = bohunGubun,
                        .etc5 = _diagnoses(ix).inDate
                    }
                    ' Commit runs inside the loop, so each diagnosis is committed before the next
                    ' diagnosis's HistoryMaxDupSeek reads the maximum dd_dup.
                    _ddExecutor.AddValues(dd)
                    _ddExecutor.Commit()
                End With
            Next
        End Sub

        ''' <summary>
        ''' ddjin 데이터 삭제
        ''' </summary>
        Private Sub DdDelete()
            ' Clears the day's dd rows for the patient, except gubun "C" diagnosis rows.
            ' JyToHistory ("B") and JcToHistory ("A"/"D") rows can then be rewritten without
            ' duplicates, while SkToHistory history survives. It runs against WSREC.DBDir rather
            ' than _jinryoDb.
            Dim sql As String = String.Format(vbCrLf & "DELETE FROM {0} " & vbCrLf & _
                                              "WHERE dd_saup = '{1}' " & vbCrLf & _
                                              "AND dd_weibgu = '{2}' " & vbCrLf & _
                                              "AND dd_chart = '{3}' " & vbCrLf & _
                                              "AND dd_yuhyung = '{4}' " & vbCrLf & _
                                              "AND dd_gubun <> 'C' " & vbCrLf & _
                                              "AND dd_ymd = '{5}' ", _ddTable, _jrData.Saup, _jrData.Weibgu, _jrData.Chart, _jrData.Yuhyung, ymd)

            ' These filters mirror the ones applied when the rows were written. The jinchal filter
            ' limits deletion to the current jinchal under the setup flags. The dd_etc1 filter
            ' limits it to the current bohunGubun, which the non-hanbang writers store in etc1.
            If UCase(Trim(PatientSetupRecords(_jrData.Saup).kSetup10)) = "M" Or UCase(Trim(PatientSetupRecords(_jrData.Saup).kSetup28)) = "Y" Then
                sql &= String.Format(vbCrLf & _
                                     "AND dd_jinchal = '{0}' ", _jrData.Jinchal)
            End If
            If bohunUse Then sql &= String.Format(vbCrLf & _
                    "AND dd_etc1 = '{0}' ", bohunGubun)
            My_EXECUTE(DbConnection, sql, WSREC.DBDir)
        End Sub

        ''' <summary>
        ''' Reads the day's jr visit and returns a jrRecord holding Auto, Chojae, Etc12 and Pulv.
        ''' When no row matches, a fresh jrRecord is returned with those fields at their defaults.
        ''' That record is later passed to JyToHistory, JcToHistory, JsToCertDataSet and CertUpdate.
        ''' </summary>
        Private Function JrRead(dS As DataSet) As jrRecord
            Dim jR As New jrRecord
            Dim jr_table As String = String.Format("jr{0}", Mid(ymd, 1, 6))
            Dim sql As String = String.Format(vbCrLf & "SELECT * FROM {0} " & vbCrLf & _
                                                      "WHERE jr_saup = '{1}' " & vbCrLf & _
                                                      "AND jr_weibgu = '{2}' " & vbCrLf & _
                                                      "AND jr_chart = '{3}' " & vbCrLf & _
                                                      "AND jr_yuhyung = '{4}' " & vbCrLf & _
                                                      "AND jr_ymd = '{5}' " & vbCrLf & _
                                                      "AND jr_dc <> '1' ", jr_table, _jrData.Saup, _jrData.Weibgu, _jrData.Chart, _jrData.Yuhyung, ymd)
            If UCase(Trim(PatientSetupRecords(_jrData.Saup).kSetup10)) = "M" Or UCase(Trim(PatientSetupRecords(_jrData.Saup).kSetup28)) = "Y" Then
                sql &= String.Format(vbCrLf & _
                       "AND jr_jinchal = '{0}' ", _jrData.Jinchal)
            End If

            If bohunUse Then sql &= String.Format(vbCrLf & _
                   "AND jr_bohungubun = '{0}' ", bohunGubun)

            ' Ordering by jr_dd makes the first row, the only one read, the lowest jr_dd among
            ' matching visits.
            sql &= vbCrLf & "ORDER BY jr_dd ASC "
            Using dt_jr As DataTable = My_SELECT(DbConnection, sql, _jinryoDb)
                If dt_jr.Rows.Count > 0 Then
                    With dt_jr.Rows(0)
                        jR.Auto = .Item("jr_auto")
                        jR.Chojae = Trim(.Item("jr_chojae") & "")
                        jR.Etc12 = Trim(.Item("jr_etc12") & "")
                        jR.Pulv = Trim(.Item("jr_pulv") & "")
                        ' With certInsert, the whole jr result is also added to the dataset later
                        ' serialized by CertUpdate, under the table name shown.
                        If certInsert Then
                            dt_jr.TableName = "진료리스트"
                            dS.Tables.Add(dt_jr)
                        End If
                    End With

                End If
            End Using
            Return jR
        End Function

        ''' <summary>
        ''' 수진자, 해당년월의 진료내역을 읽는다.
        ''' </summary>
        Private Sub JyToHistory(ByVal ds As DataSet, ByVal _jr As jrRecord, ByRef dup As Integer)
            ' Copies the day's jy rows into dd as gubun "B" rows, numbering them by continuing the
            ' caller's dup counter. The counter is ByRef, so JcToHistory can pick up where this
            ' method stops.
            Dim jy_table As String = "jy" & Mid(ymd, 1, 6)
            Dim part1 As String = vbCrLf & "jy_dup, jy_yscode, jy_myung, jy_gu, jy_wecode, jy_ilto, jy_haesu," & vbCrLf & _
                                  "jy_chongto, jy_yongbup, jy_chamgo, jy_hcode, jy_mcode, " & vbCrLf & _
                                  "jy_bcode, jy_jcode, jy_gyobu, jy_username, jy_milto, jy_extendcode, " & vbCrLf & _
                                  "jy_mcauto, jy_jgubun, jy_etc2, jy_etc4, jy_etc9, jy_etc10, jy_etc25"
            Dim sql As String
            ' hanbang decides which extra columns are selected. jy_notpulv exists in the result
            ' only in the non-hanbang query, which is why it is read only in the non-hanbang
            ' branch below.
            If hanbang Then
                sql = String.Format(vbCrLf & "SELECT {0}, jy_basis, jy_secode, jy_chim, jy_hyul1, jy_hyul2, jy_hyul3 ", part1)
            Else
                sql = String.Format(vbCrLf & "SELECT {0}, jy_notpulv ", part1)
            End If

            sql &= String.Format(vbCrLf & "FROM {0} " & vbCrLf & _
                                              "WHERE jy_saup = '{1}' " & vbCrLf & _
                                              "AND jy_weibgu = '{2}' " & vbCrLf & _
                                              "AND jy_chart = '{3}' " & vbCrLf & _
                                              "AND jy_yuhyung = '{4}'" & vbCrLf & _
                                              "AND jy_ymd = '{5}' " & vbCrLf & _
                                              "AND jy_dc <> '1' ", jy_table, _jrData.Saup, _jrData.Weibgu, _jrData.Chart, _jrData.Yuhyung, ymd)
            If UCase(Trim(PatientSetupRecords(_jrData.Saup).kSetup10)) = "M" Or UCase(Trim(PatientSetupRecords(_jrData.Saup).kSetup28)) = "Y" Then
                sql &= String.Format(vbCrLf & "And jy_jinchal = '{0}' ", _jrData.Jinchal)
            End If
            ' With bohunUse, rows are tied to the visit found by JrRead through its Auto value,
            ' inserted unquoted as a number.
            If bohunUse Then sql &= String.Format(vbCrLf & "AND jy_jrauto = {0} ", _jr.Auto)
            ' jy_jrauto then jy_dup fixes the order in which the new dd dup numbers are handed
            ' out.
            sql &= vbCrLf & "ORDER BY jy_jrauto, jy_dup ASC "

            Dim dt_jy As DataTable = My_SELECT(DbConnection, sql, _jinryoDb)
            If dt_jy.Rows.Count > 0 Then
                ' The table is added to the cert dataset before the loop. The same rows still feed
                ' the dd inserts.
                If certInsert Then
                    dt_jy.TableName = "진료내역"
                    ds.Tables.Add(dt_jy)
                End If
                For dtx As Integer = 0 To dt_jy.Rows.Count - 1
                    Dim pulvText As String = "0"
                    Dim jyR As New jyRecord(dt_jy.Rows(dtx))
                    ' The counter is bumped before use. If the caller passes 3, the first jy row
                    ' becomes dup 4, and the caller sees the last number used when the method
                    ' returns.
                    dup += 1

                    Dim mGubun As String = jyR.Gu    ' 상병주상 구분
                    Dim jyExtCode As String = jyR.Extendcode   ' 확장코드 선택
                    ' The test ignores case, but the original text is copied into mGubun. An
                    ' extend code "m" therefore stores "m" in gupyeo instead of jyR.Gu.
                    If UCase(jyExtCode) = "M" Then mGubun = jyExtCode
                    ' pulvText is "2" when the jy row has jy_notpulv "1". Otherwise it is "1" when
                    ' the visit's Pulv is "1", and "0" in every other case. hanbang rows keep "0",
                    ' which is never stored.
                    If Not hanbang Then
                        If Trim(dt_jy.Rows(dtx).Item("jy_notpulv") & "") = "1" Then
                            pulvText = "2"
                        ElseIf _jr.Pulv = "1" Then
                            pulvText = "1"
                        End If
                    End If
                    Dim dd = New DdModel With {
                        .saup = _jrData.Saup,
                        .weibgu = _jrData.Weibgu,
                        .chart = _jrData.Chart,
                        .yuhyung = _jrData.Yuhyung,
                        .jinchal = _jrData.Jinchal,
                        .ymd = ymd,
                        .dup = dup,
                        .chojae = _jr.Chojae,
                        .gubun = "B",
                        .code = jyR.ysCode,
                        .myung = GetStr(jyR.Myung, 0),
                        .ilto = jyR.Ilto,
                        .haesu = jyR.Haesu,
                        .chongto = jyR.Chongto,
                        .yongbup = GetStr(jyR.Yongbup, 0),
                        .gupyeo = mGubun,
                        .yewe = jyR.Wecode,
                        .gyobu = jyR.Gyobu,
                        .username = jyR.Username,
                        .chamgo = GetStr(jyR.Chamgo, 0),
                        .hcode = jyR.hCode,
                        .mcode = jyR.mCode,
                        .seq = jyR.mIlto,
                        .mcseq = jyR.mcAuto,
                        .etc3 = jyR.JGubun,
                        .etc4 = jyR.Etc25,
                        .etc5 = jyR.Etc2
                        }
                    ' hanbang rows carry the basis, secode, chim and hyul fields. Other rows
                    ' instead carry bohunGubun in etc1, which DdDelete filters on, and pulvText in
                    ' etc2.
                    If hanbang Then
                        dd.basis = jyR.Basis
                        dd.secode = jyR.seCode
                        dd.chim = jyR.Chim
                        dd.hyul1 = jyR.Hyul1
                        dd.hyul2 = jyR.Hyul2
                        dd.hyul3 = jyR.Hyul3
                    Else
                        dd.etc1 = bohunGubun
                        dd.etc2 = pulvText
                    End If
                    _ddExecutor.AddValues(dd)
                Next
                ' A single Commit covers all jy rows, and it is reached only when at least one row
                ' exists.
                _ddExecutor.Commit()
            End If
            dt_jy.Dispose()
        End Sub

        ''' <summary>
        ''' Copies the day's jc rows into dd after the jy rows, continuing the same ByRef dup
        ''' counter. Rows with jc_chgubun '2' are excluded by the query.
        ''' </summary>
        Private Sub JcToHistory(ByVal ds As DataSet, ByVal _jr As jrRecord, ByRef dup As Integer)
            Dim jc_table As String = String.Concat("jc", Mid(ymd, 1, 6))
            Dim sql As String = String.Format(vbCrLf & "SELECT * FROM {0} " & vbCrLf & _
                                              "WHERE jc_saup = '{1}' " & vbCrLf & _
                                              "AND jc_weibgu = '{2}' " & vbCrLf & _
                                              "AND jc_chart = '{3}' " & vbCrLf & _
                                              "AND jc_yuhyung = '{4}' " & vbCrLf & _
                                              "AND jc_ymd = '{5}' " & vbCrLf & _
                                              "AND jc_chgubun <> '2' ", jc_table, _jrData.Saup, _jrData.Weibgu, _jrData.Chart, _jrData.Yuhyung, ymd)

            If UCase(Trim(PatientSetupRecords(_jrData.Saup).kSetup10)) = "M" Or UCase(Trim(PatientSetupRecords(_jrData.Saup).kSetup28)) = "Y" Then
                sql &= String.Format(vbCrLf & _
                        "AND jc_jinchal = '{0}' ", _jrData.Jinchal)
            End If
            If bohunUse Then sql &= String.Format(vbCrLf & _
                    "AND jc_jrauto = {0} ", _jr.Auto)

            ' Sorting by jc_chgubun puts chGubun "1" rows, which become gubun "A", ahead of higher
            ' chGubun values within each jrauto.
            sql &= vbCrLf & "ORDER BY jc_jrauto, jc_chgubun ASC, jc_dup ASC "

            Dim dt_jc As DataTable = My_SELECT(DbConnection, sql, _jinryoDb)
            If dt_jc.Rows.Count > 0 Then
                If certInsert Then
                    dt_jc.TableName = "진료참고"
                    ds.Tables.Add(dt_jc)
                End If
                For Each ro As DataRow In dt_jc.Rows
                    Dim jcR As New jcRecord(ro)
                    dup += 1
                    ' chGubun "1" maps to dd gubun "A". Every other chGubun that passes the query
                    ' maps to "D".
                    Dim dGubun As String = "D"
                    If jcR.chGubun = "1" Then
                        dGubun = "A"
                    End If
                    Dim dd = New DdModel With {
                        .saup = _jrData.Saup,
                        .weibgu = _jrData.Weibgu,
                        .chart = _jrData.Chart,
                        .yuhyung = _jrData.Yuhyung,
                        .jinchal = _jrData.Jinchal,
                        .ymd = ymd,
                        .dup = dup,
                        .chojae = _jr.Chojae,
                        .gubun = dGubun,
                        .code = jcR.spCode,
                        .myung = GetStr(jcR.Chamgo, 0),
                        .username = jcR.Username,
                        .etc1 = bohunGubun,
                        .etc5 = jcR.inDate
                    }
                    _ddExecutor.AddValues(dd)
                Next
                _ddExecutor.Commit()
            End If
            dt_jc.Dispose()
        End Sub

        ''' <summary>
        ''' Only fills the cert dataset; no dd rows are written. With certInsert off, it returns
        ''' before querying.
        ''' </summary>
        Private Sub JsToCertDataSet(ByVal ds As DataSet, ByVal _jr As jrRecord)
            If Not certInsert Then Return
            Dim js_tabeName As String = "js" & Mid(ymd, 1, 6)
            Dim sql As String = String.Format(vbCrLf & "SELECT * FROM {0} " & vbCrLf & _
                                              "WHERE js_saup = '{1}' " & vbCrLf & _
                                              "AND js_weibgu = '{2}' " & vbCrLf & _
                                              "AND js_chart = '{3}' " & vbCrLf & _
                                              "AND js_yuhyung = '{4}' " & vbCrLf & _
                                              "AND js_ymd = '{5}' ", js_tabeName, _jrData.Saup, _jrData.Weibgu, _jrData.Chart, _jrData.Yuhyung, ymd)

            If UCase(Trim(PatientSetupRecords(_jrData.Saup).kSetup10)) = "M" Or UCase(Trim(PatientSetupRecords(_jrData.Saup).kSetup28)) = "Y" Then
                sql &= String.Format(vbCrLf & _
                        "AND js_jinchal = '{0}' ", _jrData.Jinchal)
            End If
            If bohunUse Then sql &= String.Format(vbCrLf & _
                        "AND js_jrauto = {0} ", _jr.Auto)
            ' Diagnosis rows are ordered by js_symd then js_dup inside the dataset table.
            sql &= vbCrLf & "ORDER BY js_symd ASC, js_dup ASC "

            Dim dt_js As DataTable = My_SELECT(DbConnection, sql, _jinryoDb)
            If dt_js.Rows.Count > 0 Then
                dt_js.TableName = "진료상병"
                ds.Tables.Add(dt_js)
            End If
            dt_js.Dispose()
        End Sub

        ''' <summary>
        ''' Adds the sjc rows for the chart with sjc_index '0' to the cert dataset. The query runs
        ''' against WSREC.DBDir and is not limited by date.
        ''' </summary>
        Private Sub JujungToCertDataSet(ByVal ds As DataSet)
            If Not certInsert Then Return
            Dim sql As String = String.Format(vbCrLf & "SELECT * FROM sjc" & vbCrLf & _
                                              "WHERE sjc_index = '0' " & vbCrLf & _
                                              "AND sjc_chart = '{0}' ", _jrData.Chart)
            Dim dt As DataTable = My_SELECT(DbConnection, sql, WSREC.DBDir)
            If dt.Rows.Count > 0 Then
                dt.TableName = "주요증상"
                ds.Tables.Add(dt)
            End If
            dt.Dispose()
        End Sub

        ''' <summary>
        ''' A cert request is sent only when Setup30 is "Y", the visit's Etc12 is not already "2",
        ''' and certInsert is on. A successful request sets jr_etc12 to '2', so a later call for the
        ''' same visit skips the request.
        ''' </summary>
        Private Sub CertUpdate(dS As DataSet, ByVal _jr As jrRecord)
            Dim jr_tableName As String = "jr" & Mid(ymd, 1, 6)
            Dim lgubun As String = _jr.Etc12
            If UCase(WSREC.Setup30) = "Y" And lgubun <> "2" Then

                If certInsert Then
                    Dim subCert As String = "01"
                    ' Agreement is passed as true only when the user's certYes is set and
                    ' certIndex is not 3.
                    Dim aAgree As Boolean = _userInfo.certIndex <> 3 AndAlso _userInfo.certYes
                    ' Since lgubun "2" never reaches this point, only Etc12 "1" switches subCert
                    ' to "03". Any other value keeps "01".
                    If lgubun = "1" OrElse lgubun = "2" Then subCert = "03"

                    ' Everything collected into dS by JrRead, JyToHistory, JcToHistory,
                    ' JsToCertDataSet and JujungToCertDataSet is sent as one XML string with its
                    ' schema. Those methods must run before this one for the tables to be
                    ' included.
                    If cspModCommon.clsCert.Request(_userInfo, "01", "01", _jrData.Saup, _jrData.Weibgu, _jrData.Chart, _jrData.Jinchal, ymd, _jr.Auto, "진료실",
                                CStr(_jrData.Suname), CStr(_jrData.Sex), CStr(_jrData.Age), _itemInfo.Bscode, CsXML.DataSetToXmlString(dS, XmlWriteMode.WriteSchema), aAgree, subCert) Then
                        ' The update is keyed only by jr_auto, in the table for the form-level ymd
                        ' month.
                        Dim sql As String = vbCrLf & "UPDATE " & jr_tableName & " SET " & vbCrLf & _
                                                     "  jr_etc12 = '2' " & vbCrLf & _
                                                     "WHERE jr_auto = " & _jr.Auto & " "
                        My_EXECUTE(DbConnection, sql, _jinryoDb)

                    End If
                End If
            End If
        End Sub

        ''' <summary>
        ''' Returns the highest dd_dup stored for the patient on the given day, or 0 when there is
        ''' none. The jinchal argument is applied only under the setup flags.
        ''' </summary>
        Private Function HistoryMaxDupSeek(Jinchal As String, Optional ymd As String = Nothing) As Integer
            ' In Visual Basic, comparing a string to Nothing with = is also true for an empty
            ' string. Both an omitted and an empty ymd therefore fall back to the form's ymd.
            If ymd = Nothing Then ymd = Me.ymd
            Dim dup As Integer = 0
            Dim sql As String = String.Format(vbCrLf & "SELECT IFNULL(MAX(dd_dup), 0) AS maxDup" & vbCrLf & _
                                              "FROM {0} " & vbCrLf & _
                                              "WHERE dd_saup = '{1}' " & vbCrLf & _
                                              "AND dd_weibgu = '{2}' " & vbCrLf & _
                                              "AND dd_chart= '{3}' " & vbCrLf & _
                                              "AND dd_yuhyung = '{4}'" & vbCrLf & _
                                              "AND dd_ymd = '{5}' ", _ddTable, _jrData.Saup, _jrData.Weibgu, _jrData.Chart, _jrData.Yuhyung, ymd)
            If UCase(Trim(PatientSetupRecords(_jrData.Saup).kSetup10)) = "M" Or UCase(Trim(PatientSetupRecords(_jrData.Saup).kSetup28)) = "Y" Then
                sql &= String.Format(vbCrLf & _
                       "AND dd_jinchal = '{0}' ", Jinchal)
            End If
            Dim dt As DataTable = My_SELECT(DbConnection, sql, WSREC.DBDir)
            If dt.Rows.Count > 0 Then
                ' The query aliases the column as maxDup. DataTable column lookup by name falls
                ' back to a case-insensitive match, so "maxdup" finds it.
                If Not IsDBNull(dt.Rows(0).Item("maxdup")) Then dup = dt.Rows(0).Item("maxdup")
            End If
            dt.Dispose()
            Return dup
        End Function
    End Class

    Partial Public Class Corona19

        ''' <param name="pgName">진료실 수납등록 처방등록</param>
        Public Shared Function IsCoronaSeek(ojrR As jrRecord, ojyR() As jyRecord, ojsR() As jsRecord, pgName As String) As Boolean
            ' Callers outside the three named screens always get False. pgName is matched with
            ' Like patterns, so the screen text may appear anywhere in the name.
            If Not pgName Like "*진료실*" AndAlso Not pgName Like "*수납등록*" AndAlso Not pgName Like "*처방등록*" Then Return False

            Dim exFeeExist As Boolean = DoctorsFeeExist(ojrR)
            Dim exYscode As String = OtherIndexSeek(ojyR)
            ' When a corona diagnosis is present, the result is True only if DoctorsFeeExist
            ' returned False and OtherIndexSeek returned exactly "2".
            If CoronaSanghaeSeek(ojsR) Then
                Return exFeeExist = False And exYscode = "2" '부검진료비가 없고 경과관찰 2순위 인경우
            Else
                ' Without a corona diagnosis, only the listed Jr1 values can return True. For
                ' these, exYscode is compared as a string, so "", "0" and "1" pass while "2" does
                ' not.
                Select Case Trim(ojrR.Jr1)  ' 코로나가 아니고 경과진료가 있는 경우를 제외
                    Case "5", "6", "7", "8", "9", "C", "D"
                        Return exYscode <= "1"  '경과 진료가 있는 경우
                    Case Else
                        Return False
                End Select
            End If


        End Function

    End Class

End Class
