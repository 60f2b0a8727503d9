' Loads a chart's intake/output history from the nsiosheet table into sprIOHistory, grouping rows
' by date and closing each date with a yellow total row. IOSheetLoad_History builds the query from
' WardRecord and turns each returned row into an nsIORecord through nsIOSheetReadFromRs. It then
' writes each record's values with ioSpreadInsert, which can call FluidLock to lock input cells on
' sprIO when the record's in_Index is "F". Ward settings in BaseListData decide which diet columns
' show, how rows are ordered and how the intake total is computed. HistoryClear resets the shared
' WardRecord, the current user and the history view.
Imports cspModCommon
Imports cspModCommon.modCommon

Imports cspModCommon.cShift
Imports cspVarSetup
Imports cspModComRecord.modEMRBasicInfoRecord
Imports cspModComRecord.modEMRWardRecord
Imports cspModels.clsWardIOSheetModels
Imports cspModComSpread.modComSpread
Imports DevComponents.DotNetBar
Imports MySql.Data.MySqlClient

Partial Public Class frmIOSheet
    Inherits UserControl

#Region " Definition Module Level "

#End Region

#Region " Wet EMR Received Method & Property "

    ''' <summary>
    ''' Every value placed inside a single-quoted literal in the history query passes through here.
    ''' A Nothing value is turned into an empty string before escaping, so it becomes an empty
    ''' literal rather than failing.
    ''' </summary>
    Private Shared Function EscapeSql(ByVal value As String) As String
        Return MySqlHelper.EscapeString(If(value, ""))
    End Function

    ''' <summary>
    ''' With NextHistory False the sheet is emptied and dates are taken up to and including
    ''' WardRecord.Ymd. With NextHistory True existing rows are kept, and dates strictly before the
    ''' given Ymd are appended below them. Each call adds at most 30 distinct dates.
    ''' </summary>
    Public Sub IOSheetLoad_History(Optional Ymd As String = "", Optional NextHistory As Boolean = False)
        ' The lower date bound is the Ibymd value, falling back to WardRecord.Ymd when it is
        ' blank. In that fallback only dates equal to WardRecord.Ymd can match on a first load.
        Dim nFtYmd As String = Trim(WardRecord.Ibymd)

        If Trim(nFtYmd) = "" Then nFtYmd = WardRecord.Ymd

        If Not NextHistory Then
            Ymd = WardRecord.Ymd
            sprIOHistory.Sheets(0).RowCount = 0
        End If

        With sprIOHistory.Sheets(0)
            ' Column visibility only hides columns. ioSpreadInsert still writes Dietcc and Diet종류
            ' for every row.
            If cspModCommon.BaseListData.병동.Dietcc추가 Then .Columns("Dietcc").Visible = True Else .Columns("Dietcc").Visible = False
            If cspModCommon.BaseListData.병동.Diet종류추가 Then .Columns("Diet종류").Visible = True Else .Columns("Diet종류").Visible = False
        End With

        ' The subquery picks the distinct dates with non-discontinued rows (io_dc other than '1')
        ' in range. The outer query then fetches every non-discontinued row on those dates, so a
        ' date's rows are never split across calls.
        Dim sql As String = String.Format(" SELECT * 
                 FROM nsiosheet a, 
                 (SELECT DISTINCT io_ymd FROM nsiosheet 
                  WHERE io_chart = '{0}' 
                  AND io_ymd >= '{1}' 
                  AND io_ymd {2} '{3}' 
                  AND io_dc <> '1' ", EscapeSql(WardRecord.Chart), EscapeSql(nFtYmd),
                                  If(NextHistory, "<", "<="), EscapeSql(Ymd))

        ' The fragment returned here lands inside the subquery before its ORDER BY and LIMIT, so
        ' it narrows which dates count toward the 30.
        sql += cls열람.MakeQuery("io_ymd", _currentUser, WardRecord.Chart, "1")

        sql += String.Format(" ORDER BY io_ymd DESC LIMIT 30
                 ) b
                 WHERE io_chart = '{0}' 
                 AND a.io_ymd = b.io_ymd 
                 AND a.io_dc <> '1' 
                 ORDER BY a.io_ymd DESC,", EscapeSql(WardRecord.Chart))

        ' Rows are ordered by descending date, then by time before shift or by shift before time.
        ' FIELD(a.io_shift, 'N') is 1 for 'N' and 0 otherwise, so with 간호시간순서NDE set, N-shift rows
        ' sort first at that level.
        If BaseListR.병동.정렬기준시간 Then
            sql += String.Format(" a.io_time, {0} a.io_shift, a.io_in_index DESC", If(BaseListR.병동.간호시간순서NDE, "FIELD(a.io_shift, 'N') DESC,", ""))
        Else
            sql += String.Format(" {0} a.io_shift, a.io_time, a.io_in_index DESC", If(BaseListR.병동.간호시간순서NDE, "FIELD(a.io_shift, 'N') DESC,", ""))
        End If
        Dim dt As DataTable = My_SELECT(DbConnection, sql, WSREC.DBDir)
        If dt.Rows.Count > 0 Then
            With sprIOHistory.Sheets(0)
                ' RowIndex starts one above the first free row because the loop increments it
                ' before writing. On an emptied sheet it starts at -1, so the first record lands
                ' on row 0.
                Dim RowIndex As Integer = .RowCount - 1
                Dim GroupName As String = ""
                Dim nShift As String = ""
                Dim nTime As String = ""
                Dim StartRow As Integer
                Dim ColumnNames As String()

                ' These are the columns summed into each total row. Dietcc is summed only when the
                ' ward shows it. The Urine횟수 and Stool횟수 counts are never summed.
                If cspModCommon.BaseListData.병동.Dietcc추가 Then
                    ColumnNames = New String() {"Dietg", "Dietcc", "Dietkcal",
                                          "Watercc", "Etccc", "Etckcal",
                                          "Fluidcc", "Fluidkcal", "Totalcc",
                                          "Totalkcal", "Urinecc", "Stool",
                                          "Vomit", "Etc", "Total"}
                Else
                    ColumnNames = New String() {"Dietg", "Dietkcal",
                                          "Watercc", "Etccc", "Etckcal",
                                          "Fluidcc", "Fluidkcal", "Totalcc",
                                          "Totalkcal", "Urinecc", "Stool",
                                          "Vomit", "Etc", "Total"}
                End If
                ' A date's total row: the sums of its rows (StartRow up to RowIndex) under the date in the 일자 tag.
                Dim AddTotalRow = Sub(gName As String)
                                      ' The empty GroupName passed before the first record makes
                                      ' this a no-op, so no total row precedes the first date.
                                      If gName = "" Then Return
                                      If RowIndex >= .RowCount Then .RowCount += 100
                                      .Cells(RowIndex, .Columns("일자").Index).Tag = gName
                                      .Cells(RowIndex, .Columns("작성자").Index).Value = "합계"
                                      For Each cName As String In ColumnNames
                                          Dim nSum As Double = 0
                                          For r As Integer = StartRow To RowIndex - 1
                                              ' Val of the cell text plus "" turns empty cells
                                              ' into 0. For example, a date whose rows hold
                                              ' Urinecc 300, empty and 150 gets a total of 450.
                                              nSum += Val(.Cells(r, .Columns(cName).Index).Value & "")
                                          Next
                                          .Cells(RowIndex, .Columns(cName).Index).Value = nSum
                                      Next
                                      .Rows(RowIndex).BackColor = Color.LightYellow
                                      RowIndex += 1
                                  End Sub
                ' Trace with two rows on date A followed by one on date B. A's rows fill rows 0
                ' and 1. At row 2 the date changes, so A's total is written on row 2 and B's first
                ' row moves to row 3.
                For Each dR As DataRow In dt.Rows '2012-07-17
                    RowIndex += 1
                    Dim ioR As nsIORecord

                    ' Rows are added 100 at a time and trimmed after the loop. The total row added
                    ' right after this check can push RowIndex one past this growth.
                    If RowIndex >= .RowCount Then .RowCount += 100

                    ioR = nsIOSheetReadFromRs(dR)

                    If GroupName <> ioR.Ymd Then
                        AddTotalRow(GroupName)

                        ' The shift and time trackers reset on each new date, so the first row of
                        ' every date shows its shift and time even when they match the previous
                        ' date's last row.
                        nShift = ""
                        nTime = ""
                        ' An eight-digit value such as 12345678 is shown as 1234-56-78.
                        .Cells(RowIndex, .Columns("일자").Index).Value = Format(Val(ioR.Ymd), "0000-00-00")
                        StartRow = RowIndex
                    End If

                    ' The full record is kept in column 0's tag so later code can reach the row's
                    ' data without rereading the database.
                    .Cells(RowIndex, 0).Tag = ioR
                    If nShift <> ioR.Shift Then .Cells(RowIndex, .Columns("구분").Index).Value = ioR.Shift

                    If nTime <> ioR.ioTime Then
                        ' The time is shown as hours and minutes from its first four characters,
                        ' e.g. "0930" becomes "09:30".
                        .Cells(RowIndex, .Columns("시간").Index).Value = Strings.Left(ioR.ioTime, 2) + ":" + Mid(ioR.ioTime, 3, 2)
                    End If

                    .Cells(RowIndex, .Columns("작성자").Index).Value = ioR.Nurse
                    .Cells(RowIndex, .Columns("종류").Index).Value = ioR.in_Index

                    ioSpreadInsert(sprIOHistory.Sheets(0), RowIndex, ioR, True)

                    GroupName = ioR.Ymd
                    nShift = ioR.Shift
                    nTime = ioR.ioTime
                Next dR

                ' This matches the increment at the top of the loop, so the last date's total sits
                ' directly below its last row, just as earlier totals do.
                RowIndex += 1
                AddTotalRow(GroupName)

                ' This drops the unused padding left by the 100-row growth.
                .RowCount = .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data) + 1
            End With
        End If

        dt = Nothing
    End Sub

    ''' <summary>
    ''' When lock is True, the listed cells in the given sprIO row are emptied, grayed and locked.
    ''' When False they are unlocked and their back color is reset to an empty Color. Unlocking does
    ''' not restore cleared values.
    ''' </summary>
    Private Sub FluidLock(ByVal lock As Boolean, ByVal Row As Integer)
        If cspModCommon.BaseListData.병동.Dietcc추가 Then
            Dim IrChk As String() = {"Dietg", "Dietcc", "Dietkcal",
                                      "Watercc", "Etc내용", "Etccc", "Etckcal"}
            For Each it As String In IrChk
                With Me.sprIO.Sheets(0)
                    If lock Then .Cells(Row, .Columns(it).Index).Value = Nothing
                    .Cells(Row, .Columns(it).Index).BackColor = If(Not lock, New Color, Color.LightGray)
                    .Cells(Row, .Columns(it).Index).Locked = lock
                End With
            Next it
        Else
            Dim IrChk As String() = {"Dietg", "Dietkcal",
                                      "Watercc", "Etc내용", "Etccc", "Etckcal"}
            For Each it As String In IrChk
                With Me.sprIO.Sheets(0)
                    If lock Then .Cells(Row, .Columns(it).Index).Value = Nothing
                    .Cells(Row, .Columns(it).Index).BackColor = If(Not lock, New Color, Color.LightGray)
                    .Cells(Row, .Columns(it).Index).Locked = lock
                End With
            Next it
        End If
    End Sub

    ''' <summary>
    ''' historyDisplay True keeps FluidLock from running, so filling the history sheet never alters
    ''' sprIO. Records flagged nHistory skip the user, input-date and batch columns and are drawn in
    ''' a light blue-violet foreground.
    ''' </summary>
    Private Sub ioSpreadInsert(ByVal Sv As FarPoint.Win.Spread.SheetView, ByVal Row As Integer, ByVal ioR As nsIORecord, Optional ByVal historyDisplay As Boolean = False)
        With Sv
            .Cells(Row, .Columns("Dietg").Index).Value = ioR.in_DietG
            .Cells(Row, .Columns("Dietcc").Index).Value = ioR.in_DietCC
            .Cells(Row, .Columns("Dietkcal").Index).Value = ioR.in_DietCal
            .Cells(Row, .Columns("Watercc").Index).Value = ioR.in_Water
            .Cells(Row, .Columns("Etc내용").Index).Value = ioR.in_Etc
            .Cells(Row, .Columns("Etccc").Index).Value = ioR.in_EtcCc
            .Cells(Row, .Columns("Etckcal").Index).Value = ioR.in_EtcCal
            .Cells(Row, .Columns("Fluid종류").Index).Value = ioR.in_FluidName
            .Cells(Row, .Columns("Fluidcc").Index).Value = ioR.in_FluidCc
            .Cells(Row, .Columns("Fluidkcal").Index).Value = ioR.in_Fluid
            .Cells(Row, .Columns("Totalcc").Index).Value = ioR.in_TotalCc
            .Cells(Row, .Columns("Totalkcal").Index).Value = ioR.in_TotalCal
            .Cells(Row, .Columns("Urine횟수").Index).Value = ioR.out_UrineFreq
            .Cells(Row, .Columns("Urinecc").Index).Value = ioR.out_Urine
            .Cells(Row, .Columns("Stool횟수").Index).Value = ioR.out_StoolNum
            .Cells(Row, .Columns("Stool").Index).Value = ioR.out_Stool
            .Cells(Row, .Columns("Vomit").Index).Value = ioR.out_Vomit
            .Cells(Row, .Columns("Etc").Index).Value = ioR.out_Etc
            .Cells(Row, .Columns("Total").Index).Value = ioR.out_Total

            CellX(Sv, Row, "Diet종류").Value = ioR.Etc1

            .Cells(Row, .Columns("비고").Index).Value = ioR.Etc2

            If Not ioR.nHistory Then
                .Cells(Row, .Columns("Username").Index).Value = ioR.inUser
                .Cells(Row, .Columns("Auto").Index).Value = ioR.Auto
                ' An input date such as "20240105093000" becomes "2024-01-05 09:30:00" through the
                ' numeric mask.
                .Cells(Row, .Columns("입력일시").Index).Value = Format(Val(ioR.inDate), "0000-00-00 00:00:00")

                .Cells(Row, .Columns("일괄").Index).Text = Trim(If(ioR.Batch, ""))
                ' The batch time keeps the first two characters as hours and everything from the
                ' third character on after the colon.
                .Cells(Row, .Columns("일괄입력시간").Index).Text = Strings.Left(ioR.batchTime, 2) & ":" & Mid(ioR.batchTime, 3)

                If Not historyDisplay Then FluidLock(ioR.in_Index = "F", Row)
            End If

            If ioR.nHistory Then
                ' The color range runs from the 종류 column to the last column. The reset branch
                ' matters because rows are reused when the sheet is refilled.
                .Cells(Row, .Columns("종류").Index, Row, .ColumnCount - 1).ForeColor = Color.FromArgb(128, 128, 255)
            Else
                .Cells(Row, .Columns("종류").Index, Row, .ColumnCount - 1).ForeColor = New Color
            End If
        End With
    End Sub

    ''' <summary>
    ''' Text columns are concatenated with "" before Trim, so database nulls become empty strings.
    ''' Numeric columns go straight through CDbl or CLng, which require non-null values.
    ''' </summary>
    Public Function nsIOSheetReadFromRs(ByVal dR As DataRow) As nsIORecord
        Dim resData As New nsIORecord

        nsIORecordClear(resData)

        With resData
            .Auto = CDbl(dR("io_auto"))
            .itAuto = CDbl(dR("io_itauto"))
            .Ibymd = Trim(dR("io_ibymd") & "")
            .Ymd = Trim(dR("io_ymd") & "")
            .Check = Trim(dR("io_check") & "")
            .Saup = Trim(dR("io_saup") & "")
            .Chart = Trim(dR("io_chart") & "")
            .Yuhyung = Trim(dR("io_yuhyung") & "")
            .Jinchal = Trim(dR("io_jinchal") & "")
            .bsCode = Trim(dR("io_bscode") & "")
            .Suname = Trim(dR("io_suname") & "")
            .Nai = Trim(dR("io_nai") & "")
            .Sex = Trim(dR("io_sex") & "")
            .ibTerm = CLng(dR("io_ibterm"))
            .Shift = Trim(dR("io_shift") & "")
            .ioTime = Trim(dR("io_time") & "")
            .Nurse = Trim(dR("io_nurse") & "")
            .Batch = Trim(dR("io_batch") & "")
            .batchTime = Trim(dR("io_batchtime") & "")
            .in_Index = Trim(dR("io_in_index") & "")
            .in_DietG = CDbl(dR("io_in_dietg"))
            .in_DietCC = CDbl(dR("io_in_dietcc"))
            .in_DietCal = CDbl(dR("io_in_dietcal"))
            .in_Water = CDbl(dR("io_in_water"))
            .in_Etc = Trim(dR("io_in_etc") & "")
            .in_EtcCc = CDbl(dR("io_in_etccc"))
            .in_EtcCal = CDbl(dR("io_in_etccal"))
            .in_FluidName = Trim(dR("io_in_fluidname") & "")
            .in_FluidTime = Trim(dR("io_in_fluidtime") & "")
            .in_FluidCc = CDbl(dR("io_in_fluidcc"))
            .in_Fluid = CDbl(dR("io_in_fluid"))
            ' in_TotalCc is recomputed here, not read from the table. With DietG 200, DietCC 150,
            ' Water 100, EtcCc 50 and FluidCc 500: the setting off gives 850; the setting on with
            ' Dietcc추가 gives 800; the setting on without it gives 650.
            If cspModCommon.BaseListData.병동.IOSheet수분섭취량포함안함 Then
                If cspModCommon.BaseListData.병동.Dietcc추가 Then
                    .in_TotalCc = .in_DietCC + .in_Water + .in_EtcCc + .in_FluidCc
                Else
                    .in_TotalCc = .in_Water + .in_EtcCc + .in_FluidCc
                End If
            Else
                .in_TotalCc = .in_DietG + .in_Water + .in_EtcCc + .in_FluidCc
            End If

            ' Unlike the cc total, the calorie total is taken as stored.
            .in_TotalCal = CDbl(dR("io_in_totalcal"))
            .in_Spare1 = CDbl(dR("io_in_spare1"))
            .in_Spare2 = CDbl(dR("io_in_spare2"))
            .in_Spare3 = CDbl(dR("io_in_spare3"))
            .in_Spare4 = CDbl(dR("io_in_spare4"))
            .in_Spare5 = CDbl(dR("io_in_spare5"))
            .out_UrineFreq = CLng(dR("io_out_UrineFreq"))
            .out_Urine = CDbl(dR("io_out_urine"))
            .out_Stool = CDbl(dR("io_out_stool"))
            ' The stool count is read from io_etc3 through Val, so non-numeric text becomes 0. The
            ' same column is also copied unchanged into Etc3 below.
            .out_StoolNum = Val(dR("io_etc3") & "")
            .out_Vomit = CDbl(dR("io_out_vomit"))
            .out_Etc = CDbl(dR("io_out_etc"))
            .out_Total = CDbl(dR("io_out_total"))
            .out_Spare1 = CDbl(dR("io_out_spare1"))
            .out_Spare2 = CDbl(dR("io_out_spare2"))
            .out_Spare3 = CDbl(dR("io_out_spare3"))
            .out_Spare4 = CDbl(dR("io_out_spare4"))
            .out_Spare5 = CDbl(dR("io_out_spare5"))
            .Dc = Trim(dR("io_dc") & "")
            .inDate = Trim(dR("io_indate") & "")
            .Update = Trim(dR("io_update") & "")
            .dcDate = Trim(dR("io_dcdate") & "")
            .inUser = Trim(dR("io_inuser") & "")
            .upUser = Trim(dR("io_upuser") & "")
            .dcUser = Trim(dR("io_dcuser") & "")
            .inSign = Trim(dR("io_insign") & "")
            .upSign = Trim(dR("io_upsign") & "")
            .dcSign = Trim(dR("io_dcsign") & "")
            .inCert = Trim(dR("io_incert") & "")
            .upCert = Trim(dR("io_upcert") & "")
            .dcCert = Trim(dR("io_dccert") & "")
            .Etc1 = Trim(dR("io_etc1") & "")
            .Etc2 = Trim(dR("io_etc2") & "")
            .Etc3 = Trim(dR("io_etc3") & "")
            .Etc4 = Trim(dR("io_etc4") & "")
            .Etc5 = Trim(dR("io_etc5") & "")
        End With

        Return resData
    End Function


    ''' <summary>
    ''' This is the same as HistoryClear(False), which leaves the label and the 작성자 column as they
    ''' are.
    ''' </summary>
    Public Sub HistoryClear()
        HistoryClear(False)
    End Sub


    ''' <summary>
    ''' WardRecord and _currentUser are cleared, and IOSheetLoad_History reads both. They must be
    ''' set again before the next history load. kardexLoad additionally hides the history label and
    ''' the 작성자 column.
    ''' </summary>
    Public Sub HistoryClear(ByVal kardexLoad As Boolean)
        WardRecord = Nothing
        _currentUser = Nothing

        InputPanel.Visible = False
        Splitter1.Visible = False
        sprIOHistory.Sheets(0).RowCount = 0

        If kardexLoad Then
            lblHistory.Visible = False
            sprIOHistory.Sheets(0).Columns("작성자").Visible = False
        End If
    End Sub

#End Region
End Class
