' Lists one patient's medication and injection orders for a single day on sheet 0, lets staff tick
' up to six timed administration slots per order, and saves those ticks as md or hmd records,
' while sheet 1 ("과거내역") shows earlier recorded days. Environment_Setting must be called first: it
' fills Gan, the user record and the Hanbang flag, and DBNameSetting then fixes Gan.Saup and
' DBName, which ListLoad, mdSave and History read. mSearch clears sheet 0 and calls ListLoad,
' which stores jr, jy and btt records in cell Tags and the current md identity in hidden columns.
' mdSave reads those back, inserts or updates md rows, updates the jy (and optionally ji) month
' tables, then reloads. Hanbang switches table names, the kwamok range and which hcode values are
' shown throughout.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports cspCalculateStructure
Imports cspDrawPrint
Imports cspModCommon
Imports cspModComSpread
Imports cspVarSetup
Imports GrapeCity.Win.PluginInputMan
Public Class frmMedication
    ''' <summary>
    ''' Guards TabStrip1_SelectedTabChanged: it stays False until the form has loaded and is set
    ''' False for a moment inside mSearch, so that mSearch selecting tabiDay does not fire the
    ''' handler and call mSearch again.
    ''' </summary>
    Dim FormLoadchk As Boolean = False

    Private Gan As GanhoRec
    Private mUsrR As clsVarSetup.userRecord
    Private DBName As String
    Private Hanbang As Boolean
    ''' <summary>
    ''' Every table name built from this property switches on Hanbang, so History and mDelete read
    ''' "hmd" for Hanbang and "md" otherwise; mdSave picks the same two names inline.
    ''' </summary>
    Private ReadOnly Property mdTbl As String
        Get
            Return IIf(Hanbang, "hmd", "md")
        End Get
    End Property
    Private ReadOnly Property mdlogTbl As String
        Get
            Return IIf(Hanbang, "hmdlog", "mdlog")
        End Get
    End Property
    Private Sub frmMedication_Load(sender As Object, e As EventArgs) Handles Me.Load

        FormLoadchk = True
    End Sub

    ''' <summary>
    ''' With OnlyHistory the tab strip is hidden and sheet 1 is made active, so the user cannot
    ''' reach the editable sheet 0 from the tabs.
    ''' </summary>
    Public Sub New(Optional OnlyHistory As Boolean = False)
        InitializeComponent()
        If OnlyHistory Then
            tabMain.Visible = False
            sprActing.ActiveSheetIndex = 1
        Else
            tabMain.Visible = True
            sprActing.ActiveSheetIndex = 0
        End If
    End Sub
    ''' <summary>
    ''' Must run before mSearch, mSave or History, because they all read Gan, mUsrR, Hanbang and
    ''' DBName. Gan is replaced on every call, and the Saup passed in here may be overwritten by
    ''' DBNameSetting.
    ''' </summary>
    Public Sub Environment_Setting(tHanbang As Boolean,
                                   UsrR As clsVarSetup.userRecord,
                                   Saup As String, Chart As String, Suname As String, Yuhyung As String, Jinchal As String,
                                   Ymd As String, ibymd As String, bsCode As String, Teymd As String)

        Hanbang = tHanbang
        mUsrR = UsrR
        Gan = New GanhoRec
        With Gan
            .Saup = Saup
            .Chart = Chart
            .Suname = Suname
            .Yuhyung = Yuhyung
            .Jinchal = Jinchal
            .Ymd = Ymd
            .Ibymd = ibymd
            .bsCode = bsCode
            .Teymd = Teymd
        End With
        DBNameSetting()
    End Sub
    ''' <summary>
    ''' Appending "" turns Nothing into an empty string. Each backslash and each single quote is
    ''' then doubled so that the value can sit inside a quoted SQL literal, e.g. O'Neil becomes
    ''' O''Neil and a\b becomes a\\b.
    ''' </summary>
    Private Shared Function SqlText(Value As String) As String
        Return (Value & "").Replace("\", "\\").Replace("'", "''")
    End Function
    ''' <summary>
    ''' Picks the business code of doctors active on Gan.Ymd (started on or before it, and with no
    ''' stop date or a stop date after it). It takes the first saup whose kwamok class matches
    ''' Hanbang and builds DBName from MisDir (Hanbang) or JinryoDir. If no row matches, Gan.Saup
    ''' keeps the caller's value and DBName stays as it was.
    ''' </summary>
    Private Sub DBNameSetting()
        Dim SQL As String = " SELECT doctor_saup, doctor_kwamok FROM doctor "
        SQL += " WHERE doctor_ymd <= '" & SqlText(Gan.Ymd) & "' "
        SQL += " AND (doctor_jungji = '' OR (doctor_jungji <> '' AND doctor_jungji > '" & SqlText(Gan.Ymd) & "')) "
        SQL += " GROUP BY doctor_saup "
        Dim dt_Saup As DataTable = modCommon.My_SELECT(DbConnection, SQL, WSREC.DBDir)
        If dt_Saup.Rows.Count > 0 Then
            For Each tr As DataRow In dt_Saup.Rows
                Dim ts As String = Trim(tr("doctor_saup") & "")
                ' kwamok 80 or above counts as Hanbang. For example "81" gives 81 and True, while
                ' "12", an empty value or a non-numeric value gives 0 or less and False.
                Dim Kwamok As Boolean = IIf(Val(Trim(tr("doctor_kwamok") & "")) < 80, False, True)
                If Hanbang = Kwamok Then
                    Gan.Saup = ts
                    If Hanbang Then
                        DBName = WSREC.MisDir & Gan.Saup
                    Else
                        DBName = WSREC.JinryoDir & Gan.Saup
                    End If
                    Exit For
                End If
            Next
        End If

        dt_Saup.Dispose()
        dt_Saup = Nothing

    End Sub
    ''' <summary>
    ''' Gives the history sheet endless scrolling. When sheet 1 is active and the bottom visible row
    ''' reaches the last row, the value in column 27 of that last row has its dashes removed and is
    ''' passed to History with nextHistory True, which appends older days below the existing rows.
    ''' </summary>
    Private Sub spr_Medication_TopChange(sender As Object, e As TopChangeEventArgs)
        If sprActing.ActiveSheetIndex = 1 Then
            Dim viewBotRow As Integer
            viewBotRow = sprActing.GetViewportBottomRow(0)
            Dim rSheet As SheetView = sprActing.Sheets(1)
            If rSheet.RowCount >= 1 Then
                If viewBotRow >= rSheet.RowCount - 1 Then
                    Dim Ymd As String = Replace(rSheet.Cells(rSheet.RowCount - 1, 27).Value, "-", "")
                    History(Ymd, True)
                End If
                rSheet = Nothing
            End If
        End If
    End Sub
    ''' <summary>
    ''' Setting RowCount to 0 first drops all existing cell contents, Tags and spans. Each sheet
    ''' then gets 50 blank rows, and sheet 0 is shown.
    ''' </summary>
    Public Sub mNew()
        sprActing.Sheets(0).RowCount = 0
        sprActing.Sheets(0).RowCount = 50
        sprActing.Sheets(1).RowCount = 0
        sprActing.ActiveSheetIndex = 0
        sprActing.Sheets(1).RowCount = 50
    End Sub
    Private Function SpreadCheckBoxCellType() As CheckBoxCellType
        SpreadCheckBoxCellType = New CheckBoxCellType
        SpreadCheckBoxCellType.FocusRectangle = FarPoint.Win.FocusRectangle.Inset
        SpreadCheckBoxCellType.ThreeState = True
        With SpreadCheckBoxCellType.Picture
            .True = My.Resources.Resources.Red_checked
            .TruePressed = My.Resources.Resources.Red_checked
            .TrueDisabled = My.Resources.Resources.Red_checked
            .False = My.Resources.Resources.Red_Unchecked
            .FalsePressed = My.Resources.Resources.Red_Unchecked
            .FalseDisabled = My.Resources.Resources.Red_Unchecked
            .Indeterminate = My.Resources.Resources.chkGray1
            .IndeterminatePressed = My.Resources.Resources.chkGray1
            .IndeterminateDisabled = My.Resources.Resources.chkGray1
        End With
    End Function
    ''' <summary>
    ''' Resets the tab to tabiDay and empties sheet 0 with FormLoadchk off, so the tab change does
    ''' not trigger a second load, then loads the day's list.
    ''' </summary>
    Public Sub mSearch()
        FormLoadchk = False
        tabMain.SelectedTab = tabiDay
        sprActing.ActiveSheetIndex = 0
        sprActing.Sheets(0).RowCount = 0
        FormLoadchk = True

        ListLoad()
    End Sub
    ''' <summary>
    ''' Returns False and leaves sheet 0 empty when the user lacks the select right (aSelect must be
    ''' "1"), when there is no chart, when Gan.Saup is not numeric, or when either month table is
    ''' missing from DBName. Otherwise it fills sheet 0 and returns True.
    ''' </summary>
    Private Function ListLoad() As Boolean
        With sprActing.Sheets(0)
            .RowCount = 0
            If Trim(mUsrR.aSelect) <> "1" Then
                Msg(mUsrR.Name & "님은 `조회`권한이 없습니다.!!" &
                    vbCrLf & vbCrLf & "권한관리자에게 문의하세요.!!", MessageBoxButtons.OK, 1, "")
                Return False
            End If
            If Trim(Gan.Chart) = "" Then Return False
            If Not IsNumeric(Gan.Saup) Then
                Msg("사업자를 선택하세요.!!", MessageBoxButtons.OK, 1, "")
                Return False
            End If

            ' Month tables are named by a prefix plus the first six characters of Gan.Ymd, so a
            ' day's header (jr) and detail (jy) rows are read from the tables of that year and
            ' month.
            Dim JrTbl As String = "jr" & Strings.Left(Gan.Ymd, 6)
            If TableManagement.Instance.Exists(DBName, JrTbl) = False Then
                Return False
            End If
            Dim JyTbl As String = "jy" & Strings.Left(Gan.Ymd, 6)
            If TableManagement.Instance.Exists(DBName, JyTbl) = False Then
                Return False
            End If
            Dim HysFullName As String = WSREC.DBDir & "." & If(Hanbang, "hys", "ys")
            ' Any yscode in this list has its Haesu forced to 1 before the time slots are built.
            Dim FilteringList As List(Of String) = ActingRecordChecker.GetYfList()
            TableCreate(DbConnection, IIf(Hanbang, "h", "") & "jinryo", DBName, JrTbl)
            TableCreate(DbConnection, IIf(Hanbang, "h", "") & "jinryo", DBName, JyTbl)

            ' Joins each jr header with its jy detail rows for the same saup, weibgu, chart,
            ' yuhyung, jinchal, day and jr_auto, plus the it and ich rows of the chart's
            ' admission. The sub-select takes the latest bsh bscode on or before the order day.
            Dim dSql As New System.Text.StringBuilder
            dSql.AppendLine(" SELECT jr_auto, jr_chart, jr_suname, jr_ymd, jr_etc3, jr_etc4, jr_gyobu, jr_yuhyung, jr_jinchal, jr_pulv, jr_sex, jr_age, ")
            dSql.AppendLine(" jy_auto, jy_jrauto, jy_chart, jy_yuhyung, jy_jinchal, jy_dup, jy_yscode, jy_myung, jy_gu, jy_wecode, jy_ilto, jy_haesu, jy_chongto, jy_htoyak, ")
            ' An empty jy_bs or jy_etc15 is returned as '0', so later string checks never see an
            ' empty value there.
            dSql.AppendLine(" jy_yongbup, jy_chamgo, jy_extendcode, jy_danga, jy_hcode, jy_mcode, CASE WHEN jy_bs = '' THEN '0' ELSE jy_bs END jy_bs, jy_orderday, jy_orderchongto, jy_ordernumber, jy_simya, jy_gschk, jy_etc2, jy_etc4, ")
            dSql.AppendLine(" jy_gyobu, jy_username, jy_dc, jy_bilto, jy_changeorder, jy_etc1, jy_etc5, jy_etc11, CASE WHEN jy_etc15 = '' THEN '0' ELSE jy_etc15 END jy_etc15, jy_notpulv, jy_etc24 ")
            If Hanbang Then
                dSql.AppendLine(", jy_basis, jy_secode, jy_chim, jy_hyul1, jy_hyul2, jy_hyul3 ")
            End If
            dSql.AppendLine(", it_fymd, it_teymd ")
            dSql.AppendLine(", (SELECT bsh_bscode FROM " & WSREC.DBDir & ".bsh WHERE bsh_chart = it_chart AND bsh_ibymd = it_ibymd AND bsh_ymd <= jy_ymd ORDER BY bsh_ymd DESC LIMIT 1) bscode ")
            dSql.AppendLine(" FROM " & JrTbl)
            dSql.AppendLine(" INNER JOIN " & JyTbl)
            dSql.AppendLine(" ON jr_saup = jy_saup AND jr_weibgu = jy_weibgu AND jr_chart = jy_chart AND jr_yuhyung = jy_yuhyung AND jr_jinchal = jy_jinchal AND jr_ymd = jy_ymd  AND jr_auto = jy_jrauto ")
            dSql.AppendLine(" INNER JOIN " & WSREC.DBDir & ".it ")
            dSql.AppendLine(" ON it_chart = jr_chart ")
            dSql.AppendLine(" INNER JOIN " & WSREC.DBDir & ".ich ")
            dSql.AppendLine(" ON ch_chart = it_chart AND ch_ibymd = it_ibymd ")
            dSql.AppendLine(" WHERE jr_saup = '" & SqlText(Gan.Saup) & "' ")
            ' Keeps only weibgu '1' headers that are not cancelled, with detail rows that are not
            ' gu 'M', have a yscode and have bs '1'. Hanbang shows hcode '03' only; otherwise '03'
            ' and '04' are shown, and only when wecode is filled.
            dSql.AppendLine(" And jr_weibgu = '1' ")
            dSql.AppendLine(" And jr_chart = '" & SqlText(Gan.Chart) & "' ")
            dSql.AppendLine(" And jr_ymd = '" & SqlText(Gan.Ymd) & "' ")
            dSql.AppendLine(" AND jr_dc <> '1' ")
            dSql.AppendLine(" AND jy_gu <> 'M' ")
            dSql.AppendLine(" AND jy_yscode <> '' ")
            dSql.AppendLine(" AND jy_bs = '1' ")
            If Hanbang Then
                dSql.AppendLine(" AND jy_hcode ='03' ")
            Else
                dSql.AppendLine(" AND (jy_hcode IN ('03', '04') AND jy_wecode <> '')")
            End If
            dSql.AppendLine(" AND jy_dc <> '1' ")
            dSql.AppendLine(" AND it_ibymd <= jy_ymd ")
            dSql.AppendLine(" AND ch_startymd <= jy_ymd ")
            ' In string comparison ch_endymd <= '' holds only for an empty end date, so a stay
            ' matches when it has no end date or ends on or after the order day.
            dSql.AppendLine(" AND (ch_endymd <= '' OR (ch_endymd >= jy_ymd AND ch_endymd <> '')) ")
            dSql.AppendLine(" AND ch_kwamok  " & IIf(Hanbang, ">=", "<") & " '80' ")
            ' The EXISTS test yields 0 when no code in hys or ys matches with ys_notacting '1', so
            ' orders whose code is marked that way are dropped.
            dSql.AppendLine(" AND EXISTS(SELECT ys_code FROM " & HysFullName & " WHERE ys_code = jy_yscode AND ys_notacting ='1') = 0")
            ' Grouping by jy_auto lists each order once. Ordering by hcode first puts all '03'
            ' rows before '04' rows, which the header-row logic below relies on.
            dSql.AppendLine(" GROUP BY jy_auto ")
            dSql.AppendLine(" ORDER BY jy_hcode ASC, jy_mcode ASC, jy_dup ASC ")
            Dim NowHeader As String = ""
            Dim DT As DataTable = My_SELECT(DbConnection, dSql.ToString, DBName)
            If DT.Rows.Count > 0 Then
                ' Rno is raised before every write, so starting at -1 makes the first row index 0.
                Dim Rno As Integer = -1
                For Each tr As DataRow In DT.Rows
                    Dim jr As New cspCalculateStructure.clsCalculateStructure.jrRecord
                    Dim jy As New cspCalculateStructure.clsCalculateStructure.jyRecord
                    Dim btt As New cspCalculateStructure.clsCalculateStructure.ittRecord

                    ' Appending "" before Trim turns a DBNull into an empty string. Columns
                    ' assigned directly, such as jr_auto, have no such guard.
                    jr.Auto = tr("jr_auto")
                    jr.Saup = Gan.Saup
                    jr.Ymd = Trim(tr("jr_ymd") & "")
                    jr.Chart = Trim(tr("jr_chart") & "")
                    jr.Suname = Trim(tr("jr_suname") & "")
                    jr.Jr3 = Trim(tr("jr_etc3") & "")
                    jr.Jr4 = Trim(tr("jr_etc4") & "")
                    jr.Gyobu = Trim(tr("jr_gyobu") & "")
                    jr.Yuhyung = Trim(tr("jr_yuhyung") & "")
                    jr.Jinchal = Trim(tr("jr_jinchal") & "")
                    jr.Pulv = Trim(tr("jr_pulv") & "")
                    jr.Sex = Trim(tr("jr_sex") & "")
                    jr.Age = Val(tr("jr_age") & "")

                    jy.Auto = tr("jy_auto")
                    jy.jrAuto = tr("jy_jrauto")
                    jy.Saup = jr.Saup
                    jy.Ymd = jr.Ymd
                    jy.Yuhyung = Trim(tr("jy_yuhyung") & "")
                    jy.Jinchal = Trim(tr("jy_jinchal") & "")
                    jy.Dup = tr("jy_dup")
                    jy.ysCode = Trim(tr("jy_yscode") & "")
                    jy.Myung = Trim(tr("jy_myung") & "")
                    jy.Gu = Trim(tr("jy_gu") & "")
                    jy.Wecode = Trim(tr("jy_wecode") & "")
                    jy.Ilto = Decimal.ToDouble(tr("jy_ilto"))
                    jy.Haesu = tr("jy_haesu")
                    jy.Htoyak = tr("jy_htoyak")
                    jy.Yongbup = GetStr(Trim(tr("jy_yongbup") & ""), 0)
                    jy.Chamgo = Trim(tr("jy_chamgo") & "")
                    jy.Extendcode = Trim(tr("jy_extendcode") & "")
                    jy.Danga = tr("jy_danga")
                    jy.hCode = Trim(tr("jy_hcode") & "")
                    jy.mCode = Trim(tr("jy_mcode") & "")
                    jy.OrderDay = Trim(tr("jy_orderday") & "")
                    jy.OrderChongto = tr("jy_orderchongto")

                    jy.Jy6 = Strings.Left(Trim(tr("jy_etc4") & ""), 1)
                    jy.Jy7 = Mid(Trim(tr("jy_etc4") & ""), 2, 1)
                    jy.Gyobu = tr("jy_gyobu")
                    jy.Username = Trim(tr("jy_username") & "")
                    jy.Etc2 = Trim(tr("jy_etc2") & "")
                    jy.DC = Trim(tr("jy_dc") & "")
                    jy.Bs = Trim(tr("jy_bs") & "")
                    jy.bIlto = Trim(tr("jy_bilto") & "")
                    jy.Simya = Trim(tr("jy_simya") & "")
                    jy.Jy7 = Trim(tr("jy_etc4") & "")
                    jy.Jy6 = Strings.Left(Trim(tr("jy_etc4") & ""), 1)
                    jy.gsChk = Trim(tr("jy_gschk") & "")
                    jy.ChangeOrder = Trim(tr("jy_changeorder") & "")
                    jy.jyEtc15 = Trim(tr("jy_etc15") & "")
                    jy.NotPulv = Trim(tr("jy_notpulv") & "")

                    ' jy_etc1 holds two tab-separated values. Only when the split gives at least
                    ' two parts are Jy12 and Jy13 set; mdSave later uses them as Buseo1 and
                    ' Buseo2. For example "A" followed by a tab and "B" gives Jy12 "A" and Jy13
                    ' "B", while plain "A" leaves both untouched.
                    Dim Buseo() As String = Split(Trim(tr("jy_etc1") & ""), vbTab)
                    If UBound(Buseo) > 0 Then
                        jy.Jy12 = Buseo(0)
                        jy.Jy13 = Buseo(1)
                    End If
                    ' The Hanbang-only columns exist in the result only because the query added
                    ' them for Hanbang. Non-Hanbang rows instead take jy_etc24 as ActingTime,
                    ' which is passed to TimeStamp below.
                    If Hanbang Then
                        jy.Basis = Trim(tr("jy_basis") & "")
                        jy.seCode = Trim(tr("jy_secode") & "")
                        jy.Chim = Trim(tr("jy_chim") & "")
                        jy.Hyul1 = Trim(tr("jy_hyul1") & "")
                        jy.Hyul2 = Trim(tr("jy_hyul2") & "")
                        jy.Hyul3 = Trim(tr("jy_hyul3") & "")
                    Else
                        jy.ActingTime = Trim(tr("jy_etc24") & "")
                    End If

                    ' btt carries the bscode and the it_fymd and it_teymd dates, which mdSave
                    ' copies into Md.bsCode, Md.IbYmd and Md.Teymd.
                    btt.Bscode = Trim(tr("bscode") & "")
                    btt.FIbymd = Trim(tr("it_fymd") & "")
                    btt.Teymd = Trim(tr("it_teymd") & "")
                    ' Writes a coloured header row at the next row and grows the sheet by 100 rows
                    ' when needed. The header spans ColumnCount - 1 columns from column 0. Header
                    ' rows get no Tags, so mdSave and the header-click handler skip them through
                    ' their TypeOf checks.
                    Dim intHeader = New TextColorAction(Of String, Color, Color)(
                        Sub(hText, fColor, bColor)
                            Rno += 1
                            If sprActing.Sheets(0).RowCount <= Rno Then
                                With sprActing.Sheets(0)
                                    .RowCount += 100
                                End With
                            End If
                            sprActing.Sheets(0).Cells(Rno, 0).Value = "★…" & hText
                            sprActing.Sheets(0).Cells(Rno, 0).Font = New Font("돋움", 10, FontStyle.Bold)
                            sprActing.Sheets(0).Cells(Rno, 0).ForeColor = fColor
                            sprActing.Sheets(0).Cells(Rno, 0).BackColor = bColor


                            BorderSet(sprActing.Sheets(0), Rno, 0, Rno, sprActing.Sheets(0).ColumnCount - 1, New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.[Double], fColor), True, True, True, True)
                            sprActing.Sheets(0).AddSpanCell(Rno, 0, 1, sprActing.Sheets(0).ColumnCount - 1)
                        End Sub)
                    ' A header row is written whenever hCode differs from the previous row's.
                    ' Codes other than "03" and "04" change NowHeader but get no header row.
                    If NowHeader <> jy.hCode Then
                        Select Case jy.hCode
                            Case Is = "03"
                                intHeader("투약", Color.SteelBlue, Color.FromArgb(200, 255, 255))
                            Case Is = "04"
                                intHeader("주사", Color.FromArgb(225, 100, 100), Color.FromArgb(255, 220, 200))
                        End Select
                    End If
                    NowHeader = jy.hCode
                    Rno += 1
                    If sprActing.Sheets(0).RowCount <= Rno Then
                        With sprActing.Sheets(0)
                            .RowCount += 100
                        End With
                    End If

                    ' These three Tags mark a row as an order row. mdSave acts only on rows whose
                    ' 코드, 명칭 and D Tags hold jrRecord, jyRecord and ittRecord.
                    sprActing.Sheets(0).Cells(Rno, sprActing.Sheets(0).Columns("코드").Index).Tag = jr
                    sprActing.Sheets(0).Cells(Rno, sprActing.Sheets(0).Columns("명칭").Index).Tag = jy
                    sprActing.Sheets(0).Cells(Rno, sprActing.Sheets(0).Columns("D").Index).Tag = btt

                    sprActing.Sheets(0).Cells(Rno, sprActing.Sheets(0).Columns("코드").Index).Value = jy.ysCode
                    sprActing.Sheets(0).Cells(Rno, sprActing.Sheets(0).Columns("명칭").Index).Value = jy.Myung
                    ' Ilto is shown with four decimals, e.g. 1.5 becomes "1.5000".
                    sprActing.Sheets(0).Cells(Rno, sprActing.Sheets(0).Columns("일투").Index).Value = Format(jy.Ilto, "#,##0.0000")
                    sprActing.Sheets(0).Cells(Rno, sprActing.Sheets(0).Columns("D").Index).Value = jy.Haesu

                    sprActing.Sheets(0).Cells(Rno, sprActing.Sheets(0).Columns("용법").Index).Value = YongbupNameSeek(DbConnection, jy.hCode, jy.Yongbup, jy.Wecode, Hanbang)
                    sprActing.Sheets(0).Cells(Rno, sprActing.Sheets(0).Columns("참고사항").Index).Value = jy.Chamgo
                    ' An eight-digit OrderDay is turned into a number and shown with dashes after
                    ' the fourth and sixth digits; an empty OrderDay stays empty.
                    sprActing.Sheets(0).Cells(Rno, sprActing.Sheets(0).Columns("오더일자").Index).Value = IIf(Trim(jy.OrderDay) <> "", Format(Val(jy.OrderDay), "0000-00-00"), "")

                    ' tStamp has indices 0 to 6; only slots 1 to 6 are read below.
                    Dim tStamp(6) As ActingRecordChecker.TimeStampRecord
                    Dim MdDup As Integer = 0
                    Dim mdUser As String = ""
                    Dim mdAuto As Integer = 0
                    Dim mdDup1 As Integer = 0
                    Dim mdUser1 As String = ""
                    Dim tActing As Boolean = False

                    If FilteringList.Contains(jy.ysCode) Then jy.Haesu = 1
                    ' TimeStamp fills the slots from hCode, Haesu, Yongbup and ActingTime. MdRead
                    ' then fills MdDup, mdUser and mdAuto from any saved md record of this order,
                    ' and the values left in them are kept in hidden columns below.
                    ActingRecordChecker.TimeStamp(tStamp, jy.hCode, jy.Haesu, jy.Yongbup, Hanbang, jy.ActingTime, jy.ysCode, Nothing, Nothing, Nothing)
                    ActingRecordChecker.MdRead(jy.Auto, jy.Saup, jy.Haesu, jy.Yongbup, tStamp, jr.Chart, jy.Ymd, MdDup, mdUser, mdAuto, mdDup1, mdUser1, tActing, Hanbang)

                    ' mdAuto, mdUser and mdDup travel in hidden columns so that mdSave updates the
                    ' same md row. An mdAuto of 0 makes mdSave look the row up again or insert it.
                    sprActing.Sheets(0).Cells(Rno, sprActing.Sheets(0).Columns("mdAuto").Index).Value = mdAuto
                    sprActing.Sheets(0).Cells(Rno, sprActing.Sheets(0).Columns("mdUser").Index).Value = mdUser
                    sprActing.Sheets(0).Cells(Rno, sprActing.Sheets(0).Columns("mdDup").Index).Value = MdDup
                    Dim RoLock As Boolean = IIf(jy.DC = "1", True, False)
                    For iT = 1 To 6
                        sprActing.Sheets(0).Cells(Rno, sprActing.Sheets(0).Columns("T" & iT).Index).Locked = RoLock
                        sprActing.Sheets(0).Cells(Rno, sprActing.Sheets(0).Columns("Time" & iT).Index).Locked = RoLock
                        sprActing.Sheets(0).Cells(Rno, sprActing.Sheets(0).Columns("Nurse" & iT).Index).Locked = RoLock
                        ' A slot with a parseable time gets a red/white checkbox, its time as
                        ' HH:mm and its nurse. Chk 1 or 2 is put in both Value and Tag and paints
                        ' the T cell and the two columns to its right green, while any other Chk
                        ' paints them pink. Slots without a time get a grey unchecked box, cleared
                        ' Time and Nurse, and Value and Tag 0. The Tag keeps the loaded state for
                        ' the header-click handler.
                        If IsDate(Trim(tStamp(iT).tTime)) Then

                            sprActing.Sheets(0).Cells(Rno, sprActing.Sheets(0).Columns("T" & iT).Index).CellType = Make_SpreadChkCellType(True, My.Resources.chkRed_Check, My.Resources.chkRed_nonCheck, My.Resources.chkGray1)
                            sprActing.Sheets(0).Cells(Rno, sprActing.Sheets(0).Columns("Time" & iT).Index).Value = Format(CDate(Trim(tStamp(iT).tTime)), "HH:mm")
                            sprActing.Sheets(0).Cells(Rno, sprActing.Sheets(0).Columns("Nurse" & iT).Index).Value = tStamp(iT).User

                            Select Case Val(tStamp(iT).Chk)
                                Case 1, 2
                                    sprActing.Sheets(0).Cells(Rno, sprActing.Sheets(0).Columns("T" & iT).Index).Value = Val(tStamp(iT).Chk)
                                    sprActing.Sheets(0).Cells(Rno, sprActing.Sheets(0).Columns("T" & iT).Index).Tag = Val(tStamp(iT).Chk)
                                    sprActing.Sheets(0).Cells(Rno, sprActing.Sheets(0).Columns("T" & iT).Index, Rno, sprActing.Sheets(0).Columns("T" & iT).Index + 2).BackColor = Color.FromArgb(200, 255, 200)
                                Case Else
                                    sprActing.Sheets(0).Cells(Rno, sprActing.Sheets(0).Columns("T" & iT).Index, Rno, sprActing.Sheets(0).Columns("T" & iT).Index + 2).BackColor = Color.FromArgb(255, 200, 200)
                            End Select
                        Else
                            sprActing.Sheets(0).Cells(Rno, sprActing.Sheets(0).Columns("T" & iT).Index).CellType = Make_SpreadChkCellType(True, My.Resources.chkRed_Check, My.Resources.chkGray0, My.Resources.chkGray1)

                            sprActing.Sheets(0).Cells(Rno, sprActing.Sheets(0).Columns("Nurse" & iT).Index).Value = Nothing
                            sprActing.Sheets(0).Cells(Rno, sprActing.Sheets(0).Columns("Time" & iT).Index).Value = Nothing
                            sprActing.Sheets(0).Cells(Rno, sprActing.Sheets(0).Columns("T" & iT).Index).Value = 0
                            sprActing.Sheets(0).Cells(Rno, sprActing.Sheets(0).Columns("T" & iT).Index).Tag = 0
                        End If
                    Next
                Next

                ' Rows were added 100 at a time, so the sheet is trimmed back to the last row
                ' holding data.
                .RowCount = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
            End If

            ' Runs even when the query returned nothing, which then hides every slot column.
            ActingColumnSet()

            Return True
        End With
    End Function
    ''' <summary>
    ''' Hides all six slot groups, then counts down from slot 6 until it finds a slot whose Time
    ''' column has a value in any row, and shows slots 1 up to that one. For example, if rows have
    ''' times only in slots 1 to 3, MaxHaesu ends at 3; with no times at all it ends at 0 and every
    ''' slot stays hidden.
    ''' </summary>
    Private Sub ActingColumnSet()
        Dim rSheet As SheetView = sprActing.Sheets(0)
        With rSheet
            Dim MaxHaesu As Integer
            For iT = 1 To 6
                .Columns("T" & iT).Visible = False
                .Columns("Nurse" & iT).Visible = False
                .Columns("Time" & iT).Visible = False
            Next

            MaxHaesu = 6
            For iT = 6 To 1 Step -1
                Dim haeLastRow = False
                ' GetLastNonEmptyRow returns -1 on an empty sheet, so the inner loop then runs
                ' zero times.
                For iR = 0 To .GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                    If Trim(.Cells(iR, .Columns("Time" & iT).Index).Value) <> "" Then
                        haeLastRow = True
                        Exit For
                    End If
                Next
                If haeLastRow Then
                    Exit For
                Else
                    MaxHaesu -= 1
                End If
            Next
            For iT = 1 To MaxHaesu
                .Columns("T" & iT).Visible = True
                .Columns("Time" & iT).Visible = True
                .Columns("Nurse" & iT).Visible = True
            Next
        End With
        rSheet = Nothing
    End Sub
    ''' <summary>
    ''' Walks the rows grouped by the 차트번호 column. Each time the chart changes it flips the
    ''' background between white and light pink, draws a bottom border under the previous group, and
    ''' merges the 병실, 차트번호, 수진자 and 성/나이 cells of a group longer than one row. The final group is
    ''' merged after the loop.
    ''' </summary>
    Private Sub LineADD()
        Dim rSheet As SheetView = sprActing.Sheets(0)
        Dim BackC As Color = Color.White
        With rSheet
            Dim nowCHa As String = ""
            Dim sRow = 0
            Dim sSpan = 0
            For iR As Integer = 0 To .GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                Dim Cha As String = Trim(.Cells(iR, .Columns("차트번호").Index).Value)
                If nowCHa <> "" AndAlso nowCHa <> Cha Then
                    ' Colours the columns from 0 through 용법 of each row with the current group
                    ' colour, so adjacent charts alternate.
                    BackC = IIf(BackC = Color.White, Color.FromArgb(255, 225, 255), Color.White)
                    If sSpan > 1 Then
                        For Each sCol As String In {"병실", "차트번호", "수진자", "성/나이"}
                            .AddSpanCell(sRow, .Columns(sCol).Index, sSpan, 1)
                        Next
                    End If
                    sRow = iR
                    sSpan = 1

                    BorderSet(sprActing.Sheets(0), iR - 1, 0, iR - 1, .ColumnCount - 1, Nothing, False, False, False, True)
                Else
                    sSpan += 1
                End If
                nowCHa = Cha
                .Cells(iR, 0, iR, .Columns("용법").Index).BackColor = BackC
            Next
            If sSpan > 1 Then
                For Each sCol As String In {"병실", "차트번호", "수진자", "성/나이"}
                    .AddSpanCell(sRow, .Columns(sCol).Index, sSpan, 1)
                Next
            End If
        End With
        rSheet = Nothing
    End Sub
    ''' <summary>
    ''' Each call returns a new cell type that uses one image for the normal, pressed and disabled
    ''' look of each of the three states.
    ''' </summary>
    Private Function Make_SpreadChkCellType(Optional ThreeState As Boolean = False, Optional TrueImage As Image = Nothing,
                                              Optional FalseImage As Image = Nothing, Optional Indeterminate As Image = Nothing) As CheckBoxCellType
        Make_SpreadChkCellType = New CheckBoxCellType
        Make_SpreadChkCellType.FocusRectangle = FarPoint.Win.FocusRectangle.Inset
        Make_SpreadChkCellType.ThreeState = ThreeState
        With Make_SpreadChkCellType.Picture
            .True = TrueImage
            .TruePressed = TrueImage
            .TrueDisabled = TrueImage
            .False = FalseImage
            .FalsePressed = FalseImage
            .FalseDisabled = FalseImage
            .Indeterminate = Indeterminate
            .IndeterminatePressed = Indeterminate
            .IndeterminateDisabled = Indeterminate
        End With
    End Function
    Public Sub mSave()
        mSave(True)
    End Sub
    ''' <summary>
    ''' With MsgShow the user must confirm first. Nothing is saved when there is no chart; after
    ''' mdSave the list is reloaded through mSearch, which also returns to the tabiDay tab.
    ''' </summary>
    Public Sub mSave(MsgShow As Boolean)
        If MsgShow Then
            If Msg(Gan.Suname & "님의 " & IIf(Hanbang, "한방투약기록지", "투약기록지") & "를 저장하시겠습니까?", MessageBoxButtons.YesNo, 1, "") <> DialogResult.Yes Then Exit Sub
        End If

        If Trim(Gan.Chart) = "" Then Exit Sub
        mdSave(MsgShow)
        mSearch()
    End Sub
    ''' <summary>
    ''' Needs the insert right (aInsert "1") and at least one row. Each order row becomes one Md
    ''' record that is inserted or updated in md or hmd, and its acted count and state are written
    ''' back to the jy month table and, when enabled, the ji month table. JrActingSave runs for a
    ''' header each time the jr_auto changes between rows and once more after the loop.
    ''' </summary>
    Private Sub mdSave(MsgShow As Boolean)
        If Trim(mUsrR.aInsert) <> "1" Then
            Msg(mUsrR.Name & "님은 `입력`권한이 없습니다.!!" & vbCrLf & vbCrLf & "권한관리자에게 문의하세요.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If
        ' Setup204 is 1 only when the setting is "Y" in any letter case; it turns on the ji-table
        ' update for non-Hanbang saves.
        Dim Setup204 As Integer = IIf(UCase(WSREC.Setup204) = "Y", 1, 0)

        With sprActing.Sheets(0)
            If .RowCount = 0 Then Exit Sub

            Dim jr As New cspCalculateStructure.clsCalculateStructure.jrRecord
            Dim DBName As String
            ' This local DBName hides the field and is rebuilt from Gan.Saup with the same MisDir
            ' or JinryoDir rule as DBNameSetting.
            DBName = IIf(Hanbang, WSREC.MisDir, WSREC.JinryoDir) & Gan.Saup
            For iR = 0 To .GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                If TypeOf (.Cells(iR, .Columns("코드").Index).Tag) Is clsCalculateStructure.jrRecord Then
                    If TypeOf (.Cells(iR, .Columns("명칭").Index).Tag) Is clsCalculateStructure.jyRecord Then
                        If TypeOf (.Cells(iR, .Columns("D").Index).Tag) Is clsCalculateStructure.ittRecord Then
                            Dim JrR As clsCalculateStructure.jrRecord = .Cells(iR, .Columns("코드").Index).Tag
                            Dim JyR As clsCalculateStructure.jyRecord = .Cells(iR, .Columns("명칭").Index).Tag
                            Dim btt As clsCalculateStructure.ittRecord = .Cells(iR, .Columns("D").Index).Tag

                            Dim Md As New ActingRecordChecker.mdRecord(True)
                            ' jr holds the header of the previous order row. While its Auto is
                            ' still 0 nothing is saved; once a row with a different jr_auto
                            ' appears, the previous header is saved before jr moves on.
                            If jr.Auto <> 0 Then
                                If jr.Auto <> JrR.Auto Then
                                    'JR투약 저장
                                    ActingRecordChecker.JrActingSave(Hanbang, DBName, jr.Auto, jr.Chart, jr.Ymd)
                                End If
                            End If

                            jr = JrR

                            Md.Saup = JrR.Saup
                            Md.Chart = JrR.Chart
                            Md.IbYmd = btt.FIbymd
                            Md.Ymd = JrR.Ymd
                            ' Dup, Auto and Username come from the hidden columns filled by
                            ' ListLoad, so an existing md record keeps its identity.
                            Md.Dup = Val(.Cells(iR, .Columns("mdDup").Index).Value)
                            Md.Teymd = btt.Teymd
                            Md.Yuhyung = JyR.Yuhyung
                            Md.bsCode = btt.Bscode

                            Md.Jinchal = JyR.Jinchal
                            Md.Suname = JrR.Suname
                            Md.ilto = JyR.Ilto
                            ' Haesu is read from the shown D value, which ListLoad set after any
                            ' forcing to 1, rather than from the jyRecord.
                            Md.Haesu = Val(.Cells(iR, .Columns("D").Index).Value)
                            Md.hCode = JyR.hCode
                            Md.mCode = JyR.mCode
                            Md.Yongbup = JyR.Yongbup
                            Md.YongbupName = Trim(.Cells(iR, .Columns("용법").Index).Value)
                            Md.Chamgo = Trim(.Cells(iR, .Columns("참고사항").Index).Value)
                            Md.ysCode = Trim(.Cells(iR, .Columns("코드").Index).Value)
                            Md.Username = Trim(.Cells(iR, .Columns("mdUser").Index).Value)
                            Md.jyAuto = JyR.Auto
                            Md.Etc1 = Trim(.Cells(iR, .Columns("명칭").Index).Value)
                            Md.Auto = Val(.Cells(iR, .Columns("mdAuto").Index).Value)

                            Dim iActing As Boolean = True
                            Dim iDactingTime As Boolean = False

                            ' Each slot's checkbox value is mapped to "1", "2" or "0", and the
                            ' time text loses its colon, e.g. "09:30" becomes "0930". A slot with
                            ' no time is forced unchecked. A checked slot with no nurse takes the
                            ' current user's name, while an unchecked slot has its nurse cleared.
                            For iT = 1 To 6
                                Select Case .Cells(iR, .Columns("T" & iT).Index).Value
                                    Case Is = 1
                                        Md.Chk(iT) = "1"
                                    Case Is = 2
                                        Md.Chk(iT) = "2"
                                    Case Else
                                        Md.Chk(iT) = "0"
                                End Select
                                Md.User(iT) = Trim(.Cells(iR, .Columns("Nurse" & iT).Index).Value)
                                Md.Time(iT) = Trim(Replace(.Cells(iR, .Columns("Time" & iT).Index).Text, ":", ""))
                                If Trim(Md.Time(iT)) = "" Then
                                    Md.Chk(iT) = 0
                                End If
                                ' This is a string comparison, so "1" and "2" pass and "0" does
                                ' not.
                                If Trim(Md.Chk(iT)) >= "1" Then
                                    If Trim(Md.User(iT)) = "" Then
                                        Md.User(iT) = mUsrR.Name
                                    End If
                                Else
                                    Md.User(iT) = ""
                                End If

                                If Trim(Md.Time(iT)) <> "" Then '' 2018-10-23 시간이 있으면 디액팅
                                    ' Only timed slots affect the flags. Example: Haesu 3, times
                                    ' in slots 1 to 3, slots 1 and 2 ticked as 1 and slot 3 left
                                    ' unticked give actingHaesu 2, iDactingTime True and iActing
                                    ' False.
                                    If Val(Md.Chk(iT)) >= 1 Then
                                        iDactingTime = True
                                    End If
                                    If Val(Md.Chk(iT)) < 1 Then
                                        iActing = False
                                    End If
                                    If Val(Md.Chk(iT)) = 1 Then
                                        Md.actingHaesu += 1
                                    End If
                                End If
                                ' actingHaesu never exceeds the row's Haesu, even when more timed
                                ' slots are ticked.
                                If Md.actingHaesu > Md.Haesu Then
                                    Md.actingHaesu = Md.Haesu
                                End If
                            Next
                            ' tActing is 1 when at least one timed slot is checked and none is
                            ' left unchecked, and 2 when a timed slot is checked and another timed
                            ' slot is not. Otherwise (a row with no times at all included) it keeps
                            ' the value Md started with.
                            If iActing AndAlso iDactingTime Then
                                Md.tActing = 1
                            ElseIf iDactingTime Then
                                Md.tActing = 2
                            End If
                            ' When the order counts as acted, the Jy12 and Jy13 values are kept,
                            ' or default to the user ID and the current time as yyyyMMddHHmmss.
                            ' Otherwise both are cleared, so UpdateJy writes them empty.
                            Dim Buseo1 As String = JyR.Jy12
                            Dim Buseo2 As String = JyR.Jy13
                            If Md.tActing >= 1 Then
                                If Trim(Buseo1) = "" Then Buseo1 = mUsrR.ID
                                If Trim(Buseo2) = "" Then Buseo2 = Format(Now, "yyyyMMddHHmmss")
                            Else
                                Buseo1 = ""
                                Buseo2 = ""
                            End If
                            If Trim(Md.Username) = "" Then Md.Username = Trim(mUsrR.ID)
                            ' An md row not known from the list is looked up by saup, chart, day
                            ' and jyAuto. Only when that lookup also returns 0 is a new row
                            ' inserted; otherwise the found row is updated.
                            If Md.Auto = 0 Then
                                Md.Auto = ActingRecordChecker.mdAutoSeek(Md.Saup, Md.Chart, Md.Ymd, Md.jyAuto, Hanbang)
                            End If
                            If Md.Auto = 0 Then
                                ActingRecordChecker.InsertMd(If(Hanbang, "hmd", "md"), Md, Hanbang, mUsrR.ID, mUsrR.Name, False, 0)
                            Else
                                ActingRecordChecker.UpdateMd(If(Hanbang, "hmd", "md"), Md, mUsrR.ID, False)
                            End If

                            ' Writes the acted count, state and the two Buseo values to the jy row
                            ' with this jyAuto in the month table of Md.Ymd.
                            ActingRecordChecker.UpdateJy("jy" & Strings.Left(Md.Ymd, 6), DBName, Md.actingHaesu, Md.tActing, Buseo1, Buseo2, Md.jyAuto, Md.Ymd)

                            ' The ji row is updated only for non-Hanbang saves with Setup204 on,
                            ' when the month's ji table exists and JiAutoSeek returns a positive
                            ' id.
                            If Not Hanbang And Setup204 > 0 Then
                                Dim Jitbl As String = "ji" & Strings.Left(Md.Ymd, 6)
                                If TableManagement.Instance.Exists(DBName, Jitbl) Then
                                    Dim JiValue As String = ""
                                    Dim JiAuto As Integer = ActingRecordChecker.JiAutoSeek(DBName, Jitbl, jr.Auto, Md.Saup, Md.Ymd, Md.ysCode, Md.jyAuto, JiValue)
                                    If JiAuto > 0 Then
                                        ActingRecordChecker.UpdateJy(Jitbl, DBName, Md.actingHaesu, Md.tActing, Buseo1, Buseo2, JiAuto, Md.Ymd)

                                    End If
                                End If
                            End If
                        End If
                    End If
                End If

            Next
            ' Saves the header of the last order row. When no row had all three Tags, jr is still
            ' the record created before the loop.
            ActingRecordChecker.JrActingSave(Hanbang, DBName, jr.Auto, jr.Chart, jr.Ymd)

        End With
        If MsgShow Then Msg("투약주사기록 저장을 완료하였습니다.!!", MessageBoxButtons.OK, 1, "")
        ' Reloads sheet 0, so the saved states, users and md ids become the new Tags and hidden
        ' values.
        ListLoad()

    End Sub
    ''' <summary>
    ''' Fills sheet 1 from md or hmd in DBDir for the current chart. Without nextHistory the sheet
    ''' is emptied first; with it, rows are appended. When Symd and Eymd are both given, that date
    ''' range is used. Otherwise the days run up to Ymd, inclusive, or exclusive when nextHistory is
    ''' set, within the window of the 30 most recent distinct recorded days on or before Ymd.
    ''' </summary>
    Public Sub History(Ymd As String, Optional nextHistory As Boolean = False, Optional Symd As String = "", Optional Eymd As String = "")
        Dim DT As DataTable
        Dim Sql As String
        Dim NowYmd As String = ""
        Dim NowHeader As String = ""

        If nextHistory = False Then
            sprActing.Sheets(1).RowCount = 0
        End If
        ' The same filter text is appended to the outer query and to the day-window sub-query, so
        ' both count the same rows.
        Dim HaeFilter As String = cls열람.MakeQuery("md_ymd", mUsrR, Gan.Chart, "1")

        Sql = " SELECT * FROM  " & mdTbl
        Sql = Sql & " WHERE md_chart = '" & SqlText(Gan.Chart) & "' "
        If Symd <> "" And Eymd <> "" Then
            Sql = Sql & " AND md_ymd >= '" & SqlText(Symd) & "' "
            Sql = Sql & " AND md_ymd <= '" & SqlText(Eymd) & "' "
        Else
            If nextHistory Then
                Sql = Sql & " AND md_ymd < '" & SqlText(Ymd) & "' "
            Else
                Sql = Sql & " AND md_ymd <= '" & SqlText(Ymd) & "' "
            End If
            ' The inner query keeps the 30 newest distinct days on or before Ymd, and MIN of those
            ' becomes the lower bound. For example, a chart with 40 recorded days up to Ymd shows
            ' only the latest 30.
            Sql = Sql & " AND md_ymd >= (SELECT MIN(md_ymd) FROM (SELECT DISTINCT md_ymd FROM " & mdTbl & " WHERE md_chart = '" & SqlText(Gan.Chart) & "' AND md_ymd <= '" & SqlText(Ymd) & "' AND md_dc <> '1' AND md_hcode IN ('03', '04') " & HaeFilter & " ORDER BY md_ymd DESC LIMIT 30 ) a ) "
        End If
        Sql = Sql & " AND md_dc <> '1' "
        Sql = Sql & HaeFilter
        If Hanbang Then
            Sql = Sql & " AND md_hcode = '03' "
        Else
            Sql = Sql & " AND md_hcode IN ('03', '04') "
        End If
        ' Newest day first, then by hcode, so each day's "03" rows come before its "04" rows and
        ' each gets one header row.
        Sql = Sql & "ORDER BY md_ymd DESC, md_hcode ASC, md_dup ASC "
        DT = My_SELECT(DbConnection, Sql, WSREC.DBDir)
        If DT.Rows.Count = 0 Then
            DT = Nothing
            Exit Sub
        End If

        Dim rSheet As SheetView = sprActing.Sheets("과거내역")
        ' Rno continues after the last row in use. On a freshly emptied sheet that is -1, so the
        ' first write lands on row 0.
        Dim Rno As Integer = rSheet.GetLastNonEmptyRow(NonEmptyItemFlag.Data)
        For Each tr As DataRow In DT.Rows
            Dim Md As New cspCalculateStructure.clsCalculateStructure.mdRecord(True)
            Dim mdYmd As Boolean = False
            Md.Auto = tr("md_auto")
            Md.jyAuto = tr("md_jyauto")
            Md.hCode = Trim(tr("md_hcode") & "")
            Md.mCode = Trim(tr("md_mcode") & "")
            Md.Ymd = Trim(tr("md_ymd") & "")
            Md.ysCode = Trim(tr("md_yscode") & "")
            Md.Etc1 = Trim(tr("md_etc1") & "")
            Md.ilto = Trim(tr("md_ilto") & "")
            Md.Haesu = tr("md_haesu")
            For iT = 1 To 6
                Md.Chk(iT) = Trim(tr("md_chk" & iT) & "")
                Md.User(iT) = Trim(tr("md_user" & iT) & "")
                Md.Time(iT) = Replace(Trim(tr("md_time" & iT) & ""), ":", "")
            Next
            ' Within the first Haesu slots, a non-numeric stored time is blanked. Later slots are
            ' filtered by the TimeStamp function below instead.
            For iT = 1 To Md.Haesu
                If IsNumeric(Md.Time(iT)) Then
                    Md.Time(iT) = Md.Time(iT)
                Else
                    Md.Time(iT) = ""
                End If
            Next
            ' The first row of a new day gets that date with dashes, a double blue border under
            ' the row above, and a reset NowHeader, so the day's first group always gets a header.
            If Trim(NowYmd) <> Md.Ymd Then
                mdYmd = True
                Rno += 1
                If rSheet.RowCount <= Rno Then
                    With rSheet
                        .RowCount += 100
                    End With
                End If
                rSheet.Cells(Rno, rSheet.Columns("날짜").Index).Value = Format(Val(Md.Ymd), "0000-00-00")
                ' Row 0 has no row above it to border.
                If Rno > 0 Then
                    modComSpread.BorderSet(sprActing.Sheets("과거내역"), Rno - 1, 0, Rno - 1, rSheet.ColumnCount - 1, New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.[Double], Color.Blue), False, False, False, True)
                End If
                NowYmd = Md.Ymd
                NowHeader = ""

            End If
            ' Writes the header into column 1 of the current row and spans it from column 1 to the
            ' last column, leaving column 0 for the date.
            Dim intHeader = New TextColorAction(Of String, Color, Color)(
                           Sub(hText As String, fColor As Color, bColor As Color)
                               rSheet.Cells(Rno, 1).Value = "★…" & hText
                               rSheet.Cells(Rno, 1).Font = New Font("돋움", 10, FontStyle.Bold)
                               rSheet.Cells(Rno, 1).ForeColor = fColor
                               rSheet.Cells(Rno, 1).BackColor = bColor

                               modComSpread.BorderSet(sprActing.Sheets("과거내역"), Rno, 1, Rno, rSheet.ColumnCount - 1, New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.[Double], fColor), True, True, True, True)
                               rSheet.AddSpanCell(Rno, 1, 1, rSheet.ColumnCount - 2)
                           End Sub)
            If Trim(NowHeader) <> Md.hCode Then
                ' On a day's first row the header shares the date row; for any later hcode group
                ' of that day a new row is added for it.
                If mdYmd = False Then
                    Rno += 1
                    If rSheet.RowCount <= Rno Then
                        With rSheet
                            .RowCount += 100
                        End With
                    End If
                End If
                Select Case Md.hCode
                    Case Is = "03"
                        intHeader("투약", Color.SteelBlue, Color.FromArgb(200, 255, 255))
                    Case Is = "04"
                        intHeader("주사", Color.FromArgb(225, 100, 100), Color.FromArgb(255, 220, 200))
                End Select
                NowHeader = Md.hCode
            End If
            ' When no name was stored, it is looked up from the jy month table of that day, using
            ' the DBName set by DBNameSetting.
            If Trim(Md.Etc1) = "" Then
                Md.Etc1 = jyNameSeek(DBName, JYTABLE & Mid(Md.Ymd, 1, 6), Md.jyAuto, Gan.Saup, Gan.Chart, Md.Ymd, False)
            End If

            ' Turns a stored "HHmm" value into "HH:mm" and keeps it only if it parses as a time.
            ' For example "0930" gives "09:30", while "" gives ":" and "2561" gives "25:61", both
            ' of which become "".
            Dim TimeStamp = New MdDataFunc(Of String, String)(
                Function(mdData As String) As String
                    Dim T As String = Strings.Left(mdData, 2) & ":" & Mid(mdData, 3, 2)
                    Return IIf(IsDate(T), T, "")
                End Function)

            Md.Yongbup = Trim(tr("md_yongbup") & "")
            Md.Chamgo = Trim(tr("md_chamgo") & "")
            Md.ilto = Trim(tr("md_ilto") & "")
            Rno += 1
            If rSheet.RowCount <= Rno Then
                With rSheet
                    .RowCount += 100
                End With
            End If
            rSheet.Cells(Rno, rSheet.Columns("코드").Index).Value = Md.ysCode
            rSheet.Cells(Rno, rSheet.Columns("명칭").Index).Value = Md.Etc1
            rSheet.Cells(Rno, rSheet.Columns("용법").Index).Value = Md.Yongbup
            rSheet.Cells(Rno, rSheet.Columns("참고사항").Index).Value = Md.Chamgo
            rSheet.Cells(Rno, rSheet.Columns("일투").Index).Value = Format(Val(Md.ilto), "0.0000")
            rSheet.Cells(Rno, rSheet.Columns("D").Index).Value = Md.Haesu
            ' Each slot is drawn as on sheet 0: a ticked or unticked box with time and nurse,
            ' green for Chk 1 or 2 and pink otherwise, or a grey empty box with Value and Tag 0
            ' when there is no valid time.
            For iT = 1 To 6
                Dim sTime = TimeStamp(Md.Time(iT))
                If IsDate(sTime) Then
                    rSheet.Cells(Rno, rSheet.Columns("T" & iT).Index).CellType = Make_SpreadChkCellType(True, My.Resources.chkRed_Check, My.Resources.chkRed_nonCheck, My.Resources.chkGray1)

                    rSheet.Cells(Rno, rSheet.Columns("Time" & iT).Index).Value = CDate(sTime)
                    rSheet.Cells(Rno, rSheet.Columns("Nurse" & iT).Index).Value = Md.User(iT)
                    Select Case Val(Md.Chk(iT))
                        Case 1, 2
                            rSheet.Cells(Rno, rSheet.Columns("T" & iT).Index).Value = Val(Md.Chk(iT))
                            rSheet.Cells(Rno, rSheet.Columns("T" & iT).Index).Tag = Val(Md.Chk(iT))
                            rSheet.Cells(Rno, rSheet.Columns("T" & iT).Index, Rno, rSheet.Columns("T" & iT).Index + 2).BackColor = Color.FromArgb(200, 255, 200)
                        Case Else
                            rSheet.Cells(Rno, rSheet.Columns("T" & iT).Index, Rno, rSheet.Columns("T" & iT).Index + 2).BackColor = Color.FromArgb(255, 200, 200)
                    End Select
                Else
                    rSheet.Cells(Rno, rSheet.Columns("T" & iT).Index).CellType = Make_SpreadChkCellType(True, My.Resources.chkRed_Check, My.Resources.chkGray0, My.Resources.chkGray1)
                    rSheet.Cells(Rno, rSheet.Columns("Nurse" & iT).Index).Value = Nothing
                    rSheet.Cells(Rno, rSheet.Columns("Time" & iT).Index).Value = Nothing
                    rSheet.Cells(Rno, rSheet.Columns("T" & iT).Index).Value = 0
                    rSheet.Cells(Rno, rSheet.Columns("T" & iT).Index).Tag = 0
                End If

            Next
        Next
        ' Trims the rows added 100 at a time back to the last row holding data.
        rSheet.RowCount = rSheet.GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
        DT = Nothing
    End Sub

    Public Sub mCancel()

    End Sub
    ''' <summary>
    ''' Needs the delete right (aDelete "1"), a confirmation and a chart. It collects the distinct
    ''' jy_auto values of the non-cancelled md rows for this chart, admission and day, resets
    ''' jy_bilto to '0' on those jy rows when the month table exists, then marks all those md rows
    ''' md_dc '1'. Nothing changes when no md rows match.
    ''' </summary>
    Public Sub mDelete()
        If Trim(mUsrR.aDelete) <> "1" Then
            Msg(mUsrR.Name & "님은 `삭제`권한이 없습니다.!!" & vbCrLf & vbCrLf & "권한관리자에게 문의하세요.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        If Msg(Gan.Suname & "님의 " & Format(myVal(Gan.Ymd), "0000년 00월 00일") & " 투약기록지를 삭제하시겠습니까?", MessageBoxButtons.YesNo, 1, "") <> DialogResult.Yes Then Exit Sub
        If Trim(Gan.Chart) = "" Then Exit Sub

        Dim SQL As String
        Dim jyAuto As List(Of String) = Nothing
        SQL = " SELECT IFNULL(md_jyauto, 0) md_jyauto FROM " & mdTbl
        SQL += " WHERE md_chart = '" & SqlText(Gan.Chart) & "' "
        SQL += " AND md_ibymd = '" & SqlText(Gan.Ibymd) & "' "
        SQL += " AND md_ymd = '" & SqlText(Gan.Ymd) & "' "
        SQL += " AND md_dc <> '1' "
        SQL += " GROUP BY md_jyauto "
        Dim dt_md As DataTable = My_SELECT(DbConnection, SQL, WSREC.DBDir)
        If dt_md.Rows.Count > 0 Then
            jyAuto = New List(Of String)
            For Each tr As DataRow In dt_md.Rows
                jyAuto.Add(tr("md_jyauto"))
            Next

            Dim mJyTbl As String = "jy" & Strings.Left(Gan.Ymd, 6)
            Dim jyFullName As String = IIf(Hanbang, WSREC.MisDir, WSREC.JinryoDir) & Gan.Saup
            If jyAuto IsNot Nothing Then
                If jyAuto.Count > 0 AndAlso TableManagement.Instance.Exists(jyFullName, mJyTbl) Then
                    SQL = " UPDATE " & mJyTbl & " SET "
                    SQL += " jy_bilto = '0' "
                    ' The ids are joined with commas into an unquoted list, e.g. 12,15.
                    SQL += " WHERE jy_auto IN (" & Join(jyAuto.ToArray(), ",") & ")"
                    My_EXECUTE(DbConnection, SQL, jyFullName)
                End If
            End If
            SQL = " UPDATE " & mdTbl & " SET "
            SQL += " md_dc ='1'  "
            SQL += " WHERE md_chart = '" & SqlText(Gan.Chart) & "' "
            SQL += " AND md_ibymd = '" & SqlText(Gan.Ibymd) & "' "
            SQL += " AND md_ymd = '" & SqlText(Gan.Ymd) & "' "
            My_EXECUTE(DbConnection, SQL, WSREC.DBDir)
        End If
        dt_md.Dispose()
        dt_md = Nothing


    End Sub

    ''' <summary>
    ''' Switches on the tab's text: "당일내역" reloads the day list, and "과거력" shows sheet 1 and loads
    ''' history up to Gan.Ymd. Nothing runs while FormLoadchk is False.
    ''' </summary>
    Private Sub TabStrip1_SelectedTabChanged(sender As Object, e As DevComponents.DotNetBar.TabStripTabChangedEventArgs) Handles tabMain.SelectedTabChanged
        If FormLoadchk = False Then Exit Sub
        Select Case tabMain.SelectedTab.Text
            Case Is = "당일내역"
                mSearch()
                Exit Sub
            Case Is = "과거력"
                sprActing.ActiveSheetIndex = 1
                History(Gan.Ymd)
                Exit Sub
            Case Else
                Exit Sub
        End Select

    End Sub

    ''' <summary>
    ''' On sheet 0, clicking a column header flips that header's Tag between 0 and 1, where an empty
    ''' Tag counts as 0. For a T column, every order row that has a time in that slot gets the new
    ''' value, but only if its loaded Tag is 0, or if the new value is 1 and the box is currently 0.
    ''' So a slot loaded as checked is never unticked this way; a manually unticked one can be
    ''' re-ticked.
    ''' </summary>
    Private Sub sprActing_CellClick(sender As Object, e As CellClickEventArgs) Handles sprActing.CellClick
        If sprActing.ActiveSheet.SheetName = "당일내역" Then
            Dim rSheet As SheetView = sprActing.Sheets(0)
            If e.ColumnHeader = True Then
                Dim tgY As Integer = Val(rSheet.ColumnHeader.Cells(0, e.Column).Tag & "")
                tgY = IIf(tgY = 0, 1, 0)
                rSheet.ColumnHeader.Cells(0, e.Column).Tag = tgY

                For iR = 0 To rSheet.GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                    If TypeOf (rSheet.Cells(iR, rSheet.Columns("코드").Index).Tag) Is clsCalculateStructure.jrRecord Then
                        If TypeOf (rSheet.Cells(iR, rSheet.Columns("명칭").Index).Tag) Is clsCalculateStructure.jyRecord Then
                            Dim jy As cspCalculateStructure.clsCalculateStructure.jyRecord = rSheet.Cells(iR, rSheet.Columns("명칭").Index).Tag
                            Select Case e.Column
                                Case rSheet.Columns("T1").Index, rSheet.Columns("T2").Index, rSheet.Columns("T3").Index,
                                     rSheet.Columns("T4").Index, rSheet.Columns("T5").Index, rSheet.Columns("T6").Index
                                    ' The slot number is the last character of the T column's Tag;
                                    ' the Time column with that number decides whether a row has a
                                    ' time to act on.
                                    Dim intH As Integer = Val(Strings.Right(rSheet.Columns(e.Column).Tag & "", 1))
                                    If Trim(Replace(rSheet.Cells(iR, rSheet.Columns("Time" & intH).Index).Text, ":", "")) <> "" Then

                                        If (tgY = "1" AndAlso rSheet.Cells(iR, e.Column).Value = 0) Or
                                            Val(rSheet.Cells(iR, e.Column).Tag) = 0 Then
                                            rSheet.Cells(iR, e.Column).Value = tgY
                                        End If
                                    End If
                            End Select
                        End If
                    End If
                Next
            End If
            rSheet = Nothing
        End If
    End Sub


End Class
