' Fills two sheets of the prescription spread for one day. The Acting sheet is built from the
' records that GetActingJys returns. The Verbal Order sheet is built from a month-suffixed order
' table queried for the current record. actingRead either passes all records straight to
' DisplayActing or, outside the Is구병동 case, groups them by hCode and puts a coloured header row
' before each group. VerbalOrder turns each database row into a jyRecord, keeps it in the row's
' first cell Tag, and writes its fields to columns found by header text. Both sheets end trimmed
' to their last row that holds data.
Imports cspCalculateStructure
Imports cspModCommon
Imports cspModComSpread
Imports FarPoint.Win.Spread

Partial Public Class frmPrescriptions
    Inherits UserControl

    ''' <summary>2022-05-12
    ''' 입원기록지에서 작용약 불러오기
    ''' </summary>
    Private Sub actingRead(ByVal Ymd As String)

        Dim YfList As List(Of String) = ActingRecordChecker.GetYfList()
        Dim subSh As SheetView = PrescriptionSpread.Sheets.Item("Acting")

        ' Records are loaded before the sheet is touched so their count can presize it.
        Dim ActingJys As List(Of clsCalculateStructure.jyRecord) = GetActingJys(Ymd)

        subSh.RowCount = 0 'UserEntry_TextChanged 에서 호출되어 Edit Mode일 경우 Sheet Clear하는 문제 방지 
        ' One row is reserved per record; the grouped path adds one more row per header, and the
        ' trim at the end removes any rows left unused.
        subSh.RowCount = ActingJys.Count

        Dim ReadedRowIdx As Integer
        Dim iRowIdx As Integer
        Dim groupedByhCodeName As IEnumerable(Of (String, IEnumerable(Of clsCalculateStructure.jyRecord)))

        ' Returning here still leaves the sheet at zero rows, so a day with no records shows an
        ' empty Acting sheet.
        If ActingJys.Count = 0 Then Return

        If Is구병동() = True Then

            ' In this path detail rows start at row 0 and no group headers are written.
            ReadedRowIdx = 0

            DisplayActing(Ymd, YfList, ActingJys, ReadedRowIdx)
        Else

            ' Groups records by hCode and sorts the groups by hCode; each group's first element
            ' has the group key as its hCode, so every tuple is (hCode, that group's records).
            ' Records with hCodes B, A, B give group A with one record, then group B with two.
            groupedByhCodeName = ActingJys _
                        .GroupBy(Function(s) s.hCode _
                        , Function(s) s _
                        , Function(hCode, a) New With {.hCode = hCode, .Group = a}) _
                        .OrderBy(Function(a) a.Group.ElementAtOrDefault(0).hCode) _
                        .Select(Function(a) (a.Group.ElementAtOrDefault(0).hCode, a.Group))

            For Each tp In groupedByhCodeName

                With subSh
                    ' Each header needs a row beyond the presized count; 3 records in 2 groups
                    ' grow the sheet from 3 to 5 rows.
                    .RowCount += 1
                    ' The header text is a bullet followed by the name looked up for the group's
                    ' hCode, with Hanbang() passed to the lookup.
                    CellX(subSh, iRowIdx, 0).Value = $" • {GethCodeName(tp.Item1, Hanbang())}"

                    ' The span covers every column so the header reads as one band across the
                    ' sheet.
                    .AddSpanCell(iRowIdx, 0, 1, .ColumnCount)

                    With .Rows(iRowIdx)

                        .Font = New Font("Arial", 10, FontStyle.Bold)
                        .ForeColor = Color.White
                        .BackColor = Color.SteelBlue
                        .VerticalAlignment = CellVerticalAlignment.Center
                    End With

                    ' Moves past the header; iRowIdx is carried across loop passes, so the next
                    ' header is written at whatever row it holds when the loop comes round again.
                    iRowIdx += 1
                End With

                ' The group's records are passed with the row just below its header.
                DisplayActing(Ymd, YfList, tp.Item2, iRowIdx)
            Next
        End If


        ' GetLastNonEmptyRow gives the index of the last row holding data, so adding 1 turns it
        ' into a row count and drops trailing empty rows.
        subSh.RowCount = subSh.GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1

    End Sub

    ''' <summary>2023-05-14
    ''' 입원차트 오더 로드
    ''' </summary>
    Private Sub VerbalOrder(Ymd As String)

        ' Orders are stored per month: the table name is JYTABLE followed by the first six
        ' characters of Ymd, so "20230514" reads the table ending in "202305".
        Dim sqlTable As String = JYTABLE & Strings.Left(Ymd, 6)

        Dim dt As DataTable
        Dim sql As String
        Dim k As Integer

        Dim subSh As FarPoint.Win.Spread.SheetView = PrescriptionSpread.Sheets("Verbal Order")
        subSh.RowCount = 0

        sql = " SELECT * FROM " & sqlTable & " "
        sql = sql & " WHERE jy_saup = '" & EscapeSql(CurrentRecord.Saup) & "' "
        sql = sql & " And jy_weibgu = '" & EscapeSql(CurrentRecord.Weibgu) & "' "
        sql = sql & " And jy_chart = '" & EscapeSql(CurrentRecord.Chart) & "' "
        sql = sql & " And jy_yuhyung = '" & EscapeSql(CurrentRecord.Yuhyung) & "' "
        sql = sql & " And jy_jinchal = '" & EscapeSql(CurrentRecord.Jinchal) & "' "
        ' The date filter uses CurrentRecord.Ymd, so the Ymd argument only chooses the monthly
        ' table.
        sql = sql & " And jy_ymd = '" & EscapeSql(CurrentRecord.Ymd) & "' "
        ' Only rows with an empty jy_docuser and not marked discontinued (jy_dc '1') are shown,
        ' ordered by jy_auto and then jy_dcdate.
        sql = sql & " AND jy_docuser = '' "
        sql = sql & " AND jy_dc <> '1' "
        sql = sql & " ORDER BY jy_auto ASC, jy_dcdate ASC "

        dt = modCommon.My_SELECT(modCommon.DbConnection, sql, DBNAME & CurrentRecord.Saup)

        If dt.Rows.Count > 0 Then

            With subSh

                .RowCount = dt.Rows.Count

                k = 0

                ' GetHeader maps a column header text to its column index, so cells are addressed
                ' by header names rather than fixed positions.
                Dim GetHeader As Func(Of String, Integer) = GetIndexClosure(subSh)

                For Each dr As DataRow In dt.Rows
                    With dr

                        Dim r As New clsCalculateStructure.jyRecord

                        r.Auto = .Item("jy_auto")
                        r.jrAuto = .Item("jy_jrauto")
                        ' OldJyAuto and OldJy start equal to Auto and Dup, keeping the loaded
                        ' values next to the current ones.
                        r.OldJyAuto = r.Auto
                        r.Dup = .Item("jy_dup")
                        r.OldJy = r.Dup

                        ' Appending "" before Trim$ turns a DBNull text field into an empty
                        ' string.
                        r.ysCode = Trim$(.Item("jy_yscode") & "")
                        r.Myung = Trim$(.Item("jy_myung") & "")
                        r.Gu = Trim$(.Item("jy_gu") & "")
                        r.Wecode = Trim$(.Item("jy_wecode") & "")
                        ' Ilto is displayed below with the format ##,##0.000, so 1234.5 appears as
                        ' 1,234.500.
                        r.Ilto = CDec(.Item("jy_ilto"))
                        r.Haesu = .Item("jy_haesu")
                        r.Chongto = .Item("jy_chongto")
                        r.Htoyak = .Item("jy_htoyak")

                        Dim strYongbup As String = Trim$(.Item("jy_yongbup") & "")
                        r.Yongbup = GetStr(strYongbup, 0)

                        r.Chamgo = Trim$(.Item("jy_chamgo") & "")
                        r.hCode = Trim$(.Item("jy_hcode") & "")
                        r.mCode = Trim$(.Item("jy_mcode") & "")
                        r.Bs = Trim$(.Item("jy_bs") & "")
                        r.Etc2 = Trim$(.Item("jy_etc2") & "")
                        r.Username = Trim$(.Item("jy_username") & "")

                        ' The extra columns are filled only when Hanbang() is true; otherwise
                        ' those cells stay empty.
                        If Hanbang() = True Then
                            r.Basis = Trim$(.Item("jy_basis") & "")
                            r.seCode = Trim$(.Item("jy_secode") & "")
                            r.Chim = Trim$(.Item("jy_chim") & "")
                            r.Hyul1 = Trim$(.Item("jy_hyul1") & "")
                            r.Hyul2 = Trim$(.Item("jy_hyul2") & "")
                            r.Hyul3 = Trim$(.Item("jy_hyul3") & "")

                            '가감
                            subSh.Cells(k, GetHeader("가감")).Value = BasisMyungSetting(r.Basis)
                            '가감코드
                            subSh.Cells(k, GetHeader("가감코드")).Value = r.seCode
                            '침술
                            subSh.Cells(k, GetHeader("침술")).Value = ChimMyungSetting(r.Chim)
                            '혈1
                            subSh.Cells(k, GetHeader("혈1")).Value = HyulHMyungSetting(r.Hyul1)
                            '혈2
                            subSh.Cells(k, GetHeader("혈2")).Value = HyulHMyungSetting(r.Hyul2)
                            '혈3
                            subSh.Cells(k, GetHeader("혈3")).Value = HyulHMyungSetting(r.Hyul3)
                        End If

                        ' The whole record is kept in the Tag of column 0 so other code can read
                        ' it back from the row.
                        subSh.Cells(k, 0).Tag = r

                        '코드
                        subSh.Cells(k, GetHeader("코드")).Value = r.ysCode
                        '명칭
                        subSh.Cells(k, GetHeader("명칭")).Value = r.Myung
                        'G
                        subSh.Cells(k, GetHeader("G")).Value = r.Gu
                        '예
                        subSh.Cells(k, GetHeader("예")).Value = r.Wecode
                        '일투
                        subSh.Cells(k, GetHeader("일투")).Value = Format(r.Ilto, "##,##0.000")
                        'D
                        subSh.Cells(k, GetHeader("D")).Value = r.Haesu
                        '총
                        subSh.Cells(k, GetHeader("총")).Value = r.Chongto
                        '용법
                        subSh.Cells(k, GetHeader("용법")).Value = r.Yongbup
                        '참고사항
                        subSh.Cells(k, GetHeader("참고사항")).Value = r.Chamgo
                        '입력자
                        subSh.Cells(k, GetHeader("입력자")).Value = r.Username
                        '입력일시
                        subSh.Cells(k, GetHeader("입력일시")).Value = r.Etc2
                        'jyAuto
                        subSh.Cells(k, GetHeader("jyAuto")).Value = r.Auto

                        ' k follows the DataTable row order, which fits because RowCount was set
                        ' to dt.Rows.Count.
                        k += 1

                    End With
                Next
            End With

            ' Same trim as in actingRead: the last data row index plus 1 becomes the row count.
            subSh.RowCount = subSh.GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data) + 1

        End If

        dt = Nothing

    End Sub

End Class
