' Shows a patient's daily vital-sign and nursing records in a spreadsheet grid, with four columns
' per day. Loading the control sets up the cursor and environment. F5 in the grid, or an outside
' call, runs mSearch. mSearch reads up to 15 of the newest nstpr rows for the chart in
' Public_Main.Gan, up to the schedule date, and lays them out from oldest on the left to newest on
' the right. A pink block marks the patient's current date: either its existing record or an empty
' block added for entry.
Imports cspModCommon
Imports cspModComSpread
Imports MySql.Data.MySqlClient

Partial Public Class TprVitalsForm
    Inherits System.Windows.Forms.UserControl

    Public WithEvents btnSave As DevComponents.DotNetBar.ButtonX
    Public WithEvents btnDelete As DevComponents.DotNetBar.ButtonX

    Private Sub frmTPR_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call SpreadSetCursor(Me)
        Call Environment_Setting()
    End Sub

    Private Sub spr_Tpr_KeyUp(sender As Object, e As KeyEventArgs) Handles VitalSpread.KeyUp
        If e.KeyCode = Keys.F5 Then Call mSearch()
    End Sub

    Private Sub chk_PrintYn_CheckedChanged(sender As Object, e As EventArgs) Handles chk_PrintYn.CheckedChanged
        ' With no chart selected, the period inputs keep whatever enabled state they already have.
        If Public_Main.Gan.Chart = "" Then Exit Sub
        If chk_PrintYn.Checked = True Then
            PeriodStartInput.Enabled = True : PeriodEndInput.Enabled = True
        Else
            PeriodStartInput.Enabled = False : PeriodEndInput.Enabled = False
        End If
    End Sub

    Public Sub mNew()

    End Sub

    Public Sub mSearch()

        Dim Myrs As DataTable
        Dim MySql As String
        Dim sCol As Integer
        Dim schymd As String
        Dim sGan
        Dim sPgName As String

        sCol = 0
        schymd = Format(Public_Main.Schedule, "yyyyMMdd")
        sGan = Public_Main.Gan
        sPgName = Public_Main.PGNAME
        '진료실이면
        If Strings.Right(sPgName, 3) = "진료실" Or Strings.Right(sPgName, 4) = "수납등록" Or Strings.Right(sPgName, 4) = "처방등록" Then
            ' When the program name ends in one of those suffixes, every grid column is locked;
            ' nothing in this method unlocks them for other programs.
            With VitalSpread.Sheets(0)
                .Columns(0, .ColumnCount - 1).Locked = True
            End With
        End If

        ' mCancel runs before the chart check, so it is called even when no chart is selected and
        ' the method then exits.
        Call mCancel()

        If sGan.Chart = "" Then Exit Sub

        MySql = " SELECT * FROM nstpr"
        MySql = MySql & " WHERE ntpr_chart = '" & MySqlHelper.EscapeString(CStr(sGan.Chart)) & "'"       'Edit v1.0.1
        ' ntpr_ymd is compared as a yyyyMMdd string, which sorts in the same order as the dates
        ' themselves; schymd is built from a date format, so it holds only digits.
        MySql = MySql & " AND ntpr_ymd <= '" & schymd & "'"

        ' Whatever cls열람.MakeQuery returns is placed after the WHERE conditions and before ORDER
        ' BY.
        MySql = MySql & cls열람.MakeQuery("ntpr_ymd", Public_Main.mUsrR, sGan.Chart, "1")

        ' Descending order with LIMIT 15 keeps the 15 newest days; the loop below re-sorts them
        ' ascending for display.
        MySql = MySql & " ORDER BY ntpr_ymd DESC "
        MySql = MySql & " LIMIT 15"

        Myrs = modCommon.My_SELECT(modCommon.DbConnection, MySql, WSREC.DBDir)

        With VitalSpread.Sheets(0)

            .Columns(0, .ColumnCount - 1).BackColor = Color.White
            If Myrs.Rows.Count > 0 Then

                Dim fymd As String
                Dim CYN As Integer
                ' Because of the DESC order, row 0 holds the newest date. CYN becomes 1 when even
                ' that date is earlier than the patient's current date Gan.Ymd, meaning no record
                ' exists for the current date.
                fymd = Trim(Myrs.Rows(0).Item("ntpr_ymd") & "")
                CYN = 0
                If fymd < sGan.Ymd Then CYN = 1  '현재날짜와 진료차트 최근날짜 비교

                ' With CYN = 1 the first, oldest row sets CYN to 2 and is skipped, unless it is
                ' the only row. So 15 rows show as 14 blocks plus the empty current-date block,
                ' while 1 row shows as that row plus the empty block.
                For Each mdr As DataRow In Myrs.Select("", "ntpr_ymd ASC")
                    If CYN = 1 Then
                        CYN = 2
                        '과거기록이 1건만 있는경우
                        If Myrs.Rows.Count > 1 Then Continue For
                    End If

                    Dim sDtTm As String
                    sDtTm = Trim(mdr.Item("ntpr_ymd") & "")
                    .Cells(0, sCol + 0).Value = Format(Val(sDtTm), "0000-00-00")
                    '입원날짜와 비교
                    If sGan.Ibymd <> "" Then
                        ' This is the hospital day, counting the admission date as day 1: a record
                        ' two days after admission shows 3.
                        .Cells(1, sCol + 0).Value = DateDiff("d", Format(Val(sGan.Ibymd), "0000-00-00"), Format(Val(sDtTm), "0000-00-00")) + 1
                    End If

                    ' The record key ntpr_auto is kept in the Tag of the block's first cell.
                    .Cells(0, sCol).Tag = mdr.Item("ntpr_auto")

                    Dim std As Integer
                    ' std is both the column offset inside the four-column block and, plus one,
                    ' the suffix of the database field, so slot 0 reads the fields ending in 1.
                    For std = 0 To 3
                        .Cells(2, sCol + std).Value = mdr.Item("ntpr_bphigh" & std + 1)
                        .Cells(3, sCol + std).Value = mdr.Item("ntpr_bplow" & std + 1)
                        .Cells(4, sCol + std).Value = mdr.Item("ntpr_pulse" & std + 1)
                        .Cells(5, sCol + std).Value = mdr.Item("ntpr_respire" & std + 1)
                        .Cells(6, sCol + std).Value = mdr.Item("ntpr_temperature" & std + 1)
                        .Cells(7, sCol + std).Value = sFormat(mdr.Item("ntpr_vstime" & std + 1), "00:00")
                        .Cells(8, sCol + std).Value = sFormat(mdr.Item("ntpr_glucosetime" & std + 1), "00:00")
                        .Cells(9, sCol + std).Value = mdr.Item("ntpr_glucose" & std + 1)
                        .Cells(10, sCol + std).Value = sFormat(mdr.Item("ntpr_insulintime" & std + 1), "00:00")
                        .Cells(11, sCol + std).Value = mdr.Item("ntpr_ninsulin" & std + 1)
                        .Cells(12, sCol + std).Value = mdr.Item("ntpr_insulin" & std + 1)
                        .Cells(13, sCol + std).Value = ""
                        ' erorder, like fluid, mixed and nursesign below, runs down successive
                        ' rows of the block's first column rather than across its columns.
                        .Cells(48 + std, sCol + 0).Value = mdr.Item("ntpr_erorder" & std + 1)
                        ' These fields have only three slots, so the fourth column is left
                        ' untouched. Tube and tubefeeding fill rows 31–33 next to the meal values,
                        ' which are written into the first column after this loop.
                        If std < 3 Then
                            .Cells(15, sCol + std).Value = mdr.Item("ntpr_oral" & std + 1)
                            .Cells(16, sCol + std).Value = mdr.Item("ntpr_parenteral" & std + 1)
                            .Cells(19, sCol + std).Value = mdr.Item("ntpr_urine" & std + 1)
                            .Cells(20, sCol + std).Value = mdr.Item("ntpr_stool" & std + 1)
                            .Cells(21, sCol + std).Value = mdr.Item("ntpr_stooltimes" & std + 1)
                            .Cells(22, sCol + std).Value = mdr.Item("ntpr_drainage" & std + 1)
                            .Cells(24 + std, sCol + 0).Value = mdr.Item("ntpr_fluid" & std + 1)
                            .Cells(27 + std, sCol + 0).Value = mdr.Item("ntpr_mixed" & std + 1)
                            .Cells(31 + std, sCol + 1).Value = mdr.Item("ntpr_tube" & std + 1)
                            .Cells(31 + std, sCol + 2).Value = mdr.Item("ntpr_tubefeeding" & std + 1)

                            .Cells(52 + std, sCol + 0).Value = mdr.Item("ntpr_nursesign" & std + 1)
                            ' When the sign ID resolves to a non-empty string, that string is
                            ' treated as hex, turned into bytes, loaded as an image, and shown
                            ' stretched in the third column next to the ID.
                            If String.IsNullOrEmpty(SignStringByID(mdr.Item("ntpr_nursesign" & std + 1))) = False Then
                                Dim bmp As Bitmap = New Bitmap(ImgLoad(Hex_To_Bytes(SignStringByID(mdr.Item("ntpr_nursesign" & std + 1)))))
                                Dim oCell As New FarPoint.Win.Spread.CellType.ImageCellType
                                Dim oImg As Image = bmp
                                If Not oImg Is Nothing Then
                                    oCell.Style = FarPoint.Win.RenderStyle.StretchAndScale
                                    .Cells(52 + std, sCol + 2).CellType = oCell
                                    .Cells(52 + std, sCol + 2).Value = oImg
                                End If
                            End If

                        End If

                    Next
                    ' Each of these fields holds a single value per day, written into the first
                    ' column or, for start/end pairs, the first and third columns of the block.
                    .Cells(17, sCol + 0).Value = mdr.Item("ntpr_totalintake1")
                    .Cells(23, sCol + 0).Value = mdr.Item("ntpr_totaloutput1")
                    .Cells(31, sCol + 0).Value = mdr.Item("ntpr_breakfirst1")
                    .Cells(32, sCol + 0).Value = mdr.Item("ntpr_lunch1")
                    .Cells(33, sCol + 0).Value = mdr.Item("ntpr_dinner1")
                    .Cells(35, sCol + 0).Value = sFormat(mdr.Item("ntpr_cprstart"), "00:00")
                    .Cells(35, sCol + 2).Value = sFormat(mdr.Item("ntpr_cprend"), "00:00")
                    .Cells(37, sCol + 0).Value = mdr.Item("ntpr_oxygenkeep")
                    .Cells(37, sCol + 2).Value = mdr.Item("ntpr_oxygenout")
                    .Cells(38, sCol + 0).Value = mdr.Item("ntpr_oxygen")
                    .Cells(40, sCol + 0).Value = sFormat(mdr.Item("ntpr_artificialkeep"), "00:00")
                    .Cells(40, sCol + 2).Value = sFormat(mdr.Item("ntpr_artificialout"), "00:00")
                    .Cells(42, sCol + 0).Value = mdr.Item("ntpr_ekgstart")
                    .Cells(42, sCol + 2).Value = mdr.Item("ntpr_ekgend")
                    .Cells(43, sCol + 0).Value = mdr.Item("ntpr_ekgspo2")
                    .Cells(44, sCol + 0).Value = mdr.Item("ntpr_tintubation")
                    .Cells(45, sCol + 0).Value = mdr.Item("ntpr_lintubation1")
                    .Cells(46, sCol + 0).Value = mdr.Item("ntpr_cintubation1")
                    .Cells(47, sCol + 0).Value = mdr.Item("ntpr_foley1")

                    ' A block whose date equals the patient's current date is tagged "today" and
                    ' tinted pink; other blocks carry their own yyyyMMdd string as the tag.
                    If sDtTm = sGan.Ymd Then
                        .Columns(sCol).Tag = "today"
                        .Columns(sCol, sCol + 3).BackColor = Color.FromArgb(252, 235, 236)
                        CYN = 3
                    Else
                        .Columns(sCol).Tag = sDtTm
                    End If

                    ' After the loop, sCol points just past the last block filled.
                    sCol = sCol + 4

                Next

                '기존최근기록날자와 현재날짜 비교후 다르면 오늘자 빈칸생성
                If CYN = 2 Then
                    ' CYN = 2 means no record matched the current date, so an empty, pink,
                    ' "today"-tagged block is added right after the last record for new entry.
                    .Columns(sCol).Tag = "today"
                    .Cells(0, sCol).Value = Format(Val(sGan.Ymd), "0000-00-00")
                    '입원날짜와 비교
                    If sGan.Ibymd <> "" Then
                        .Cells(1, sCol).Value = DateDiff("d", Format(Val(sGan.Ibymd), "0000-00-00"), Format(Val(sGan.Ymd), "0000-00-00")) + 1
                    End If
                    .Columns(sCol, sCol + 3).BackColor = Color.FromArgb(252, 235, 236)
                End If
            Else
                '새로운 칼럼 입력용
                .Columns(sCol).Tag = "today"
                '오늘 날짜로
                .Cells(0, sCol + 0).Value = Dtrim(Public_Main.Gan.Ymd)
                '입원날짜와 비교
                If sGan.Ibymd <> "" Then
                    .Cells(1, sCol + 0).Value = DateDiff("d", Format(Val(sGan.Ibymd), "0000-00-00"), Format(Val(sGan.Ymd), "0000-00-00")) + 1
                End If
                ' With no records, sCol stays 0, so the empty current-date block occupies the
                ' first four columns.
                .Columns(sCol, sCol + 3).BackColor = Color.FromArgb(252, 235, 236)
            End If

        End With

        ' Scrolls so that the block at sCol and up to the three blocks before it are in view. For
        ' example, five records give sCol = 20 and a left column of 8, while three or fewer
        ' records keep the view at column 0.
        Call VitalSpread.SetViewportLeftColumn(0, IIf(sCol > 12, sCol - 12, 0))
        Myrs = Nothing


    End Sub


End Class
