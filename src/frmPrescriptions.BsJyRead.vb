' Loads a patient's prescriptions for a date range into the "전체내역" sheet of PrescriptionSpread,
' making up to five passes, one per business category chosen by SaupSetting. Each pass collects
' the monthly jr/jy tables into a NewBsService, which groups and sorts the rows. The rows are then
' classified into header sections and staged in a DataTable. The table is sorted and drawn row by
' row, with a colored header row before the first row of each section. One GridCursor's ListIndex
' carries the next sheet row across all passes, so every pass appends below the previous one. In
' acting mode the range collapses to one day and the T1–T6 administration columns are filled. The
' DoctorData.Find opened at the start supplies doctor names and is disposed at the end or on the
' early exit.
Imports cspCalculateStructure
Imports cspModCommon
Imports cspModCommon.modCommon
Imports cspModComSpread.modComSpread

Partial Public Class frmPrescriptions
    Inherits UserControl

    ''' <summary>
    ''' Symd and Eymd are numeric date strings that are later turned into dates with Format(Val(x),
    ''' "0000-00-00"), so "20240105" becomes "2024-01-05". The sheet is rebuilt from scratch on
    ''' every call.
    ''' </summary>
    Private Sub LoadPrescriptions(Symd As String, Eymd As String)
        Dim Gubun As String = ""
        Dim Saup As String = ""
        Dim hymd As Boolean = False
        ' True only when the selected main tab's trimmed Tag is "PICKUP". It later gates the
        ' pickup coloring of the "P." column, the default P selection for rows whose Bs is neither
        ' "1" nor "2", and the PRN load at the very end.
        Dim IlyDataGet As Boolean = IIf(Trim(Public_Main.frmJd_Ib.Tab_Main.SelectedTab.Tag) = "PICKUP", True, False)
        ' The option is read once, so the whole load uses one mode even if the radio button
        ' changes during it.
        Dim Option_Acting = optActing.Checked

        '실제 내역일 경우 처방시간이 1일이므로 시작일 기준으로  조회한다. '2018-10-09
        Dim acting_yf_list As List(Of String) = Nothing
        ' Acting records span a single day, so the query is limited to the start date (see the
        ' existing note). acting_yf_list holds the codes whose Haesu is forced to 1 before the
        ' acting timestamps are read.
        If Option_Acting Then
            Eymd = Symd
            acting_yf_list = ActingRecordChecker.GetYfList()
        End If


        ' The Find object built here is the one reached through ".GetDoctorModel" in the rendering
        ' code, so its doctor columns must be loaded by SetData before any row is drawn.
        With New cspModCommon.DoctorData.Find()
            ' These are the doctor fields that later lookups read: name, myung, and the date and
            ' 중지 columns that let a lookup resolve a doctor by date.
            .SetFromQuery("doctor_code, doctor_name, doctor_myung, doctor_ymd, doctor_jungji")
            .SetData()

            ' chkDayYuye widens the end date by two months. It only applies outside acting mode,
            ' because acting mode pins the range to one day.
            Dim chkDayYuye As Boolean = False

            If Option_Acting = False AndAlso chkOrderDay.Checked Then
                chkDayYuye = True
            End If

            ' Makes the target sheet active before it is cleared, so later sheet-wide calls and
            ' border setting act on the visible sheet.
            PrescriptionSpread.ActiveSheet = PrescriptionSpread.Sheets("전체내역")

            ' A chain of context objects shares one sheet: OwnerSheetHolder holds the form and
            ' sheet, GridCursor holds the current row (ListIndex), PrescriptionRowState holds
            ' section index and counter, and per-row objects wrap that state.
            Dim context As New OwnerSheetHolder(Nothing)
            context.Owner = Me
            context.Sheet = PrescriptionSpread.Sheets("전체내역")

            Dim spreadContext As New GridCursor(Nothing)
            spreadContext.OwnerSheet = context
            ' The P column and T1–T6 columns get their header cell Tag reset to 0, so no value
            ' left from an earlier load survives in those headers.
            Dim insertRowPositions = New String() {"P", "T1", "T2", "T3", "T4", "T5", "T6"}
            For Each col In insertRowPositions
                spreadContext.OwnerSheet.Sheet.ColumnHeader.Cells(0, spreadContext.OwnerSheet.Sheet.Columns(col).Index).Tag = 0
            Next

            ' ListIndex -1 means no row has been written yet. It is the sentinel that triggers the
            ' header setup and that suppresses the separator border before the first pass.
            spreadContext.ListIndex = -1
            ' Setting RowCount to 0 first drops every old row with its values, colors and tags.
            ' The 50 rows are pre-allocated, and the sheet grows by 100 when rendering reaches the
            ' end.
            spreadContext.OwnerSheet.Sheet.RowCount = 0
            spreadContext.OwnerSheet.Sheet.RowCount = 50

            ' Five passes, with bScnt from 0 to 4. The existing note explains that all categories
            ' go through one execution so that duplicate-order handling stays consistent.
            ' ListIndex is never reset between passes, so each pass stacks its rows below the
            ' previous one.
            For bScnt As Integer = 0 To 4
                '순서대로 처방을 불러온다.
                'index 로 구분한다. 동일행이면 같은 index를 부여해야 중복 처방 표시가 가능하다.

                Dim itemContext As New PrescriptionRowState(Nothing)
                ' A fresh row state per pass restarts section indexes and counters for each
                ' business category, while the shared cursor keeps the sheet position.
                itemContext.StateOwner = spreadContext

                '병동, 외래, 퇴원처방, 건강검진처방을 순서대로 가져오게 될 경우 중복처방에대한 로직 관리가 깨진다.
                '때문에 execute 실행시 SaupSetting 을 한번에 처리한다.

                If SaupSetting(bScnt, CurrentRecord.Saup, Saup, Gubun, hymd) Then
                    '약품색상설정값
                    Dim itemYsColors = YsColorRepository.GetDictOfColor("", hymd)

                    ' The ys record file is the DB directory with a ".hys" suffix when hymd is set
                    ' and ".ys" otherwise. It is passed into the service for each month.
                    Dim ysRecFile = $"{modCommon.WSREC.DBDir}.{If(hymd, "hys", "ys")}"

                    ' These "previous row" trackers are compared with each incoming row to decide
                    ' whether a new section header must open. ls_jUpcode starts as "^" instead of
                    ' "", so even the very first row without a ysCode opens a 지시오더 section.
                    Dim ls_Gu As String = ""
                    Dim ln_dc As Integer = 0
                    Dim ls_upCode As String = ""
                    Dim ls_jUpcode As String = "^"

                    ' Format(Val("20240105"), "0000-00-00") gives "2024-01-05", which VB converts
                    ' implicitly to the Date. A non-numeric string gives Val 0, which formats as
                    ' "0000-00-00".
                    Dim sd As Date = Format(Val(Symd), "0000-00-00")
                    Dim ed As Date = Format(Val(Eymd), "0000-00-00")
                    ' With the order-day check on, rows ordered up to two months past the end date
                    ' are included. Eymd itself stays unchanged and is passed to the service
                    ' alongside the widened ed.
                    If chkDayYuye Then
                        ed = ed.AddMonths(2)
                    End If
                    ' True when the range is a single day, which acting mode always forces. It
                    ' selects the time-based ordering in SetSort.
                    Dim actingTime_yn = Symd = Eymd
                    Dim TewonYak_yn As Boolean = chkTewonYak.Checked

                    Dim sevice As New NewBsService()
                    ' One iteration per month yielded by LoopMonthRange. The month becomes the
                    ' table suffix, so a date in January 2024 reads JRTABLE & "202401" and JYTABLE
                    ' & "202401".
                    For Each dt As Date In DateUtils.LoopMonthRange(sd, ed)
                        Dim row = JRTABLE & Format(dt, "yyyyMM")
                        ' A month is used only if both its jr table and its jy table exist for
                        ' this Gubun. A month missing either table is skipped without error.
                        If TableManagement.Instance.Exists(Gubun, row) Then
                            Dim row_jy = JYTABLE & Format(dt, "yyyyMM")
                            If TableManagement.Instance.Exists(Gubun, row_jy) Then
                                ' TableCreate is called for both tables, with the "jinryo" base
                                ' name or "hjinryo" when hymd is set, before the service reads
                                ' them. AddModelList then appends that month's rows, so the
                                ' service accumulates all months before grouping.
                                TableCreate(modCommon.DbConnection, If(hymd, "h", "") & "jinryo", Gubun, row)
                                TableCreate(modCommon.DbConnection, If(hymd, "h", "") & "jinryo", Gubun, row_jy)
                                sevice.AddModelList(hymd, Gubun, row, row_jy, ysRecFile, Saup, TewonYak_yn, Option_Acting, CurrentRecord, Symd, Eymd, ed, chkDayYuye, IlyDataGet, optPOk.Checked, optPNo.Checked)
                            End If
                        End If
                    Next

                    ' A pass with no collected rows draws nothing at all, not even its separator
                    ' border.
                    If sevice.HasData Then
                        ' Grouping must run before sorting, because the sort works on the grouped
                        ' rows; each grouped row exposes Chongto, Bilto and YmdAutoList.
                        sevice.SetGrouping()
                        sevice.SetSort(actingTime_yn)

                        ' Staging table. auto is the row's position in the service order, index is
                        ' the section index, dup is the counter within the section, jr/jy hold the
                        ' mapped models, and jyr holds a reduce record or an empty one.
                        Dim tb = New DataTable()
                        tb.Columns.AddRange(New DataColumn() {
                            New DataColumn("auto", GetType(Integer)),
                            New DataColumn("index", GetType(Integer)),
                            New DataColumn("dup", GetType(Integer)),
                            New DataColumn("jr", GetType(clsCalculateStructure.jrRecord)),
                            New DataColumn("jy", GetType(clsCalculateStructure.jyRecord)),
                            New DataColumn("ymdautolist", GetType(String)),
                            New DataColumn("headertext", GetType(String)),
                            New DataColumn("약품구분", GetType(String)),
                            New DataColumn("jyr", GetType(clsCalculateStructure.JyReduceStructure))
                            })
                        ' The primary key is index, auto, dup and jyr. Because auto is unique per
                        ' added row, two rows never collide on the key.
                        tb.PrimaryKey = {
                            tb.Columns("index"),
                            tb.Columns("auto"),
                            tb.Columns("dup"),
                            tb.Columns("jyr")
                        }

                        ' Both start at 0 for each pass and are written through the row-state
                        ' chain as rows are classified.
                        itemContext.RowIndex = 0
                        itemContext.Counter = 0

                        ' Incremented before each add, so the first staged row gets auto 0.
                        Dim allIndex As Integer = -1

                        Dim ls_Jinchal As String = ""
                        Dim ls_ysData As String = ""
                        Dim lsJrGcode1 As String = ""
                        Dim lsJoGubun2 As String = ""
                        Dim headerText As String = ""

                        ' When an earlier pass has already written rows, the last written row gets
                        ' a blue border. This draws a line between the prescriptions of successive
                        ' passes, as the trailing note says.
                        If itemContext.StateOwner.ListIndex > -1 AndAlso itemContext.StateOwner.OwnerSheet.Sheet.RowCount > itemContext.StateOwner.ListIndex Then
                            BorderSet(PrescriptionSpread.Sheets("전체내역"),
                                                itemContext.StateOwner.ListIndex,
                                                0,
                                                itemContext.StateOwner.ListIndex,
                                                itemContext.StateOwner.OwnerSheet.Sheet.ColumnCount - 1,
                                                New FarPoint.Win.ComplexBorderSide(CType(6, FarPoint.Win.ComplexBorderSideStyle), Color.Blue),
                                                False, False, False, True) '* 처방사이에 칼라선을 설정
                        End If

                        ' reducceds collects the reduce records that actually lower the dose, and
                        ' reduced_rows counts them. The staged row of a reduced item takes the
                        ' most recent entry, reducceds(reduced_rows - 1).
                        Dim reducceds As New List(Of clsCalculateStructure.JyReduceStructure)
                        Dim reduced_rows As Integer = 0
                        ' First loop: it classifies each service row into a section and stages it.
                        ' Nothing is drawn here, so sections can be reordered before rendering.
                        For Each row In sevice.Datas
                            Dim itemJyContext As New OrderIndexSetter(Nothing)

                            itemJyContext.RowState = itemContext
                            Dim itemJr = row.Item.TreatmentRecord
                            Dim itemJy = row.Item.TreatmentItem
                            Dim itemYs = row.Item.ClaimRecord
                            Dim itemReduced = row.Item.JyReduce

                            ' AutoMapper turns the service models into the calculation structures
                            ' that the rest of this method and the cell Tags use. Fields that are
                            ' not mapped are then copied by hand below.
                            Dim itemJrModel = AutoMapperConfig.MapSingle(Of cspModels.Jinryo.Jr, clsCalculateStructure.jrRecord)(itemJr)
                            Dim itemJyModel = AutoMapperConfig.MapSingle(Of cspModels.Jinryo.Jy, clsCalculateStructure.jyRecord)(itemJy)

                            Dim headerText02 = row.YmdAutoList

                            itemJyContext.Header = ""
                            Dim isYakjoo As Boolean = False

                            itemJrModel.Saup = Saup
                            itemJrModel.Chart = itemJyModel.Chart
                            itemJrModel.Jr3 = itemJr.Etc3
                            itemJrModel.Jr4 = itemJr.Etc4

                            itemJyModel.Saup = Saup
                            ' Chongto and Bilto come from the grouped service row rather than from
                            ' the jy record, so they reflect the grouping.
                            itemJyModel.Chongto = row.Chongto
                            itemJyModel.gubun = itemJyModel.Etc25
                            itemJyModel.Yongbup = GetStr(itemJyModel.Yongbup, 0)
                            itemJyModel.Jy7 = itemJy.Etc4
                            ' Jy7 keeps all of Etc4 while Jy6 keeps only its first character. Both
                            ' are later shown as the 공 and 응 checkboxes when equal to "1".
                            itemJyModel.Jy6 = Strings.Left(itemJy.Etc4, 1)

                            itemJyModel.jyEtc15 = itemJy.Etc15
                            itemJyModel.bIlto = row.Bilto
                            ' Etc1 holds tab-separated parts. For "A" & vbTab & "B", Jy12 gets "A"
                            ' and Jy13 gets "B". With no tab UBound is 0, and both fields keep
                            ' their mapped values.
                            Dim jyjong() As String = Split(itemJy.Etc1, vbTab)

                            itemJyModel.Etc11 = itemJy.Etc11
                            itemJyModel.OrderListStr = itemJy.Etc22
                            ' The order-content list is parsed from the same Etc22 string stored
                            ' in OrderListStr.
                            itemJyModel.ListolR = GetList_OrderNeyong(itemJyModel.OrderListStr)
                            If UBound(jyjong) > 0 Then
                                itemJyModel.Jy12 = jyjong(0)
                                itemJyModel.Jy13 = jyjong(1)
                            End If
                            ' ActingTime is taken from Etc24 only for the non-hymd tables.
                            If hymd = False Then
                                itemJyModel.ActingTime = itemJy.Etc24
                            End If


                            ' When there is no ys record the category is "", and neither of the 코드
                            ' background colors for "1" and "2" is applied later.
                            Dim jyJikjong = If(itemYs?.Etc2, "")

                            ' This settings check runs for every row. When it fails, the user is
                            ' told, the Find object is disposed and the method returns: rows drawn
                            ' by earlier passes stay on the sheet, and ActingColumnSet and the PRN
                            ' load are not run.
                            If Not BaseListOrderPrescriptionChk("신병동_처방순서", "감량처방") Then
                                Msg("관리자설정 병동 처방순서를 저장해주세요!!", MessageBoxButtons.OK, 1, "")
                                .Dispose()
                                Exit Sub
                            End If

                            ' Each Invoke passes a section key and a header label to
                            ' SetOrderIndex. Apart from this call, nothing between the reset of
                            ' Header to "" and the staging of the row changes
                            ' itemJyContext.Header, which is the value stored in the headertext
                            ' column.
                            Dim it1_setter = New KeyHeaderAction(Of String, String)(AddressOf itemJyContext.SetOrderIndex)

                            ' A new per-hCode section opens when an active (Val(DC) = 0) coded row
                            ' is not a 지참약, not a discharge drug, has no JGubun, and its hCode
                            ' differs from the previous row's. For example, a previous hCode "03"
                            ' followed by "04" opens a section keyed "04".
                            If Val(itemJyModel.DC) = 0 AndAlso itemJyModel.ysCode <> "" AndAlso itemJyModel.Gu <> "8" AndAlso ls_upCode <> itemJyModel.hCode AndAlso itemJyModel.TewonYak <> "1" AndAlso itemJyModel.JGubun = "" Then

                                '   2014-04-08 투석, 수술로 정렬 추가
                                it1_setter.Invoke(itemJyModel.hCode, "항코드별")

                                headerText = "항코드별"
                            End If
                            ' The checks run in order and are not exclusive. A later matching
                            ' block calls the setter again and overwrites headerText, so the last
                            ' matching condition decides the label. The dialysis section opens
                            ' only when JGubun turns to "di".
                            If Val(itemJyModel.DC) = 0 AndAlso itemJyModel.ysCode <> "" AndAlso itemJyModel.TewonYak <> "1" AndAlso itemJyModel.JGubun = "di" AndAlso itemJyModel.JGubun <> lsJoGubun2 Then

                                it1_setter.Invoke("투석실처방", "투석실처방")

                                headerText = "투석실처방"
                            End If

                            ' Like the dialysis check, this opens once per run of consecutive "op"
                            ' rows.
                            If Val(itemJyModel.DC) = 0 AndAlso itemJyModel.ysCode <> "" AndAlso itemJyModel.TewonYak <> "1" AndAlso itemJyModel.JGubun = "op" AndAlso itemJyModel.JGubun <> lsJoGubun2 Then
                                it1_setter.Invoke("수술실처방", "수술실처방")

                                headerText = "수술실처방"
                            End If

                            ' Opens when TewonYak becomes "1" after a row whose TewonYak was
                            ' something else.
                            If Val(itemJyModel.DC) = 0 AndAlso itemJyModel.ysCode <> "" AndAlso lsJrGcode1 <> itemJyModel.TewonYak And itemJyModel.TewonYak = "1" Then
                                it1_setter.Invoke("퇴원약", "퇴원약")

                                headerText = "퇴원약"
                            End If
                            ' Opens when an active row has no ysCode and the previous row had one.
                            ' Since ls_jUpcode is then set to "", consecutive uncoded rows stay in
                            ' one section.
                            If Val(itemJyModel.DC) = 0 AndAlso ls_jUpcode <> "" AndAlso itemJyModel.ysCode = "" Then
                                it1_setter.Invoke("지시오더", "지시오더")

                                headerText = "지시오더"
                            End If
                            ' Opens on the first Gu "8" row after a row with another Gu. Gu "8"
                            ' rows never open the hCode section above.
                            If Val(itemJyModel.DC) = 0 AndAlso ls_Gu <> itemJyModel.Gu AndAlso itemJyModel.Gu = "8" Then
                                it1_setter.Invoke("지참약", "지참약")

                                headerText = "지참약"
                            End If
                            ' Opens when DC goes from 0 on the previous row to nonzero on this
                            ' one. For example, a DC sequence "0", "1", "1" opens a DC처방 section
                            ' only on the second row. Rows that are already in DC never reopen it.
                            If ln_dc = 0 AndAlso ln_dc <> Val(itemJyModel.DC) Then
                                it1_setter.Invoke("DC처방", "DC처방")

                                headerText = "DC처방"
                            End If

                            Dim itemJyReduced As Boolean = False
                            ' Rows that carry a reduce link are handled here. Among them, only
                            ' hCode "03" rows can continue: any other hCode is skipped without
                            ' being staged and without updating the previous-row trackers.
                            If itemReduced IsNot Nothing Then
                                If itemJyModel.hCode = "03" Then
                                    ' With Auto 0 or less the row is treated as ordinary:
                                    ' itemJyReduced stays False and it is staged normally.
                                    If itemReduced.Auto > 0 Then
                                        itemJyReduced = True
                                        ' Only the first reduced row of a run opens the 감량처방
                                        ' section. Following reduced rows stay under it.
                                        If headerText <> "감량처방" Then
                                            it1_setter.Invoke("감량처방", "감량처방")
                                            headerText = "감량처방"

                                        End If
                                        ' The reduce history is looked up by jr auto, jy auto,
                                        ' Saup and reduce auto. Each returned row becomes a
                                        ' JyReduceStructure that carries this item's display
                                        ' fields.
                                        Dim reduceRows = jyReduceSeek(CInt(itemJyModel.jrAuto), CInt(itemJyModel.Auto), itemJyModel.Saup, CInt(itemReduced.Auto))

                                        Dim structure_value() As clsCalculateStructure.JyReduceStructure = Nothing
                                        If reduceRows IsNot Nothing Then
                                            For rowKey As Integer = 0 To reduceRows.Count - 1
                                                ' The array grows by one element for each reduce
                                                ' row, so its upper bound always equals rowKey.
                                                ReDim Preserve structure_value(rowKey)

                                                structure_value(rowKey).jyAuto = reduceRows(rowKey).JyAuto
                                                structure_value(rowKey).jrAuto = reduceRows(rowKey).JrAuto
                                                structure_value(rowKey).Ymd = reduceRows(rowKey).Ymd
                                                structure_value(rowKey).ilto = reduceRows(rowKey).Ilto
                                                structure_value(rowKey).haesu = reduceRows(rowKey).Haesu
                                                structure_value(rowKey).yongbup = reduceRows(rowKey).Yongbup
                                                structure_value(rowKey).oilto = reduceRows(rowKey).OIlto
                                                structure_value(rowKey).ohaesu = reduceRows(rowKey).OHaesu
                                                structure_value(rowKey).oyongbup = reduceRows(rowKey).OYongbup
                                                structure_value(rowKey).User = reduceRows(rowKey).User
                                                structure_value(rowKey).UserDate = reduceRows(rowKey).Date

                                                structure_value(rowKey).jyData.ysCode = itemJyModel.ysCode
                                                ' Same [Pulv] prefix rule as the normal name cell:
                                                ' hCode "03", jr Pulv "1" and NotPulv other than
                                                ' "1".
                                                structure_value(rowKey).jyData.Myung = IIf((itemJyModel.hCode = "03" AndAlso itemJrModel.Pulv = "1") And itemJyModel.NotPulv <> "1", "[Pulv]", "") & itemJyModel.Myung
                                                structure_value(rowKey).jyData.Gu = itemJyModel.Gu
                                                structure_value(rowKey).jyData.Wecode = itemJyModel.Wecode
                                                structure_value(rowKey).jyData.gubun = itemJyModel.gubun
                                                structure_value(rowKey).jyData.Chamgo = itemJyModel.Chamgo
                                                ' A reduce row whose old and new daily dose are
                                                ' equal lowers nothing. It marks the whole item
                                                ' isYakjoo, and the item is then skipped. Only rows
                                                ' with a real difference, such as OIlto 3 and Ilto
                                                ' 2, are collected.
                                                If reduceRows(rowKey).OIlto - reduceRows(rowKey).Ilto = 0 Then
                                                    isYakjoo = True
                                                Else
                                                    reducceds.Add(structure_value(rowKey))
                                                    reduced_rows += 1
                                                End If
                                            Next
                                        End If
                                        ' If any reduce row was a no-change row, the item is
                                        ' dropped entirely, even if other reduce rows in it were
                                        ' collected into reducceds.
                                        If isYakjoo Then
                                            Continue For
                                        End If
                                    End If
                                Else
                                    Continue For
                                End If
                            ElseIf headerText = "감량처방" Then
                                ' The first ordinary row after a 감량처방 block reopens an hCode
                                ' section with this row's hCode and clears reduced_rows and the
                                ' collected reduce records.
                                it1_setter.Invoke(itemJyModel.hCode, "항코드별")
                                headerText = "항코드별"

                                reduced_rows = 0
                                reducceds.Clear()
                            End If

                            ' The trackers are updated only for rows that reach this point. Rows
                            ' skipped by Continue For do not influence the section decisions for
                            ' the next row.
                            ls_upCode = itemJyModel.hCode
                            ln_dc = Val(itemJyModel.DC)
                            ls_Gu = itemJyModel.Gu
                            ls_jUpcode = itemJyModel.ysCode
                            lsJrGcode1 = itemJyModel.TewonYak
                            lsJoGubun2 = itemJyModel.JGubun

                            ' Counter counts rows within the current state. At render time a
                            ' header is drawn before any staged row whose dup is 1.
                            itemJyContext.RowState.Counter += 1

                            allIndex += 1

                            ' A reduced row stores the latest collected reduce record. Any other
                            ' row stores a new, empty JyReduceStructure, whose jyAuto of 0 steers
                            ' rendering to the normal branch.
                            tb.Rows.Add(allIndex, itemJyContext.RowState.RowIndex, itemJyContext.RowState.Counter, itemJrModel, itemJyModel, headerText02, itemJyContext.Header, jyJikjong, If(itemJyReduced, reducceds(reduced_rows - 1), New clsCalculateStructure.JyReduceStructure()))

                        Next

                        ' Second loop: the staged rows are drawn in section-index order, with
                        ' service order (auto) breaking ties. Rows that share an index are drawn
                        ' together even if they were not adjacent in the service order.
                        For Each sortedRow As DataRow In tb.Select("", "index, auto, dup, jyR")
                            ' The header state wraps the same pass-level row state. Its RowIndex
                            ' and Counter are overwritten with the staged values, so AddColoredRow
                            ' sees the state of this row and not the state left over from
                            ' classification.
                            Dim itemJyContext As New HeaderRowState(Nothing)

                            itemJyContext.Outer = itemContext

                            itemJyContext.Outer.RowIndex = CInt(sortedRow("index"))
                            itemJyContext.Outer.Counter = CInt(sortedRow("dup"))
                            itemJyContext.Category = CStr(sortedRow("headertext"))

                            Dim itemJrModel = DirectCast(sortedRow("jr"), clsCalculateStructure.jrRecord),
                                itemJyModel = DirectCast(sortedRow("jy"), clsCalculateStructure.jyRecord),
                                headerText02 As String = CStr(sortedRow("ymdautolist")),
                                headerText03 As String = CStr(sortedRow("약품구분")),
                                jyReduced = DirectCast(sortedRow("jyR"), clsCalculateStructure.JyReduceStructure)

                            ' Before the first row of the whole load, when ListIndex is still -1,
                            ' the 처방내역 header setup runs with the current cursor position.
                            If itemJyContext.Outer.StateOwner.ListIndex = -1 Then Call NewBsHeaderSetting(itemJyContext.Outer.StateOwner.ListIndex, "처방내역")

                            Dim it4_setter = New TextColorAction(Of String, Color, Color)(AddressOf itemJyContext.AddColoredRow)

                            '번호별로 그룹화
                            If itemJyContext.Outer.Counter = 1 Then
                                Select Case itemJyContext.Category
                                    Case "투석실처방" : it4_setter.Invoke(itemJyContext.Category, Color.SteelBlue, Color.FromArgb(220, 230, 255))
                                    Case "수술실처방" : it4_setter.Invoke(itemJyContext.Category, Color.SteelBlue, Color.FromArgb(220, 230, 255))
                                    Case "퇴원약" : it4_setter.Invoke(itemJyContext.Category, Color.Blue, Color.FromArgb(220, 230, 255))
                                    Case "지시오더" : it4_setter.Invoke(itemJyContext.Category, Color.Green, Color.FromArgb(230, 255, 230))
                                    Case "지참약" : it4_setter.Invoke(itemJyContext.Category, Color.HotPink, Color.FromArgb(255, 230, 230))
                                    Case "DC처방" : it4_setter.Invoke(itemJyContext.Category, Color.Red, Color.FromArgb(255, 220, 230))
                                    Case "감량처방" : it4_setter.Invoke(itemJyContext.Category, Color.Red, Color.FromArgb(252, 228, 214))
                                    Case Else : it4_setter.Invoke(GethCodeName(itemJyModel.hCode, hymd), Color.SteelBlue, Color.FromArgb(220, 230, 255))
                                End Select
                            End If

                            ' The cursor moves to the row being written. When it reaches RowCount,
                            ' the sheet grows by 100: with RowCount 50 and ListIndex reaching 50,
                            ' RowCount becomes 150.
                            itemJyContext.Outer.StateOwner.ListIndex += 1
                            If itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.RowCount <= itemJyContext.Outer.StateOwner.ListIndex Then itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.RowCount += 100

                            ' A real reduce record (jyAuto > 0) draws a reduce line instead of the
                            ' order itself. The line shows the amount taken off the daily dose.
                            If jyReduced.jyAuto > 0 Then
                                CellX(itemJyContext.Outer.StateOwner.OwnerSheet.Sheet, itemJyContext.Outer.StateOwner.ListIndex, "코드").Value = jyReduced.jyData.ysCode
                                CellX(itemJyContext.Outer.StateOwner.OwnerSheet.Sheet, itemJyContext.Outer.StateOwner.ListIndex, "명칭").Value = jyReduced.jyData.Myung
                                CellX(itemJyContext.Outer.StateOwner.OwnerSheet.Sheet, itemJyContext.Outer.StateOwner.ListIndex, "G").Value = jyReduced.jyData.Gu
                                CellX(itemJyContext.Outer.StateOwner.OwnerSheet.Sheet, itemJyContext.Outer.StateOwner.ListIndex, "예").Value = jyReduced.jyData.Wecode
                                ' Shows the reduction, not the dose. OIlto 3 and Ilto 2.5 give
                                ' "0.5000".
                                CellX(itemJyContext.Outer.StateOwner.OwnerSheet.Sheet, itemJyContext.Outer.StateOwner.ListIndex, "일투").Value = Format(jyReduced.oilto - jyReduced.ilto, "#,##0.0000")

                                CellX(itemJyContext.Outer.StateOwner.OwnerSheet.Sheet, itemJyContext.Outer.StateOwner.ListIndex, "D").Value = ""

                                ' For reduce lines, P and A become locked, empty text cells, so
                                ' these lines never show or accept the pickup or 비일투 marks.
                                Dim comb = New FarPoint.Win.Spread.CellType.TextCellType()

                                CellX(itemJyContext.Outer.StateOwner.OwnerSheet.Sheet, itemJyContext.Outer.StateOwner.ListIndex, "P").CellType = comb
                                CellX(itemJyContext.Outer.StateOwner.OwnerSheet.Sheet, itemJyContext.Outer.StateOwner.ListIndex, "A").CellType = comb
                                CellX(itemJyContext.Outer.StateOwner.OwnerSheet.Sheet, itemJyContext.Outer.StateOwner.ListIndex, "P").Value = ""
                                CellX(itemJyContext.Outer.StateOwner.OwnerSheet.Sheet, itemJyContext.Outer.StateOwner.ListIndex, "A").Value = ""
                                CellX(itemJyContext.Outer.StateOwner.OwnerSheet.Sheet, itemJyContext.Outer.StateOwner.ListIndex, "P").Locked = True
                                CellX(itemJyContext.Outer.StateOwner.OwnerSheet.Sheet, itemJyContext.Outer.StateOwner.ListIndex, "A").Locked = True

                                CellX(itemJyContext.Outer.StateOwner.OwnerSheet.Sheet, itemJyContext.Outer.StateOwner.ListIndex, "구분").Value = jyReduced.jyData.gubun
                                CellX(itemJyContext.Outer.StateOwner.OwnerSheet.Sheet, itemJyContext.Outer.StateOwner.ListIndex, "용법").Value = jyReduced.jyData.Yongbup
                                CellX(itemJyContext.Outer.StateOwner.OwnerSheet.Sheet, itemJyContext.Outer.StateOwner.ListIndex, "OrderDay").Value = Format(Val(jyReduced.Ymd), "0000-00-00")


                                ' YmdAutoList is a comma-separated list of "date|dup|bun" entries.
                                ' "20240105|1|2,20240107|1|3" gives a 기간 Tag of the two dates on
                                ' separate lines and the value "2024-01-05~2024-01-07". When every
                                ' date is the same, a single date is shown.
                                Dim splitOrderDay As String() = Split(headerText02, ",")
                                Dim ydl_list As New List(Of String)

                                If splitOrderDay.Length > 0 Then
                                    Dim arrAutoBuho As New List(Of String)

                                    For Each v In splitOrderDay
                                        Dim s() As String = Split(v, "|")

                                        Dim odate As String = Trim(s(0))
                                        Dim dup As Integer = CInt(Val(s(1)))
                                        Dim bun As Integer = CInt(Val(s(2)))
                                        Dim tdate As String = Format(Val(odate), "0000-00-00")
                                        ' Only entries whose date is valid are kept. The
                                        ' yyyy-MM-dd text sorts lexically, so the string Min and
                                        ' Max give the earliest and latest dates.
                                        If IsDate(tdate) Then
                                            ydl_list.Add(tdate)
                                            arrAutoBuho.Add(odate & "," & CStr(dup) & "," & CStr(bun))
                                        End If

                                    Next
                                    itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("기간").Index).Tag = Join(ydl_list.ToArray, vbCrLf)

                                    If ydl_list.Min() = ydl_list.Max() Then
                                        itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("기간").Index).Value = ydl_list.Min()
                                    Else
                                        itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("기간").Index).Value = ydl_list.Min() & "~" & ydl_list.Max()
                                    End If

                                End If

                                CellX(itemJyContext.Outer.StateOwner.OwnerSheet.Sheet, itemJyContext.Outer.StateOwner.ListIndex, "참고사항").Value = jyReduced.jyData.Chamgo


                                ' A 14-digit stamp such as 20240105093000 is formatted as
                                ' "2024-01-05 09:30:00". An empty UserDate leaves the cell
                                ' untouched.
                                If jyReduced.UserDate <> "" Then CellX(itemJyContext.Outer.StateOwner.OwnerSheet.Sheet, itemJyContext.Outer.StateOwner.ListIndex, "처방일시").Value = Format(Val(jyReduced.UserDate), "0000-00-00 00:00:00")

                                If jyReduced.User <> "" Then
                                    ' The member record is read with a filter on user_bu and on
                                    ' user_jungji being empty or not earlier than the reduce date.
                                    ' Backslashes and single quotes in Ymd are doubled before it
                                    ' is embedded in the filter string.
                                    Dim mb_model = MemberData.GetModel(jyReduced.User, "user_jinchal", String.Format("AND user_bu = '06' AND (user_jungji = '' OR user_jungji >= '{0}')", Replace(Replace(jyReduced.Ymd, "\", "\\"), "'", "''")))
                                    ' The doctor shown is the one resolved from the member's
                                    ' jinchal at the reduce date, through the shared Find object.
                                    CellX(itemJyContext.Outer.StateOwner.OwnerSheet.Sheet, itemJyContext.Outer.StateOwner.ListIndex, "처방의").Value = .GetDoctorModel(mb_model.jinchal, jyReduced.Ymd).name
                                Else
                                    CellX(itemJyContext.Outer.StateOwner.OwnerSheet.Sheet, itemJyContext.Outer.StateOwner.ListIndex, "처방의").Value = ""
                                End If
                            Else
                                ' Normal rows keep their jr model, jy model and raw YmdAutoList on
                                ' the 코드, 명칭 and OrderDay cells, so other handlers can read the
                                ' row's source data back from the sheet.
                                itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("코드").Index).Tag = itemJrModel
                                itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("명칭").Index).Tag = itemJyModel
                                itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("OrderDay").Index).Tag = headerText02

                                '2024-05-08
                                If ls_ysData <> itemJyModel.Yuhyung Then itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("유형").Index).Value = CodeMyungSeek("유형", itemJyModel.Yuhyung, False, "", False)
                                If ls_Jinchal <> itemJyModel.Jinchal Then itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("진료실").Index).Value = itemJyModel.Jinchal & Space(1) & .GetDoctorModel(itemJyModel.Jinchal, itemJrModel.Ymd).myung

                                ls_ysData = itemJyModel.Yuhyung
                                ls_Jinchal = itemJyModel.Jinchal

                                ' The ys category "1" or "2" sets the 코드 background to the
                                ' matching ClickColor. Any other value leaves it unchanged.
                                Select Case headerText03
                                    Case "1" : itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("코드").Index).BackColor = ClickColor.HyangJung
                                    Case "2" : itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("코드").Index).BackColor = ClickColor.MaYak
                                End Select


                                ' jyEtc15 "1" gives a blue, bold code cell.
                                If itemJyModel.jyEtc15 = "1" Then
                                    itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("코드").Index).ForeColor = Color.Blue
                                    itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("코드").Index).Font = New Font(PrescriptionSpread.Font, FontStyle.Bold)
                                End If
                                ' Changed orders are highlighted only when the program name is
                                ' 병동등록.
                                If PGNAME = "병동등록" Then
                                    If itemJyModel.ChangeOrder = "1" Then
                                        itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("명칭").Index).ForeColor = Color.Purple
                                        itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("명칭").Index).Font = New Font(PrescriptionSpread.Font, FontStyle.Bold)
                                    End If
                                End If

                                ' Gu "M" tints the row from 코드 to the last column. A DC of "1"
                                ' turns the text of the same range red.
                                If itemJyModel.Gu = "M" Then
                                    itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("코드").Index, itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.ColumnCount - 1).BackColor = Color.FromArgb(255, 224, 192) '마취약 배경색
                                End If
                                If itemJyModel.DC = "1" Then
                                    itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("코드").Index, itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.ColumnCount - 1).ForeColor = Color.Red
                                End If


                                itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("코드").Index).Value = itemJyModel.ysCode
                                ' The name gets a "[Pulv]" prefix when the item is hCode "03", the
                                ' jr Pulv flag is "1" and NotPulv is not "1".
                                itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("명칭").Index).Value = IIf((itemJyModel.hCode = "03" AndAlso itemJrModel.Pulv = "1") And itemJyModel.NotPulv <> "1", "[Pulv]", "") & itemJyModel.Myung
                                itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("G").Index).Value = itemJyModel.Gu
                                itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("예").Index).Value = itemJyModel.Wecode

                                ' Dialysis rows (JGubun "di" or buBCode "20") get the ToosukOrder
                                ' color on the 예 cell, but only when 투석오더사용여부 is on.
                                If itemJyModel.JGubun = "di" OrElse itemJyModel.buBCode = "20" Then
                                    If 투석오더사용여부 Then
                                        itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("예").Index).BackColor = ClickColor.ToosukOrder
                                    End If
                                End If

                                ' The daily dose always shows four decimals, for example 1.5 as
                                ' "1.5000".
                                itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("일투").Index).Value = Format(itemJyModel.Ilto, "#,##0.0000")
                                itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("D").Index).Value = itemJyModel.Haesu
                                itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("총").Index).Value = itemJyModel.Chongto

                                ' With EMR인증 on, the gubun value is converted by JyGubun.GetText
                                ' before it is shown, and the model's gubun field itself is
                                ' replaced.
                                If BaseListR.EMR인증.사용 Then
                                    itemJyModel.gubun = cspModCommon.EMR인증.JyGubun.GetText(itemJyModel.gubun, Nothing, itemJyModel.hCode, itemJyModel.mCode, itemJyModel.ysCode)
                                End If

                                itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("구분").Index).Value = itemJyModel.gubun
                                itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("용법").Index).Value = itemJyModel.Yongbup
                                itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("야").Index).Value = IIf(UCase(itemJyModel.Simya) = "Y", 1, 0)
                                itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("공").Index).Value = IIf(UCase(itemJyModel.Jy7) = "1", True, False)
                                itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("응").Index).Value = IIf(UCase(itemJyModel.Jy6) = "1", True, False)

                                itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("검").Index).Value = IIf(UCase(itemJyModel.gsChk) = "Y", True, False)

                                itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("참고사항").Index).Value = itemJyModel.Chamgo
                                ' Etc2 is the order stamp, formatted like the reduce stamp above.
                                itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("처방일시").Index).Value = Format(Val(itemJyModel.Etc2), "0000-00-00 00:00:00")

                                itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("OrderDay").Index).Value = Format(Val(itemJyModel.OrderDay), "0000-00-00")

                                ' P holds the pickup state. Bs "1" gives 1, except for a
                                ' discontinued order whose Etc11 is not "1", which gives 0. Bs "2"
                                ' gives 2. On the pickup tab with AutoPickupCheck on, the "P."
                                ' cell is also colored for Bs "1" and "2".
                                Select Case itemJyModel.Bs
                                    Case "1"
                                        If itemJyModel.DC = "1" Then
                                            If itemJyModel.Etc11 = "1" Then
                                                itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("P").Index).Value = 1

                                            Else
                                                itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("P").Index).Value = 0
                                            End If
                                        Else
                                            itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("P").Index).Value = 1
                                        End If

                                        If AutoPickupCheck = True Then
                                            If IlyDataGet = True Then itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("P.").Index).BackColor = Color.FromArgb(255, 48, 1) '20g 개선 
                                        End If
                                    Case "2"
                                        itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("P").Index).Value = 2

                                        If AutoPickupCheck = True Then
                                            If IlyDataGet = True Then itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("P.").Index).BackColor = Color.Gray '20g 개선 
                                        End If
                                    ' For any other Bs, P is set to 1 only on the pickup tab with
                                    ' AutoPickupCheck on. Otherwise it keeps the value set earlier
                                    ' in the load.
                                    Case Else '전산처방은 기본적으로 처방내역 콤보박스에서 selected 된상태로 넘어온다.
                                        If AutoPickupCheck = True Then
                                            If IlyDataGet = True Then
                                                itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("P").Index).Value = 1
                                                '20g개선 - > 전산처방을 모두 기본 selected 상태로 시작.
                                            End If
                                        End If
                                End Select

                                '처리자(전산, 간호사 /전산은 수정불가)
                                If itemJyModel.bIlto = 1 Then '2012-04-09
                                    ' bIlto 1 sets A to 1 and, outside acting mode, colors the
                                    ' whole row RoyalBlue. bIlto 2 sets A to 2. Any other value
                                    ' leaves A untouched.
                                    If Option_Acting = False Then
                                        itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, 0, itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.ColumnCount - 1).ForeColor = Color.RoyalBlue

                                    End If
                                    itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("A").Index).Value = 1
                                ElseIf itemJyModel.bIlto = 2 Then
                                    itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("A").Index).Value = 2
                                End If

                                ' These assignments come after the earlier 야, 공, 응 and 검 writes,
                                ' so their values remain. 야 is 1 for "Y", 2 for "S" and 0
                                ' otherwise, without regard to case.
                                If UCase(itemJyModel.Simya) = "Y" Then
                                    itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("야").Index).Value = 1
                                ElseIf UCase(itemJyModel.Simya) = "S" Then
                                    itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("야").Index).Value = 2
                                Else
                                    itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("야").Index).Value = 0
                                End If
                                itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("공").Index).Value = IIf(Trim(itemJyModel.Jy7) = "1", True, False)
                                itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("응").Index).Value = IIf(Trim(itemJyModel.Jy6) = "1", True, False)
                                itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("검").Index).Value = IIf(Trim(itemJyModel.gsChk) = "Y", True, False)


                                ' The 가감, 침술 and 혈 columns are filled only for hymd data, through
                                ' the *MyungSetting lookups.
                                If hymd Then
                                    itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("가감").Index).Value = BasisMyungSetting(itemJyModel.Basis)
                                    itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("가감코드").Index).Value = itemJyModel.seCode


                                    itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("침술").Index).Value = ChimMyungSetting(itemJyModel.Chim)
                                    itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("혈1").Index).Value = HyulHMyungSetting(itemJyModel.Hyul1)

                                    itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("혈2").Index).Value = HyulHMyungSetting(itemJyModel.Hyul2)

                                    itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("혈3").Index).Value = HyulHMyungSetting(itemJyModel.Hyul3)
                                End If
                                If itemJyModel.DC = "1" Then
                                    ' The DC time is converted by getDate with Date.MinValue as
                                    ' the fallback, then shown as yyyy-MM-dd HH:mm:ss.
                                    itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("DC일시").Index).Value = getDate(itemJyModel.dcDate, Date.MinValue).ToString("yyyy-MM-dd HH:mm:ss")
                                End If
                                ' The prescribing doctor is resolved from Jinchal at the order's
                                ' Ymd through the shared Find object.
                                itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("처방의").Index).Value = .GetDoctorModel(itemJyModel.Jinchal, itemJyModel.Ymd).name



                                If Option_Acting Then
                                    ' tsr has slots 0 to 6, and slots 1 to 6 feed columns T1–T6.
                                    ' TimeStamp fills the planned slots from hCode, Haesu, Yongbup
                                    ' and the acting time. MdRead then loads the recorded
                                    ' administrations and returns the set number, user, auto and
                                    ' dup through its arguments.
                                    Dim tsr(6) As ActingRecordChecker.TimeStampRecord
                                    Dim mSetNo As Integer = 0
                                    Dim mSetUser As String = ""
                                    Dim mSetAuto As Integer = 0
                                    Dim mSetDup As Integer = 0
                                    Dim mDCUser As String = ""

                                    ' Codes in the list get Haesu 1 before the timestamps are
                                    ' built, which changes how many slots TimeStamp plans.
                                    If acting_yf_list.Contains(itemJyModel.ysCode) Then
                                        itemJyModel.Haesu = 1
                                    End If
                                    ActingRecordChecker.TimeStamp(tsr, itemJyModel.hCode, itemJyModel.Haesu, itemJyModel.Yongbup, hymd, itemJyModel.ActingTime, itemJyModel.ysCode, Nothing, Nothing, Nothing)
                                    ActingRecordChecker.MdRead(CInt(itemJyModel.Auto), itemJyModel.Saup, itemJyModel.Haesu, itemJyModel.Yongbup, tsr, CurrentRecord.Chart, itemJyModel.Ymd, mSetNo, mSetUser, mSetAuto, mSetDup, mDCUser, False, hymd)

                                    ' The md record's auto, user and set number are kept in hidden
                                    ' columns.
                                    itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("mdAuto").Index).Value = mSetAuto
                                    itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("mdUser").Index).Value = mSetUser
                                    itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("mdDup").Index).Value = mSetNo

                                    ' Only orders that are not discontinued are touched. In that
                                    ' branch DCYN is False, so T, Time and Nurse are unlocked. DC
                                    ' rows keep whatever lock and values they already had.
                                    Dim DCYN As Boolean = (itemJyModel.DC = "1")
                                    For iT As Integer = 1 To 6
                                        If itemJyModel.DC <> "1" Then
                                            itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("T" & iT).Index).Locked = DCYN
                                            itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("Time" & iT).Index).Locked = DCYN
                                            itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("Nurse" & iT).Index).Locked = DCYN
                                            ' A slot with a valid time shows a check with the 미투약
                                            ' reason as a note, the time as HH:mm and the nurse.
                                            ' Chk 1 or 2 colors the T, Time and Nurse cells green;
                                            ' any other value colors them red.
                                            If IsDate(Trim(tsr(iT).tTime)) = True Then
                                                itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("T" & iT).Index).CellType = Make_SpreadChkCellType(True, ChkRed1, ChkRed0, ChkGray1)
                                                itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("T" & iT).Index).Note = tsr(iT).mitoyakSayu
                                                itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("Time" & iT).Index).Value = Format(CDate(Trim(tsr(iT).tTime)), "HH:mm")
                                                itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("Nurse" & iT).Index).Value = tsr(iT).User
                                                itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("T" & iT).Index).Tag = Val(tsr(iT).Chk)
                                                itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("Time" & iT).Index).Tag = tsr(iT).tTime
                                                itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("Nurse" & iT).Index).Tag = tsr(iT).User
                                                Select Case Val(tsr(iT).Chk)
                                                    Case 1, 2
                                                        itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("T" & iT).Index).Value = Val(tsr(iT).Chk)
                                                        itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("T" & iT).Index, itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("T" & iT).Index + 2).BackColor = Color.FromArgb(200, 255, 200)
                                                    Case Else
                                                        itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("T" & iT).Index, itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("T" & iT).Index + 2).BackColor = Color.FromArgb(255, 200, 200)
                                                End Select
                                            Else
                                                ' A slot without a time gets a gray unchecked cell
                                                ' type, and its Time, Nurse, value and tag are
                                                ' cleared.
                                                itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("T" & iT).Index).CellType = Make_SpreadChkCellType(True, ChkRed1, My.Resources.chkGray0, ChkGray1)
                                                itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("Nurse" & iT).Index).Value = Nothing
                                                itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("Time" & iT).Index).Value = Nothing
                                                itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("T" & iT).Index).Value = 0
                                                itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("T" & iT).Index).Tag = 0
                                            End If
                                        End If
                                    Next
                                End If

                                ' Same period parsing as for reduce lines. Here the "date,dup,bun"
                                ' entries are also kept on the 유형 cell's Tag.
                                Dim splitOrderDay As String() = Split(headerText02, ",")
                                Dim ydl_list As New List(Of String)

                                If splitOrderDay.Length > 0 Then
                                    Dim arrAutoBuho As New List(Of String)

                                    For Each v In splitOrderDay
                                        Dim s() As String = Split(v, "|")

                                        Dim odate As String = Trim(s(0))
                                        Dim dup As Integer = CInt(Val(s(1)))
                                        Dim bun As Integer = CInt(Val(s(2)))
                                        Dim tdate As String = Format(Val(odate), "0000-00-00")
                                        If IsDate(tdate) Then
                                            ydl_list.Add(tdate)
                                            arrAutoBuho.Add(odate & "," & CStr(dup) & "," & CStr(bun))
                                        End If

                                    Next
                                    itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("유형").Index).Tag = arrAutoBuho
                                    itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("기간").Index).Tag = Join(ydl_list.ToArray, vbCrLf)

                                    If ydl_list.Min() = ydl_list.Max() Then
                                        itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("기간").Index).Value = ydl_list.Min()
                                    Else
                                        itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("기간").Index).Value = ydl_list.Min() & "~" & ydl_list.Max()
                                    End If
                                End If


                                '# 신규처방(ysCode=명칭) 이면
                                '# 색상으로 바꾸기
                                If itemJyModel.ysCode = "" And itemJyModel.Myung <> "" Then
                                    itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("명칭").Index).ForeColor = Color.Green
                                End If

                                '#  투약 하료된 건은 수정 할수없게.
                                '# ■의료진은 모든 기록 수정 환경에서 본인 처방건은
                                '#   수정 가능하도록 한시적 오픈함.
                                If (Not (_currentUser.aInsert = "1" Or _currentUser.aUpdate = "1") Or Trim(itemJyModel.Etc18) = "1") And itemJyModel.Auto > 0 Then
                                    itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, 1, itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.ColumnCount - 1).ForeColor = Color.Olive
                                    itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, 1, itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.ColumnCount - 1).Locked = True
                                End If

                                '기본 혹은 별도설정된 칼라를 강제로 설정
                                SelfColorSet(PrescriptionSpread, "전체내역", CurrentRecord.Weibgu, itemJyContext.Outer.StateOwner.ListIndex)

                                ' A color configured for this drug code replaces the 코드 background
                                ' last. Black counts as "no color" and is ignored.
                                Dim selfYdlColor As Color = Nothing
                                If itemYsColors.TryGetValue(itemJyModel.ysCode, selfYdlColor) Then
                                    If selfYdlColor <> Color.Black Then
                                        itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Cells(itemJyContext.Outer.StateOwner.ListIndex, itemJyContext.Outer.StateOwner.OwnerSheet.Sheet.Columns("코드").Index).BackColor = selfYdlColor
                                    End If
                                End If
                            End If
                        Next

                        ' The staging table is disposed at the end of each pass; the next pass
                        ' builds its own.
                        tb.Dispose() '2017-10-17
                    End If

                End If

            Next

            ' ActingColumnSet runs once, after all five passes, and is given the mode read at the
            ' start.
            ActingColumnSet(Option_Acting)
            ' Ends the Find object's use. The early-exit path disposes it as well, so every path
            ' out of the With block releases it.
            .Dispose()

            '2020-10-04
            If IlyDataGet = False Then
                NewBsPRNLoad()
            End If
        End With
    End Sub

End Class
