Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports cspModCommon.modCommon

Partial Public Class JdIbForm
    Inherits UserControl
    Implements IByEntrySettingsObserver
    Implements IPatientListView

#Disable Warning BC42105

    ''' <summary>
    ''' Works only while the LIST sheet is active. It picks a source table from the selected main
    ''' tab and builds a query for the distinct chart numbers that have records on Ymd. Rows whose
    ''' chart is in that set get blue text from the 병실 column through the 진료실 column. The default
    ''' tab branch also loads consult data and colors each row by its consult state.
    ''' </summary>
    Public Sub SetColor_BsDataExists(Ymd As String, nShift As String)
        Dim ssList As FpSpread = Me.sprList
        Dim fgDs As DataTable = Nothing
        Dim Sql = ""

        If ssList.ActiveSheet.SheetName = "LIST" Then
            Dim sp As SheetView = ssList.Sheets("LIST")
            ' On the two ward pages an empty nShift falls back to the first character of the main
            ' form's shift box. Any exception here is swallowed, and nShift keeps its incoming
            ' value.
            Try
                Select Case PgName
                    Case "병동등록", "병동기록지"
                        If nShift = "" Then nShift = Strings.Left(Public_Main.com_nShift.Text, 1)
                End Select
            Catch
            End Try

            ' UCase is used only for the comparison, so "m" passes and goes into the SQL in lower
            ' case. Any other value, such as "X", becomes "" and drops the shift filter at the two
            ' branches that use it.
            Select Case UCase(nShift)
                Case "M", "D", "E", "N"
                    'pass
                Case Else
                    nShift = ""
            End Select

            ' Every branch sets Sql, and only the 간호기록 and 간호및처치 branches apply nShift.
            Select Case Trim(Public_Main.sTab_Main.SelectedTab.Text)
                Case "간호기록", "간호기록지"
                    Sql = "SELECT ns_chart FROM ns WHERE ns_ymd = '" & Ymd & "' AND ns_dc <> '1' "
                    If nShift <> "" Then Sql = Sql & " AND ns_shift = '" & nShift & "' "
                    Sql = Sql & " GROUP BY ns_chart "

                Case "투약주사기록지"
                    Sql = " SELECT md_chart FROM md WHERE md_ymd = '" & Ymd & "' AND md_dc <> '1' GROUP BY md_chart "
                Case "한방투약기록지"
                    Sql = " SELECT md_chart FROM hmd WHERE md_ymd = '" & Ymd & "' AND md_dc <> '1' GROUP BY md_chart "

                Case "Vital Sign"
                    Sql = "SELECT vs_chart FROM vs WHERE vs_ymd = '" & Ymd & "' AND vs_dc <> '1' GROUP BY vs_chart "
                Case "간호및처치"
                    Sql = "SELECT ntp_chart FROM ntp WHERE ntp_ymd = '" & Ymd & "' "
                    If nShift <> "" Then Sql = Sql & " AND ntp_shift = '" & nShift & "' "
                    Sql = Sql & " GROUP BY ntp_chart "
                Case "임상관찰"
                    Sql = "SELECT ntpr_chart FROM nstpr WHERE ntpr_ymd = '" & Ymd & "' GROUP BY ntpr_chart "
                Case "I/O Sheet"
                    Sql = "SELECT io_chart FROM nsiosheet WHERE io_ymd = '" & Ymd & "' AND io_dc <> '1' GROUP BY io_chart "

                Case "인슐린"
                    Sql = " SELECT is_chart FROM insulin WHERE is_ymd = '" & Ymd & "' AND is_dc <> '1' GROUP BY is_chart "

                ' Chooses the first business slot from 1 to 4 whose kSetup11 matches the current
                ' mode. Example: isHanbang False, slot 1 kSetup11 "Y", slot 2 "" gives PNo "02".
                ' If no slot matches, PNo stays "01". isHanbang can only be True on the 병동등록 page.
                Case Else
                    Dim PNo As String = "01"
                    Dim isHanbang As Boolean = If(PgName = "병동등록", Public_Main.Hanbang, False)
                    For i = 1 To 4
                        If (isHanbang = True AndAlso PatientSetupRecords(i).kSetup11 = "Y") Or
                            (isHanbang = False AndAlso PatientSetupRecords(i).kSetup11 <> "Y") Then
                            PNo = Format(i, "00")
                            Exit For
                        End If
                    Next
                    Dim Tbn As String
                    ' The table name is "jr" plus the first six characters of Ymd, so each month
                    ' of data lives in its own table.
                    Tbn = "jr" & Strings.Left(Ymd, 6)
                    ' TableCreate receives the template name ("jinryo", with an "h" prefix for a
                    ' Hanbang slot), the slot's database and Tbn before the SELECT below runs
                    ' against that table.
                    TableCreate(DbConnection, IIf(_saupRecords(Val(PNo)).Hanbang, "h", "") & "jinryo", _saupRecords(Val(PNo)).DBName, Tbn)

                    ' fgDs is only filled in this branch. On every other tab it stays Nothing, and
                    ' the consult coloring in the row loop is skipped.
                    fgDs = ConsultDataTableSet(Ymd, "1")

                    Sql = $"SELECT jr_chart FROM {_saupRecords(Val(PNo)).DBName}.{Tbn}
                        WHERE jr_ymd = '{Ymd}' 
                        AND jr_weibgu = '1' 
                        AND jr_dc <> '1' 
                        GROUP BY jr_chart "
            End Select

            If Sql <> "" Then
                Dim iRow As Integer

                With sp
                    ' An empty sheet exits before the color reset and before the query runs.
                    If .RowCount = 0 Then Exit Sub
                    ' Clears the text color on the whole column range first, so blue left over
                    ' from an earlier date or shift disappears. Only rows that still match are
                    ' painted again below.
                    .Cells(0, .Columns("병실").Index, .RowCount - 1, .Columns("진료실").Index).ForeColor = Nothing

                    Dim ls2 As New List(Of String)
                    Dim dT2 As DataTable
                    dT2 = My_SELECT(DbConnection, Sql, WSREC.DBDir)
                    If dT2.Rows.Count > 0 Then
                        For Each dR As DataRow In dT2.Rows
                            ' The "& \"\"" turns a DBNull into "", and Trim makes the values
                            ' compare against Jdr.Chart without padding. The Contains check keeps
                            ' the list free of duplicates.
                            Dim tp As String = Trim(dR(0) & "")
                            If ls2.Contains(tp) = False Then ls2.Add(tp)
                        Next
                    End If
                    dT2 = Nothing

                    For iRow = 0 To .RowCount - 1
                        Dim Jdr As JdIbRecord
                        ' GetJdR builds the record for each row. Rows with an empty chart are
                        ' skipped entirely.
                        Jdr = GetJdR(.SheetName, iRow)
                        If Jdr.Chart <> "" Then
                            If fgDs IsNot Nothing Then
                                ConsultDataRef(fgDs, Jdr)
                                SetColorOfConsult(sp, iRow, Jdr.Consult)
                            End If
                            If ls2.Contains(Jdr.Chart) = True Then
                                ' The 보 check column is only ever set to True here and is never
                                ' cleared, even when a chart no longer matches.
                                If PgName = "병동기록지" Then
                                    .Cells(iRow, .Columns("보").Index).Value = True
                                End If
                                .Cells(iRow, .Columns("병실").Index, iRow, .Columns("진료실").Index).ForeColor = Color.Blue
                            End If
                        End If
                    Next
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Finds the first row whose chart equals Chart (and whose Yuhyung matches, when one is given),
    ''' then moves to the next visible row below it. That row is scrolled into view, made active,
    ''' selected and opened through the double-click handler. The outer loop stops at the first
    ''' match even when no visible row follows it, and in that case nothing happens.
    ''' </summary>
    Public Sub NextChartLoad(Chart As String, Optional Yuhyung As String = "")
        Dim sp As SheetView = Me.sprList.ActiveSheet
        Dim iRow As Integer
        Dim nRow As Integer = -1

        With sp
            Dim ssList As FpSpread = Me.sprList
            ' A sheet without a column keyed 차트번호 is not a patient list, so the method returns
            ' without doing anything.
            If .Columns("차트번호") Is Nothing Then Exit Sub
            Dim Jdr As JdIbRecord

            For i = 0 To .RowCount - 1

                Jdr = GetJdR(.SheetName, i)

                If Jdr.Chart <> "" Then
                    If Jdr.Chart = Chart Then
                        ' An empty Yuhyung accepts any type for the matching chart.
                        If Yuhyung = "" Or (Yuhyung <> "" AndAlso Jdr.Yuhyung = Yuhyung) Then
                            For iRow = i + 1 To .RowCount - 1
                                If .Rows(iRow).Visible = True Then
                                    nRow = iRow
                                    Exit For
                                End If
                            Next
                            Exit For
                        End If
                    End If
                End If
            Next

            If nRow > -1 AndAlso nRow <= .RowCount - 1 Then

                ' Leaves two rows above the target in view. Example: nRow 10 puts row 8 at the
                ' top.
                ssList.SetViewportTopRow(0, nRow - 2)
                .SetActiveCell(nRow, 0)

                .AddSelection(nRow, 0, 1, .ColumnCount - 1)
                ' Calls the handler directly with synthetic left-click arguments at column 0, so
                ' loading follows the same path as a user double-click.
                sprList_CellDoubleClick(ssList, New CellClickEventArgs(ssList.GetRootWorkbook, nRow, 0, 0, 0, MouseButtons.Left, False, False), "")

            End If
        End With

    End Sub

    ''' <summary>
    ''' Builds one table of the day's jinryo rows with jr_weibgu '1' that are not marked dc. It
    ''' reads slot 1's monthly table plus the table of each slot from 2 to 4 that has a DBName,
    ''' joined with UNION ALL. JrDataTableRead searches the result with DataTable.Select. Slot 1 is
    ''' always queried, so its DBName must be set.
    ''' </summary>
    Private Function JrDataTableSet(Ymd As String) As DataTable
        Dim dT As DataTable = Nothing
        Dim Sql As String
        Dim Tbn As String

        Tbn = "jr" & Strings.Left(Ymd, 6)
        TableCreate(DbConnection, IIf(_saupRecords(1).Hanbang, "h", "") & "jinryo", _saupRecords(1).DBName, Tbn)
        Dim Fields As String
        Fields = "jr_saup, jr_chart, jr_yuhyung, jr_jinchal, jr_auto, jr_etc1, jr_etc3, jr_etc4, jr_etc5, jr_etc22, jr_gyobu, jr_bohungubun"
        Sql = $" SELECT {Fields} FROM {_saupRecords(1).DBName}.{Tbn}"
        Sql &= vbCrLf & " WHERE jr_ymd = '" & Ymd & "' "
        Sql &= vbCrLf & " AND jr_weibgu = '1' "
        Sql &= vbCrLf & " AND jr_dc <> '1' "

        For i As Integer = 2 To 4
            ' A slot with an empty DBName contributes neither a TableCreate call nor a UNION part.
            If _saupRecords(i).DBName = "" Then Continue For
            TableCreate(DbConnection, IIf(_saupRecords(i).Hanbang, "h", "") & "jinryo", _saupRecords(i).DBName, Tbn)

            Sql &= vbCrLf & " UNION ALL "
            Sql &= $"{vbCrLf} SELECT {Fields} FROM {_saupRecords(i).DBName}.{Tbn}"
            Sql &= vbCrLf & " WHERE jr_ymd = '" & Ymd & "' "
            Sql &= vbCrLf & " AND jr_weibgu = '1' "
            Sql &= vbCrLf & " AND jr_dc <> '1' "
        Next
        ' Wrapping the union in the derived table tbl lets one GROUP BY span all slots. It
        ' collapses rows sharing saup, chart, yuhyung and jinchal.
        Sql = " SELECT * FROM (" & Sql & ") tbl "
        Sql &= vbCrLf & " GROUP BY jr_saup, jr_chart, jr_yuhyung ,jr_jinchal "
        dT = My_SELECT(DbConnection, Sql, _saupRecords(1).DBName)
        ' Setting a primary key would fail on duplicate keys, and the GROUP BY on exactly these
        ' four columns prevents that.
        dT.PrimaryKey = {dT.Columns("jr_saup"), dT.Columns("jr_chart"), dT.Columns("jr_yuhyung"), dT.Columns("jr_jinchal")}
        Return dT
    End Function

    ''' <summary>
    ''' Returns consults active on Ymd: started on or before Ymd, with no end date or an end on or
    ''' after Ymd, and not marked dc. The optional Weibgu narrows the result to one weibgu value.
    ''' Grouping on the same five columns as the primary key keeps the key assignment from failing.
    ''' </summary>
    Private Function ConsultDataTableSet(Ymd As String, Optional Weibgu As String = "") As DataTable
        Dim Sql As String

        Sql = " SELECT con_chart, con_ibymd, con_fromyuhyung, con_fromjinchal, con_weibgu, con_gubun, con_consult FROM consult "
        Sql = Sql & vbCrLf & " WHERE con_ymd <= '" & Ymd & "' "
        Sql = Sql & vbCrLf & " AND (con_endymd = '' OR ( con_endymd >= '" & Ymd & "' ))"
        If Weibgu <> "" Then Sql = Sql & vbCrLf & " AND con_weibgu = '" & Weibgu & "' "
        Sql = Sql & vbCrLf & " AND con_dc <> '1' "
        Sql = Sql & vbCrLf & " GROUP BY con_chart, con_ibymd, con_fromyuhyung, con_fromjinchal, con_weibgu"

        Dim dT As DataTable
        dT = My_SELECT(DbConnection, Sql, WSREC.DBDir)
        dT.PrimaryKey = {dT.Columns("con_chart"), dT.Columns("con_ibymd"), dT.Columns("con_fromyuhyung"),
                         dT.Columns("con_fromjinchal"), dT.Columns("con_weibgu")}
        Return dT
    End Function

    ''' <summary>
    ''' Fills the jinryo-derived fields of jdR from the table built by JrDataTableSet and returns
    ''' the record.
    ''' </summary>
    Private Function JrDataTableRead(ByVal dT As DataTable, ByVal jdR As JdIbRecord)
        ' Each call gives the record fresh 11-element arrays (indices 0 to 10).
        jdR.JrEtc22ArrY = New String(10) {}
        jdR.JrEtc22ArrH = New String(10) {}

        Dim AsignJr22 = Sub(Saup As String, Etc22 As String)
                        End Sub


        Dim VIEWKWA As String = Public_Main.sTab_Main.SelectedTab.Text
        ' On the 전체내역 tab the jinchal condition is left out, so rows from every jinchal of the
        ' same saup, chart and yuhyung match. The single-value fields below come from the first of
        ' those rows.
        Dim dR() As DataRow = dT.Select("jr_saup = '" & jdR.Saup & "' AND jr_chart = '" & jdR.Chart & "' AND jr_yuhyung = '" & jdR.Yuhyung & "' " &
                                        IIf(VIEWKWA = "전체내역", "", " AND jr_jinchal = '" & jdR.Jinchal & "' ")
                                        )

        If dR.Length > 0 Then
            With dR(0)
                For Each jrRow As DataRow In dR
                    ' Once any row sets JrAddOrder to "1", later rows cannot overwrite it.
                    ' Otherwise the last row's jr_gyobu wins. Example: gyobu values "0", "1", ""
                    ' give "1", while "0", "" give "".
                    If jdR.JrAddOrder <> "1" Then
                        jdR.JrAddOrder = Trim(jrRow("jr_gyobu") & "")
                    End If
                Next
                jdR.Boryu = Trim(.Item("jr_etc1") & "")
                jdR.Pickup = Trim(.Item("jr_etc3") & "")
                jdR.Acting = Trim(.Item("jr_etc4") & "")
                jdR.JrEtc22 = Trim(.Item("jr_etc22") & "")
                ' jr_auto is copied as-is, without the Trim and null-to-string conversion used for
                ' the other fields.
                jdR.JrAuto = .Item("jr_auto")
                jdR.Bohun = Trim(.Item("jr_bohungubun") & "")
                ' jr_etc5 holds a user and a date separated by a tab. With no tab, UBound is 0 and
                ' PUUser and PUDate keep their earlier values. Parts after the second are ignored.
                Dim pu = Split(Trim(.Item("jr_etc5") & ""), vbTab)

                If UBound(pu) > 0 Then
                    jdR.PUUser = pu(0)
                    jdR.PUDate = pu(1)
                End If
                AsignJr22(jdR.Saup, jdR.JrEtc22)
            End With
        End If

        ' TaOrder becomes "1" when the same patient and type also has rows under another jinchal.
        ' It is never reset to anything else here.
        dR = dT.Select("jr_saup = '" & jdR.Saup & "' AND jr_chart = '" & jdR.Chart & "' AND jr_yuhyung = '" & jdR.Yuhyung & "' AND jr_jinchal <> '" & jdR.Jinchal & "' ")
        If dR.Length > 0 Then
            jdR.TaOrder = "1"
        End If
        ' Maps "01" to "02" and every other saup to "01". Example: "03" gives "01".
        Dim Saup1 As String = IIf(jdR.Saup = "01", "02", "01")

        dR = dT.Select("jr_saup = '" & Saup1 & "' AND jr_chart = '" & jdR.Chart & "' AND jr_yuhyung = '" & jdR.Yuhyung & "' ")
        If dR.Length > 0 Then
            Dim etc22 As String = Trim(dR(0).Item("jr_etc22") & "")
            AsignJr22(Saup1, etc22)
        End If

        Return jdR
    End Function
    ''' <summary>
    ''' Returns SQL text for the inpatient list and does not run it. When Fields is "1", it builds a
    ''' lightweight query with no extra columns, no message box and ORDER BY NULL. Any other Fields
    ''' value is placed straight after SELECT and followed by the patient columns, so it must be
    ''' empty or end with a comma. An empty string is returned when the jinchal check fails.
    ''' </summary>
    Private Function BsListQuery(Fields As String, Ymd As String,
                           Optional stationSql As String = "", Optional tJinchal As String = "",
                           Optional EndYmd As Boolean = False, Optional tYuhyung As String = "")
        Dim Sql As String
        Dim tSaup As String = ""
        Dim Res As String = ""

        ' A JinchalCheck result that starts with "N" is a rejection whose text follows. Otherwise,
        ' characters 2 and 3 carry the saup code; for example "Y01" gives tSaup "01".
        If Trim(tJinchal) <> "" Then
            Res = JinchalCheck(tJinchal, Ymd)
            If Mid(Res, 1, 1) = "N" Then
                If Fields <> "1" Then
                    Msg(Mid(Res, 2), MessageBoxButtons.OK, 1, "")
                End If
                Return ""
            Else
                tSaup = Mid(Res, 2, 2)
            End If
        End If


        If EndYmd = True And Fields = "1" Then
            Sql = "SELECT ch_gubun "

        Else
            Sql = "SELECT " & Fields
        End If

        If Fields <> "1" Then

            Sql = Sql & vbLf & " it_chart, it_ibymd, it_ibtime, it_suname, it_gubun, it_teymd, it_etc6, it_etc7, it_etc8, it_auto, it_gongsang, it_enctype, it_birthday, it_sex , it_etc21, " & Decryptsql("it_jumin", "it_jumin")

            Sql = Sql & vbLf & " ,ch_yuhyung, ch_saup, ch_jabo, ch_etc2, ch_etc4, ch_etc9, ch_kwamok "
            Sql = Sql & vbLf & " ,(SELECT  CONCAT(IFNULL(ldl_etc11, '0'),';', IFNULL(ldl_etc4, '')) FROM ltcdrglist WHERE ldl_saup = ch_saup AND ldl_chart = it_chart AND ldl_ibymd = it_ibymd AND ldl_yuhyung = ch_yuhyung AND ldl_startymd LIKE '" & Strings.Left(Ymd, 6) & "%' AND ldl_dc <> '1' ORDER BY ldl_startymd DESC LIMIT 1) ldldata "
        End If

        ' BscodeJinchal takes the latest bsh row on or before Ymd and pads bscode to 9 characters
        ' before appending the jinchal. LEFT(...,9) therefore yields the bscode and
        ' SUBSTRING(...,10,2) the jinchal, which the HAVING and ORDER BY clauses below rely on.
        If stationSql <> "" Or Fields <> "1" Then
            Sql = Sql & vbLf & " ,(SELECT CONCAT(RPAD(bsh_bscode, 9, ' '), bsh_jinchal) FROM bsh WHERE bsh_chart = it_chart AND bsh_ibymd = it_ibymd AND bsh_ymd <= '" & Ymd & "' ORDER BY bsh_ymd DESC LIMIT 1) BscodeJinchal "
        End If

        Sql = Sql & vbLf & "FROM it "
        Sql = Sql & vbLf & " LEFT OUTER JOIN ich ON it_chart = ch_chart and it_ibymd = ch_ibymd and  it_auto = ch_itauto "
        ' These conditions go into the LEFT JOIN's ON clause, not the WHERE clause. tSaup is still
        ' "" when no tJinchal was given. The kwamok test is >= '80' in Hanbang mode and < '80'
        ' otherwise.
        If stationSql <> "" OrElse EndYmd OrElse Not IsJinryo OrElse BaseListR.진료실.입원전체탭전체환자조회 = False Then
            Sql = Sql & vbLf & " AND ch_saup = '" & tSaup & "' "
            Sql = Sql & vbLf & " AND ch_kwamok " &
                  IIf(Public_Main.Hanbang, ">=", "<") & "'80' "
        End If
        ' When Setup168 is "Y", jabo '4' is admitted alongside values below '2'.
        If UCase(WSREC.Setup168) = "Y" Then
            Sql = Sql & vbLf & " AND (ch_jabo < '2' OR ch_jabo = '4' ) "
        Else
            Sql = Sql & vbLf & " AND ch_jabo < '2' "
        End If
        Sql = Sql & vbLf & " WHERE it_chart <> ''"

        ' The EndYmd mode lists patients whose ch_endymd falls in Ymd's month, by prefix match,
        ' optionally for one yuhyung. Otherwise the query lists patients admitted on Ymd. For
        ' it_gubun '2', an empty end date fails the >= Ymd string comparison, so those rows need a
        ' real end date.
        If EndYmd Then
            Sql = Sql & vbLf & " AND ch_endymd LIKE '" & Strings.Left(Ymd, 6) & "%'"
            If tYuhyung <> "" Then
                Sql = Sql & vbLf & " AND ch_yuhyung = '" & tYuhyung & "' "
            End If
        Else
            Sql = Sql & vbLf & "  AND (( it_gubun <> '2' AND it_ibymd <= '" & Ymd & "' AND ( ch_startymd <= '" & Ymd & "' AND ( ch_endymd = '' OR  ch_endymd >= '" & Ymd & "' )))"
            Sql = Sql & vbLf & "   OR ( it_gubun = '2' AND it_ibymd <= '" & Ymd & "' AND ch_startymd <= '" & Ymd & "' AND  ch_endymd >= '" & Ymd & "' ))"
        End If


        Sql = Sql & vbLf & " GROUP BY it_chart, it_ibymd, ch_saup, ch_yuhyung, ch_jabo "
        ' HAVING is needed because BscodeJinchal is a select alias. "^" filters by jinchal, an
        ' empty string adds no filter, and any other value is a quoted list of station codes
        ' matched against the first three bscode characters.
        Select Case stationSql
            Case "^"
                If tJinchal <> "" Then
                    Sql = Sql & vbLf & "  HAVING SUBSTRING(BscodeJinchal, 10, 2) = '" & tJinchal & "' "
                End If
            Case ""
            Case Else
                Sql = Sql & vbLf & "  HAVING LEFT(BscodeJinchal, 3) IN ( " & stationSql & " ) "
        End Select

        If Fields <> "1" Then
            ' Only pages whose names end in 진료실, 수납등록 or 처방등록 use the saved sort choice. Every
            ' other case sorts by bscode, then chart.
            If Strings.Right(PgName, 3) = "진료실" OrElse Strings.Right(PgName, 4) = "수납등록" OrElse Strings.Right(PgName, 4) = "처방등록" Then
                Dim sIbOrder As String = (New My.MySettings).JdIb_IbSortJinchal
                Select Case sIbOrder
                    Case "차트번호"
                        Sql = Sql & vbLf & " ORDER BY it_chart, LEFT(BscodeJinchal, 9) "
                    Case "수진자명"
                        Sql = Sql & vbLf & " ORDER BY it_suname, LEFT(BscodeJinchal, 9), it_chart "
                    Case "진료실"
                        Sql = Sql & vbLf & " ORDER BY MID(BscodeJinchal, 10, 2), LEFT(BscodeJinchal, 9), it_chart"
                    Case "입원일자"
                        Sql = Sql & vbLf & " ORDER BY it_ibymd, LEFT(BscodeJinchal, 9), it_chart "
                    Case "유형"
                        Sql = Sql & vbLf & " ORDER BY ch_yuhyung, LEFT(BscodeJinchal, 9), it_chart "
                    Case "성"
                        Sql = Sql & vbLf & " ORDER BY it_sex, LEFT(BscodeJinchal, 9), it_chart "
                    Case Else
                        Sql = Sql & vbLf & " ORDER BY LEFT(BscodeJinchal, 9), it_chart "
                End Select
            Else
                Sql = Sql & vbLf & " ORDER BY LEFT(BscodeJinchal, 9), it_chart "
            End If
        Else
            Sql = Sql & vbLf & " ORDER BY NULL "
        End If
        Return Sql
    End Function

#Enable Warning BC42105

End Class
