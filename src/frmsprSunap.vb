' Records a patient's payment for one visit on a two-sheet spreadsheet form, and shows visit
' averages for the month. Row 0 of sheet 0 holds the amounts. SunapDaegi reads four of those cells
' and builds an SdModel from ClaimData through GetSdModelFromData. It then updates the matching
' unpaid sd row or inserts a new one. A right click on sheet 0 runs AverGaesan, which fills sheet
' 1 from the month's jr and jy tables with help from getHCodeCount. Public_Main and ClaimData must
' be set by the caller before the form loads or a payment is saved.
Imports cspCalculateStructure.clsCalculateStructure
Imports cspModCommon
Imports cspModCommon.modCommon
Imports cspModComSpread.modComSpread

Public Class frmsprSunap
    ''' <summary>
    ''' Late bound, so its Hanbang, Weibgu, Schedule, com_jinchal and mUsrR members are resolved
    ''' only at run time.
    ''' </summary>
    Public Public_Main As Object
    ''' <summary>
    ''' The visit being paid; SunapDaegi and GetSdModelFromData read every key and amount from it,
    ''' so it must not be Nothing when they run.
    ''' </summary>
    Public ClaimData As jrRecord = Nothing
    Public sCareR As careSupplyRecord = Nothing
    Public WjtData As wjtRecord = Nothing
    Public ItData As ittRecord = Nothing
    Public JyRecords() As jyRecord
    Public JsRecords() As jsRecord

    Public Sub New()

        ' 디자이너의 지원에 필요합니다.
        InitializeComponent()

        ' InitializeComponent()를 호출한 후 초기화 코드를 추가하십시오.
        spr_Sunap.ActiveSheetIndex = 0
    End Sub

    Private Sub frmsprSunap_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SpreadSetCursor(Me)
        ' Same as Not Hanbang: the 약국부담금 column shows only when Public_Main is not Hanbang.
        spr_Sunap.Sheets(0).Columns("약국부담금").Visible = CBool(IIf(Public_Main.Hanbang, False, True))
    End Sub

    Private Shared Function SqlText(ByVal Value As String) As String
        ' A missing value becomes an empty literal rather than raising on Replace.
        If Value Is Nothing Then Return ""
        ' Doubles backslashes first and then single quotes, so O'Neil becomes O''Neil and a value
        ' cannot close its quoted SQL literal.
        Return Value.Replace("\", "\\").Replace("'", "''")
    End Function

    Private Sub SheetClear(SheetIndex As Integer)
        ' Zeros row 0 across every column of the given sheet, however many there are.
        For i As Integer = 0 To spr_Sunap.Sheets(SheetIndex).ColumnCount - 1
            spr_Sunap.Sheets(SheetIndex).Cells(0, i).Value = 0
        Next
    End Sub

    Private Function SunapKumak_FromSd(ByVal jrR As jrRecord, ByRef sunapKumak As Decimal) As Boolean
        SunapKumak_FromSd = False
        ' Looks only when Weibgu is "2" and the 17th character (1-based Mid) of Setup40 is Y.
        ' Otherwise it returns False and leaves sunapKumak untouched.
        If jrR.Weibgu = "2" AndAlso UCase(Mid(WSREC.Setup40, 17, 1)) = "Y" Then
            Dim K001 As String = " SELECT IFNULL(sd_sunapkumak, 0) FROM sd "

            K001 = K001 + " WHERE sd_saup = '" & SqlText(jrR.Saup) & "' "
            K001 = K001 + " AND sd_weibgu = '" & SqlText(jrR.Weibgu) & "' "
            K001 = K001 + " AND sd_chart = '" & SqlText(jrR.Chart) & "' "
            K001 = K001 + " AND sd_yuhyung = '" & SqlText(jrR.Yuhyung) & "' "
            K001 = K001 + " AND sd_jinchal = '" & SqlText(jrR.Jinchal) & "' "
            K001 = K001 + " AND sd_ymd = '" & SqlText(jrR.Ymd) & "' "

            Dim K001_DA As DataTable = My_SELECT(DbConnection, K001, WSREC.DBDir)
            ' With no matching row, sunapKumak keeps the caller's value and the result stays
            ' False; IFNULL turns a null amount into 0.
            If K001_DA.Rows.Count > 0 Then
                sunapKumak = CDec(K001_DA.Rows(0).Item(0))
                SunapKumak_FromSd = True
            End If
            K001_DA.Dispose()
            K001_DA = Nothing
        End If
    End Function

    Public Sub DisCount(ByVal Dcyul As Integer, ByRef Kumak As Double, ByRef DcKum As Double)
        '할인율
        If Dcyul > 0 Then
            ' Dcyul is ByVal, so the clamp is local. A rate of 150 acts as 100, so DcKum equals
            ' Kumak and Kumak becomes 0. A rate of zero or less changes neither ByRef argument.
            If Dcyul > 100 Then Dcyul = 100
            ' Kumak 10000 at 30 gives DcKum 3000, leaving Kumak 7000.
            DcKum = CDbl(Kumak) * (CDbl(Dcyul) / 100)
            Kumak = Kumak - DcKum
        End If
    End Sub
    ''' <summary>
    ''' 금액 반올림(절사)
    ''' </summary>
    ''' <param name="Sunab"></param>
    ''' <returns></returns>
    Public Function SnRound(ByVal Sunab As Double) As Double
        ' The setting is trimmed and upper-cased before matching. Any value not listed returns
        ' Sunab unchanged.
        Select Case UCase(Trim(WSREC.KumakRound))
            Case "010N"
                '십원미만 절사
                Sunab = Round(Sunab, 1, True, "-")
            Case "100N"
                '백원미만 절사
                Sunab = Round(Sunab, 2, True, "-")
            Case "010Y"
                '십원미만 절상
                Sunab = Round(Sunab, 1, True, "+")
            Case "100Y"
                '백원미만 절상
                Sunab = Round(Sunab, 2, True, "+")
            Case "010R"
                '십원미만 4사5입
                Sunab = Round(Sunab, 1, True, "")
            Case "100R"
                '백원미만 4사5입
                Sunab = Round(Sunab, 2, True, "")
        End Select
        SnRound = Sunab
    End Function
    Public Sub SunapDaegi()
        Dim spr As FarPoint.Win.Spread.SheetView = spr_Sunap.Sheets(0)
        Dim jKumak As Double
        Dim jHang As Double
        Dim JGAN_Kumak As Double = 0
        Dim JHAL_Kumak As Double = 0

        ' A blank or non-numeric cell counts as 0 instead of failing the conversion.
        If IsNumeric(spr.Cells(0, 5).Value) Then
            jHang = CDbl(CDec(spr.Cells(0, 5).Value))
        Else
            jHang = 0
        End If

        If IsNumeric(spr.Cells(0, 6).Value) Then
            jKumak = CDbl(CDec(spr.Cells(0, 6).Value))
        Else
            jKumak = 0
        End If
        If IsNumeric(spr.Cells(0, 7).Value) Then
            JGAN_Kumak = CDbl(CDec(spr.Cells(0, 7).Value))
        Else
            JGAN_Kumak = 0
        End If
        If IsNumeric(spr.Cells(0, 8).Value) Then
            JHAL_Kumak = CDbl(CDec(spr.Cells(0, 8).Value))
        Else
            JHAL_Kumak = 0
        End If
        spr = Nothing

        ' Only a fragment of AND conditions; SdData.GetList and Update both receive it to find the
        ' one unpaid (sd_sunapchk 0) row for this visit.
        Dim query As String =
        $"
AND sd_saup     = '{SqlText(ClaimData.Saup)}' 
AND sd_weibgu   = '{SqlText(ClaimData.Weibgu)}' 
AND sd_chart    = '{SqlText(ClaimData.Chart)}' 
AND sd_yuhyung  = '{SqlText(ClaimData.Yuhyung)}' 
AND sd_ymd      = '{SqlText(ClaimData.Ymd)}' 
AND sd_sunapchk = '0' "

        ' Adds the department key only in per-department payment mode, so in other modes one row
        ' covers all departments of the day.
        If UCase(Trim(PatientSetupRecords(ClaimData.Saup).kSetup10)) = "M" Or UCase(Trim(PatientSetupRecords(ClaimData.Saup).kSetup28)) = "Y" Then '2008-09-01 진료과별 수납
            query += $"
AND sd_jinchal = '{SqlText(ClaimData.Jinchal)}' "
        End If

        '건강보험은 수동수납 또는 불능일 경우 본인부담금 구분
        If Trim(ClaimData.Weibgu) = "2" And UCase(WSREC.Setup122) = "Y" And UCase(WSREC.Setup189) = "Y" And
    (Trim(ClaimData.Yuhyung) = "04" Or Trim(ClaimData.Yuhyung) = "05") Then
            ' Narrows to the row for this bohunGubun, so the two burden kinds of a 04/05 visit
            ' stay in separate rows.
            query += $"
AND sd_etc4 = '{SqlText(ClaimData.bohunGubun)}' "
        End If

        Dim SdSu As SdModel
        ' Column 6 becomes the paid amount, column 5 etc1, column 8 etc2 and column 7 etc3. The
        ' row is stamped with the current time as HH:mm:ss.
        SdSu = GetSdModelFromData(Format(Date.Now(), "HH:mm:ss"), jKumak, jHang, JHAL_Kumak, JGAN_Kumak)

        ' Update when an unpaid row already matches the same conditions, otherwise insert. Saving
        ' twice therefore overwrites rather than duplicates.
        If SdData.GetList("1", query).Count > 0 Then
            SdData.Update(SdSu, query)
        Else
            SdData.Insert(SdSu)
        End If

    End Sub

    Private Function GetSdModelFromData(SdTime As String, SunapKumak As Double, JangKumak As Double, JiwonKumak As Double, pregKumak As Double) As SdModel
        Dim sdm As New SdModel

        sdm.saup = ClaimData.Saup
        sdm.weibgu = ClaimData.Weibgu
        sdm.chart = ClaimData.Chart
        sdm.yuhyung = ClaimData.Yuhyung
        sdm.jinchal = ClaimData.Jinchal
        sdm.ymd = ClaimData.Ymd
        sdm.time = SdTime
        ' Written as unpaid, matching the sd_sunapchk 0 filter that SunapDaegi uses to find it
        ' again.
        sdm.sunapchk = "0"
        sdm.sunapkumak = SunapKumak
        sdm.boninkumak = ClaimData.Bon
        sdm.username = Public_Main.mUsrR.ID
        sdm.chongkumak = ClaimData.Chong
        sdm.chungkumak = ClaimData.Chung
        sdm.bigupkumak = ClaimData.Bigub
        sdm.suname = ClaimData.Suname
        sdm.kwamok = ClaimData.Kwamok
        sdm.etc1 = JangKumak
        sdm.etc2 = JiwonKumak
        sdm.etc3 = pregKumak 'etc3 산전지원금
        sdm.duty = ClaimData.Etc6
        sdm.etc4 = ClaimData.bohunGubun
        sdm.etc6 = ClaimData.Jongbl
        sdm.etc7 = ClaimData.Gongsang
        ' Joins the two values with a slash, so they can be split back apart.
        sdm.etc8 = ClaimData.Chojae + "/" + ClaimData.examIndex

        '2012-06-14 실손보험 환자 31 => 실손보험이 있는 경우 cospno2받아 etc5 = '1' 설정
        If Not BaseListR.실손보험청구.CIcorpName = "" Then
            ' etc5 is set to "1" only when an insurer name is configured and this visit has a jd
            ' row flagged jd_etc20 1 with jd_check below 4. Otherwise etc5 keeps the SdModel
            ' default.
            If JdData.GetList("jd_etc20", sdm.saup, sdm.chart, sdm.ymd, sdm.yuhyung, sdm.jinchal, "AND jd_check < 4 AND jd_etc20 = '1' ").Count > 0 Then
                sdm.etc5 = "1"
            End If
        End If

        Return sdm
    End Function

    Public Sub mCancel()
        ' Zeros a fixed 15 columns of sheet 0, unlike SheetClear, which follows the sheet's column
        ' count.
        For i As Integer = 0 To 14
            spr_Sunap.Sheets(0).Cells(0, i).Value = 0
        Next
    End Sub

    Private Sub spr_Sunap_MouseDown(sender As Object, e As MouseEventArgs) Handles spr_Sunap.MouseDown
        If e.Button = MouseButtons.Right Then
            Dim SheetIndex As Integer = 0
            ' Acts as a toggle. From sheet 0 it computes the averages and shows sheet 1; from any
            ' other sheet SheetIndex stays 0, so the view returns to sheet 0.
            Select Case spr_Sunap.ActiveSheetIndex
                Case 0
                    SheetIndex = 1
                    AverGaesan()
            End Select
            spr_Sunap.ActiveSheetIndex = SheetIndex
        End If
    End Sub

    Private Sub AverGaesan()
        ' Cleared first, so any early return below leaves zeros rather than figures from an
        ' earlier run.
        SheetClear(1)
        Dim Bonin As String = Me.Public_Main.Weibgu
        Dim HANBANG As Boolean = Me.Public_Main.HANBANG
        Dim Schedule_Date As Date = Me.Public_Main.Schedule
        Dim TblYm As String = Format(Schedule_Date, "yyyyMM")
        ' The business unit comes from the department selected on the main form and the schedule
        ' day. Both table names use the schedule's year and month, so one month is counted.
        Dim Saup As String = DoctorSaupSeek3(Me.Public_Main.com_jinchal.SelectedValue, Format(Schedule_Date, "yyyyMMdd"))

        Dim JR_DB As String = $"jr{TblYm}"
        Dim JY_DB As String = $"jy{TblYm}"

        Dim jrDir As String = If(HANBANG, WSREC.MisDir, WSREC.JinryoDir) & Saup

        With spr_Sunap.Sheets(1)
            If HANBANG Then
                ' For Hanbang only, the PT headers are relabelled while the columns stay the same,
                ' so HeadCount still finds them by name.
                .ColumnHeader.Cells(0, .Columns("PT인원수").Index).Value = "물리요법인원수"
                .ColumnHeader.Cells(0, .Columns("PT일수").Index).Value = "물리요법일수"
                .ColumnHeader.Cells(0, .Columns("PT평균인원수").Index).Value = "물리요법평균인원수"
            End If

            .Columns("시술인원수").Visible = HANBANG
            .Columns("시술일수").Visible = HANBANG
            .Columns("시술평균인원수").Visible = HANBANG
        End With


        Dim Sql As String
        If TableManagement.Instance.Exists(jrDir, JR_DB) Then
            Sql = $"
        SELECT IFNULL(COUNT(jr_chart), 0) jr_tcnt
        FROM {JR_DB} 
        WHERE jr_saup = '{SqlText(Saup)}'
        AND jr_weibgu = '{SqlText(Bonin)}' 
        AND jr_dc <> '1' "
            ' Counts visit rows, not distinct patients, leaving out rows with jr_dc 1.
            Dim DA As DataTable = My_SELECT(DbConnection, Sql, jrDir)
            If DA.Rows.Count = 0 Then
                DA.Dispose()
                Return
            End If

            Dim TotalCount As Integer = DA.Rows(0).Item("jr_tcnt")
            DA.Dispose()

            Sql = $"
        SELECT DISTINCT jr_dd FROM {JR_DB} 
        WHERE jr_saup = '{SqlText(Saup)}' 
        AND jr_weibgu = '{SqlText(Bonin)}' 
        AND jr_dc <> '1' "

            DA = My_SELECT(DbConnection, Sql, jrDir)
            If DA.Rows.Count = 0 Then
                DA.Dispose()
                Return
            End If

            ' One row per distinct day with visits gives the working-day count.
            Dim TotalDay As Integer = DA.Rows.Count

            Dim AverageHeadCount As Double
            ' TotalDay is already above zero here, so the else branch only covers TotalCount 0.
            ' For example, 255 visits over 20 days gives 12.75, shown as 13.
            If TotalCount > 0 And TotalDay > 0 Then
                AverageHeadCount = CDbl(TotalCount) / CDbl(TotalDay)
            Else
                AverageHeadCount = TotalCount
            End If

            Dim spr As FarPoint.Win.Spread.SheetView = spr_Sunap.Sheets(1)
            spr.Cells(0, spr.Columns("진료일수").Index).Value = Format(TotalDay, "#,##0")
            spr.Cells(0, spr.Columns("총인원수").Index).Value = Format(TotalCount, "#,##0")
            spr.Cells(0, spr.Columns("평균인원수").Index).Value = Format(AverageHeadCount, "#,##0")
            spr = Nothing

            If TableManagement.Instance.Exists(jrDir, JY_DB) Then
                ' hCode "04" writes to the 시술 columns and any other code to the PT columns. Each
                ' column name is built as prefix plus suffix and must exist on sheet 1.
                Dim HeadCount = Sub(ByVal hCode As String)
                                    Dim ilsu As Integer, inwonsu As Integer
                                    Dim hCodeName As String
                                    If hCode = "04" Then
                                        hCodeName = "시술"
                                    Else
                                        hCodeName = "PT"
                                    End If

                                    ' ilsu and inwonsu start at 0, so an empty query result shows
                                    ' zeros and skips the division.
                                    getHCodeCount(jrDir, JY_DB, Saup, hCode, ilsu, inwonsu)

                                    Dim spr_g As FarPoint.Win.Spread.SheetView = spr_Sunap.Sheets(1)
                                    Dim AverageHeadCountG As Double = 0
                                    If ilsu > 0 Then
                                        ' For example, 45 patient-days over 15 days gives 3.00.
                                        AverageHeadCountG = CDbl(inwonsu) / CDbl(ilsu)
                                    End If
                                    spr_g.Cells(0, spr_g.Columns($"{hCodeName}인원수").Index).Value = Format(inwonsu, "#,##0.00")
                                    spr_g.Cells(0, spr_g.Columns($"{hCodeName}일수").Index).Value = Format(ilsu, "#,##0")
                                    spr_g.Cells(0, spr_g.Columns($"{hCodeName}평균인원수").Index).Value = Format(AverageHeadCountG, "#,##0.00")
                                    spr_g = Nothing
                                End Sub


                ' PT is always counted; 시술 only for Hanbang, the only case where its columns are
                ' visible.
                HeadCount("06")
                If HANBANG Then
                    HeadCount("04")
                End If
            End If
        End If
    End Sub
    'hCode : 04 시술, 06 PT
    Private Sub getHCodeCount(DBName As String, jyTbl As String, Saup As String, hCode As String, ByRef ilsu As Integer, ByRef inwonsu As Integer)
        Dim query As String
        query = $"
        SELECT IFNULL(COUNT(DISTINCT jy_dd), 1) daycnt FROM {jyTbl}
        WHERE jy_saup = '{SqlText(Saup)}' 
        AND jy_hcode = '{SqlText(hCode)}' 
        AND jy_dc <> '1' "
        Dim DA1 As DataTable = My_SELECT(DbConnection, query, DBName)
        If DA1.Rows.Count > 0 Then
            ' Number of distinct days with any non-cancelled row for this code.
            ilsu = DA1.Rows(0).Item("daycnt")
        End If
        DA1.Dispose()

        ' Counts distinct chart, yuhyung and day combinations, so a patient seen under one type
        ' several times in a day counts once for that day.
        query = $"
        SELECT IFNULL(COUNT(DISTINCT jy_chart, jy_yuhyung, jy_dd), 0) cnt FROM {jyTbl} 
        WHERE jy_saup = '{SqlText(Saup)}' 
        AND jy_hcode = '{SqlText(hCode)}' 
        AND jy_dc <> '1' "
        DA1 = My_SELECT(DbConnection, query, DBName)
        If DA1.Rows.Count > 0 Then
            inwonsu = DA1.Rows(0).Item("cnt")
        End If
        DA1.Dispose()
    End Sub

End Class
