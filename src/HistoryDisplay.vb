' Loads one patient's history for the history form. SetDdListFromDdTbl queries the chart's history
' table with filters taken from the parent form and the setup record, and appends each row to
' ddList as a ddRecord. AddDdListFromTabletImage then appends tablet records as extra rows, whose
' Dup holds the tablet record id that ImagesDisplay later uses to find the image. GetMergedCaps
' fetches capture rows from per-year cap tables, and JoinCapture pairs them back with their ca
' rows. The properties at the top only read state from _parent, so they reflect the form at the
' moment of the call.
Imports cspModCommon.ComPublicSFormClass
Imports cspModCommon.ComPublicSpread
Imports cspCalculateStructure
Imports cspCalculateStructure.clsCalculateStructure
Imports cspModCommon
Imports cspModCommon.modCommon

Partial Public Class frmHistorys
    Partial Private Class HistoryDisplay

        Private ReadOnly Property Jinchal As String
            Get
                ' Keeps the first two characters only when they read as a positive number, so "03
                ' ..." gives "03", while "전체" or "00" gives "" and adds no department filter.
                Dim ResultString = Microsoft.VisualBasic.Left(_parent.cmbJinchal.Text, 2)
                Return If(Val(ResultString) > 0, ResultString, "")
            End Get
        End Property
        Private ReadOnly Property CurrentRecord As clsCalculateStructure.jrRecord
            Get
                Return _parent.JR
            End Get
        End Property
        Private ReadOnly Property DdGubun As String
            Get
                Return _parent.DdGubun
            End Get
        End Property
        Private ReadOnly Property DdText As String
            Get
                Return _parent.DdText
            End Get
        End Property
        ''' <summary>
        ''' Builds the query step by step, appending clauses in a fixed order after the FROM part.
        ''' The join branch adds the ys table to the FROM list, so it must come before any AND
        ''' clause.
        ''' </summary>
        Private Sub SetDdListFromDdTbl(ByVal sYmd As String, ByVal eYmd As String,
                                  ByVal hCode As String)
            ' The table depends on both the chart and the _hanbang mode, and _hanbang also adds
            ' six columns. SetFieldsFromStruct therefore fills different fields in each mode.
            Dim ddTbl = modCommon.HistoryTableNameSeek(CurrentRecord.Chart, _hanbang)
            Dim columnNames = "dd_gubun, dd_saup, dd_weibgu, dd_yuhyung, dd_jinchal, dd_ymd,
                                dd_chojae, dd_code, dd_gupyeo, dd_seq, dd_mcseq, dd_myung,
                                dd_ilto, dd_haesu, dd_chongto, dd_yewe, dd_yongbup, dd_chamgo,
                                dd_hcode, dd_mcode, dd_chart, dd_etc1, dd_etc2, dd_etc3, dd_etc4, dd_etc5, dd_dup "
            If _hanbang Then
                columnNames &= ", dd_basis, dd_secode, dd_chim, dd_hyul1, dd_hyul2, dd_hyul3"
            End If


            Dim strQuery = $"
SELECT {columnNames} FROM {ddTbl} "
            ' A blank gubun is the only branch limited by sYmd and eYmd. With a gubun set, the
            ' whole chart history is read.
            If Trim(DdGubun) = "" Then
                strQuery &= $"
WHERE dd_chart = '{SqlText(CurrentRecord.Chart)}' 
AND dd_ymd <= '{SqlText(eYmd)}' 
AND dd_ymd >= '{SqlText(sYmd)}' "
            Else
                If Trim(hCode) <> "" Then
                    ' This joins on ys to keep codes whose ys_hmcode begins with hCode. The select
                    ' list is not qualified, so it relies on the dd_ column names being unique
                    ' across both tables.
                    strQuery &= $"
, {_parent.Tbl("ys")}
WHERE dd_code = ys_code 
AND dd_chart = '{SqlText(CurrentRecord.Chart)}' 
AND LEFT(ys_hmcode, 2) = '{SqlText(hCode)}' "
                Else
                    ' Replaces the query rather than appending to it, giving a chart-only filter
                    ' with no date range.
                    strQuery = $"
SELECT {columnNames} FROM {ddTbl} 
WHERE dd_chart = '{SqlText(CurrentRecord.Chart)}' "
                End If
            End If
            If DdText <> "" Then
                Dim searchText = MySql.Data.MySqlClient.MySqlHelper.EscapeString(DdText & "")
                strQuery &= $"
AND (dd_code LIKE '%{searchText}%' OR dd_myung LIKE '%{searchText}%') "
            End If
            If DdGubun <> "" Then
                ' With setup 60 set to "J", a "D" request also takes "B" rows whose code is empty.
                If Trim(DdGubun) = "D" And UCase(WSREC.Setup60) = "J" Then
                    strQuery &= " AND ( dd_gubun = 'D' OR 
                                   (dd_gubun = 'B' AND dd_code = '')
                                 ) "
                Else
                    strQuery &= $" AND dd_gubun = '{SqlText(DdGubun)}' "
                End If
            End If
            ' The query stays on the current saup unless setup 85 is "Y".
            If UCase(Trim(WSREC.Setup85)) <> "Y" Then
                strQuery &= $" AND dd_saup = '{SqlText(CurrentRecord.Saup)}' "
            End If
            If Not WSREC.DDDispYN Then
                strQuery &= $" AND dd_weibgu = '{SqlText(CurrentRecord.Weibgu)}' "
            Else
                ' Combo index 0, or any index above 2, adds no ward filter.
                If _parent.cmbWeibgu.SelectedIndex = 1 Then
                    strQuery &= " AND dd_weibgu = '1' "
                ElseIf _parent.cmbWeibgu.SelectedIndex = 2 Then
                    strQuery &= " AND dd_weibgu = '2' "
                End If
            End If
            If Jinchal <> "" Then
                strQuery &= " AND dd_jinchal = '" & SqlText(Jinchal) & "' "
            End If
            ' Asks for no sorting, so rows come back in whatever order the server returns; any
            ' display order must be applied later.
            strQuery &= "ORDER BY NULL"
            Using rd = MyReader(DbConnection, strQuery, WSREC.DBDir)
                While rd.Read()
                    Dim dd As New ddRecord
                    ConvenientLib.Common.Sqls.DataReaderEx.SetFieldsFromStruct(dd, rd)
                    ' ddList is not cleared here, so rows add to whatever the caller left in it.
                    ddList.Add(dd)
                End While
            End Using
        End Sub
        Private Sub AddDdListFromTabletImage(ByVal sYmd As String, ByVal eYmd As String)
            ' Tablet records use the same inclusive date range as the history query.
            Dim tpList = TabletPatientData.GetList("*",
                                                 $"AND tp_chart = '{SqlText(CurrentRecord.Chart)}' AND tp_ymd >= '{SqlText(sYmd)}' AND tp_ymd <= '{SqlText(eYmd)}'")
            For Each tpModel As TabletPatientModel In tpList
                Dim [structure] As New clsCalculateStructure.ddRecord
                [structure].Gubun = code_tablet_pc
                [structure].Chart = tpModel.Chart
                [structure].Ymd = tpModel.Ymd
                [structure].Code = tpModel.Kind
                ' Dup carries the tablet record id. ImagesDisplay matches it against ti_tpauto.
                [structure].Dup = tpModel.Auto
                ddList.Add([structure])
            Next

        End Sub
        Private Shared Function SqlText(ByVal value As Object) As String
            ' Appending "" turns Nothing into an empty string before escaping, so null input
            ' yields ''.
            Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(value & "")
        End Function
        ''' <summary>
        ''' Groups the ca rows by the first four characters of ymd. Each group reads from its own
        ''' table, so "2023..." rows go to cap2023. The results of every group are concatenated.
        ''' </summary>
        Private Function GetMergedCaps(ByVal cas As List(Of CaModel)) As List(Of CapModel)
            '한 챠트 내에서 캡쳐한 다른 연도의 이미지를
            'dd에서 읽어와서 히스토리에 통합 표시한다

            Dim monthList = (From ca In cas
                            Select monthOfYear = Val(Microsoft.VisualBasic.Left(ca.ymd, 4))).Distinct.ToList
            Dim resultList As New List(Of CapModel)
            For Each monthNo As Integer In monthList
                Dim capTable = $"cap{monthNo}"
                ' Compares the string prefix with the integer key through VB implicit conversion.
                Dim cap_monthSelectedList = cas.FindAll(Function(x) Microsoft.VisualBasic.Left(x.ymd, 4) = monthNo)
                Dim cap_monthList As List(Of CapModel)
                Dim caIdList = From cap_monthSelected In cap_monthSelectedList
                               Select cap_monthSelected.auto

                ' Tables are only queried for groups that have ids.
                If caIdList.Count > 0 Then
                    cap_monthList = CapRepository.GetCapsInHistory(capTable, caIdList)
                    resultList.AddRange(cap_monthList)
                End If
            Next
            Return resultList
        End Function
        Private Function JoinCapture(ByVal cas As List(Of CaModel),
                                     ByVal caps As List(Of CapModel)) _
        As IEnumerable(Of (ymd As String, etc As String, auto As Long, _no As Integer))
            ' An inner join on both auto and ymd, so ca rows without a matching cap are dropped.
            ' The query is deferred and runs each time the result is enumerated.
            Dim resultList = From ca In cas
                             Join cap In caps
                                On ca.auto Equals cap.caauto And ca.ymd Equals cap.ymd
                             Select (ca.ymd, ca.etc, cap.auto, cap.no)

            Return resultList
        End Function
    End Class
End Class
