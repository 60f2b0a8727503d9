' Handles button clicks on the prescription spread, cycles checkbox cell values, and builds
' combo-box cell types for the basis, acupuncture and acupoint columns. It also works out
' business-site settings and date ranges, and highlights where current orders differ from the
' previous day's orders. Clicks enter sprCb_ButtonClicked, which routes by PGNAME, sheet name and
' the main tab's Tag. On the ward "전체내역" sheet, blocked dialysis rows are restored through
' PrevPickiped and PrevActing. Most other clicks fall through to SprCheckBoxLock. SQL string
' values are passed through EscapeSqlValue before being concatenated into queries.
Imports System.Data.SqlClient
Imports cspCalculateStructure
Imports cspModCommon
Imports cspModCommon.modCommon
Imports cspModCommon.FPUTIL
Imports cspModComSpread
Imports ComPublic.clsPublic
Imports ComPublic.modConstant
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports GrapeCity.Win.Spread.InputMan.CellType


Partial Public Class frmPrescriptions
    Inherits UserControl

#Region "폼 변수"
#End Region

#Region "SPR CLICK"
    ''' <summary>
    ''' On the "병동등록" page the "전체내역" sheet always exits inside its own branch, so SprCheckBoxLock
    ''' never runs for it. On other pages, "진료내역" calls LeaveRow and exits, "Verbal Order" exits,
    ''' and every other sheet reaches SprCheckBoxLock.
    ''' </summary>
    Private Sub sprCb_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles PrescriptionSpread.ButtonClicked
        Dim sh = PrescriptionSpread.ActiveSheet
        Select Case PGNAME
            Case "병동등록"
                Select Case sh.SheetName
                    Case "전체내역"
                        ' Rows whose 명칭 cell carries no jyRecord in its Tag are ignored, so the
                        ' DirectCast below only sees tagged rows.
                        If sh.Cells(e.Row, sh.Columns("명칭").Index).Tag Is Nothing Then Exit Sub
                        Dim tJy As clsCalculateStructure.jyRecord = DirectCast(sh.Cells(e.Row, sh.Columns("명칭").Index).Tag, clsCalculateStructure.jyRecord)
                        Dim msg = Sub() DevComponents.DotNetBar.ToastNotification.Show(PrescriptionSpread, "투석실 처방은 병동에서 처리할 수 없습니다..!!", DevComponents.DotNetBar.eToastPosition.MiddleCenter)
                        ' A row is blocked only when 투석오더사용여부 is on and the record's JGubun is
                        ' "di". A click on such a row shows the toast and then overwrites the
                        ' clicked cells with values taken from the record and the Tags.
                        Dim blocked = (투석오더사용여부 AndAlso tJy.JGubun = "di")
                        Select Case e.Column
                            Case sh.Columns("P").Index
                                ' Unblocked rows leave the click to the spread's own handling and
                                ' skip the checkbox rotation.
                                If Not blocked Then Exit Sub
                                msg()
                                PrevPickiped(tJy, e.Row)
                            ' T1 and Time1 share one branch because PrevActing restores T1, Time1
                            ' and Nurse1 together.
                            Case sh.Columns("T1").Index, sh.Columns("Time1").Index
                                If Not blocked Then Exit Sub
                                msg()
                                PrevActing(e.Row)
                        End Select
                        Exit Sub
                End Select
                Dim tag As String = Trim(Public_Main.frmJd_Ib.Tab_Main.SelectedTab.Tag)
                ' And and AndAlso bind tighter than Or and OrElse. The test therefore reads:
                ' ("진료내역" sheet, LIST or CONSULT tab, column 0, 가루X or 따로포장), or (PICKUP tab and
                ' column P on any sheet). For example, on the LIST tab column 0 exits, while
                ' another column of that tab reaches SprCheckBoxLock.
                If sh.SheetName = "진료내역" And (tag = "LIST" Or tag = "CONSULT") AndAlso (e.Column = 0 OrElse e.Column = sh.Columns("가루X").Index OrElse e.Column = sh.Columns("따로포장").Index) OrElse tag = "PICKUP" AndAlso e.Column = sh.Columns("P").Index Then
                    Exit Sub
                ElseIf tag = "ACTING" Then
                    Exit Sub
                End If
            Case Else
                Select Case sh.SheetName
                    Case "진료내역"
                        ' LeaveRow is called with both flags False, and the checkbox rotation is
                        ' skipped for this sheet.
                        LeaveRow(CurrentRecord, False, False)
                        Exit Sub
                    Case "Verbal Order"
                        Exit Sub
                End Select
        End Select
        SprCheckBoxLock(e.Row, e.Column)
    End Sub

    ''' <summary>
    ''' Rebuilds P from tJy.Bs: "1" gives 1, "2" gives 2, anything else gives 0. When
    ''' AutoPickupCheck is on and the PICKUP tab is shown, the separate "P." column is coloured as
    ''' well. A is then set from bIlto: 1 sets A to 1 and colours the whole row RoyalBlue unless
    ''' optActing is checked, 2 sets A to 2, and any other value leaves A as it was.
    ''' </summary>
    Private Sub PrevPickiped(ByVal tJy As clsCalculateStructure.jyRecord, ByVal row As Integer)
        Dim sh = PrescriptionSpread.ActiveSheet
        Dim Tag As Boolean = Trim(Public_Main.frmJd_Ib.Tab_Main.SelectedTab.Tag) = "PICKUP"
        Dim bActing As Boolean = optActing.Checked
        Select Case tJy.Bs
            Case "1"
                sh.Cells(row, sh.Columns("P").Index).Value = 1
                If AutoPickupCheck AndAlso Tag Then sh.Cells(row, sh.Columns("P.").Index).BackColor = Color.FromArgb(255, 48, 1)
            Case "2"
                sh.Cells(row, sh.Columns("P").Index).Value = 2
                If AutoPickupCheck AndAlso Tag Then sh.Cells(row, sh.Columns("P.").Index).BackColor = Color.Gray
            Case Else
                sh.Cells(row, sh.Columns("P").Index).Value = 0
        End Select
        If tJy.bIlto = 1D Then
            If Not bActing Then
                sh.Cells(row, 0, row, sh.ColumnCount - 1).ForeColor = Color.RoyalBlue
            End If
            sh.Cells(row, sh.Columns("A").Index).Value = 1
        ElseIf tJy.bIlto = 2D Then
            sh.Cells(row, sh.Columns("A").Index).Value = 2
        End If
    End Sub

    ''' <summary>
    ''' Only when optActing is checked, the Tags of T1, Time1 and Nurse1 are copied back into their
    ''' Values, so those Tags must hold the values to restore. Otherwise nothing changes.
    ''' </summary>
    Private Sub PrevActing(ByVal row As Integer)
        Dim sh = PrescriptionSpread.ActiveSheet
        If optActing.Checked Then
            Dim v = sh.Cells(row, sh.Columns("T1").Index).Tag,
                t = sh.Cells(row, sh.Columns("Time1").Index).Tag,
                n = sh.Cells(row, sh.Columns("Nurse1").Index).Tag
            sh.Cells(row, sh.Columns("T1").Index).Value = v
            sh.Cells(row, sh.Columns("Time1").Index).Value = t
            sh.Cells(row, sh.Columns("Nurse1").Index).Value = n
        End If
    End Sub
    ''' <summary>
    ''' The checkbox type is looked up on the column first, then on the cell. Boolean values are
    ''' toggled, and numeric values cycle through three states: 0 becomes 2, 2 becomes 1, 1 becomes
    ''' 0. A numeric value such as 1.5 matches no case and stays unchanged, and non-numeric values
    ''' are never touched.
    ''' </summary>
    Private Sub SprCheckBoxLock(ByVal Row As Integer, ByVal Column As Integer)
        If FormLoadChk = False Then Exit Sub

        Dim SP As SheetView
        SP = PrescriptionSpread.ActiveSheet

        Dim checkBoxColumn As CheckBoxCellType = Nothing
        If TypeOf SP.Columns(Column).CellType Is CheckBoxCellType Then
            checkBoxColumn = DirectCast(SP.Columns(Column).CellType, CheckBoxCellType)
        ElseIf TypeOf SP.Cells(Row, Column).CellType Is CheckBoxCellType Then
            checkBoxColumn = DirectCast(SP.Cells(Row, Column).CellType, CheckBoxCellType)
        End If

        If Not checkBoxColumn Is Nothing Then
            Dim Value As Object
            Value = SP.Cells(Row, Column).Value

            ' FormLoadChk is cleared while the new value is written, so any call that reaches this
            ' method during the write exits at its first check.
            FormLoadChk = False

            If TypeOf Value Is Boolean Then

                SP.Cells(Row, Column).Value = IIf(Value = False, True, False)

            ElseIf IsNumeric(Value) Then

                Select Case Val(Value)
                    Case 0
                        SP.Cells(Row, Column).Value = 2
                    Case 1
                        SP.Cells(Row, Column).Value = 0
                    Case 2
                        SP.Cells(Row, Column).Value = 1
                End Select

            End If

            FormLoadChk = True
        End If
    End Sub

    ''' <summary>
    ''' The code is upper-cased before matching, so "b" and "B" both give the "B 기준처방" text that
    ''' BasisSet lists. Unknown or empty codes give "".
    ''' </summary>
    Private Function BasisMyungSetting(ByVal Gubun As String) As String
        Dim TempMyung As String
        Select Case UCase(Gubun)
            Case "B"
                TempMyung = "B 기준처방"
            Case "H"
                TempMyung = "H 임의처방,단미제"
            Case "A"
                TempMyung = "A 가미제"
            Case "S"
                TempMyung = "S 감미제"
            Case Else
                TempMyung = ""
        End Select
        Return TempMyung
    End Function

    ''' <summary>
    ''' Gubun is matched exactly, without trimming. "0" returns "" even though ChimsulSet lists a "0
    ''' 적용안함" item.
    ''' </summary>
    Private Function ChimMyungSetting(ByVal Gubun As String) As String
        Dim TempMyung As String
        Select Case Gubun
            Case "1"
                TempMyung = "1 자락술,도침술,산침술(산자법)"
            Case "2"
                TempMyung = "2 사암침법,오행침법,체질침법"
            Case "3"
                TempMyung = "3 화침,온침"
            Case Else
                TempMyung = ""
        End Select
        Return TempMyung
    End Function

    ''' <summary>
    ''' A blank or whitespace code gives "". Otherwise the looked-up name, a padded pipe and the
    ''' code are joined, e.g. "name     |     X" for code X.
    ''' </summary>
    Private Function HyulHMyungSetting(ByVal hyCode As String) As String
        If Trim(hyCode) = "" Then
            HyulHMyungSetting = ""
        Else
            HyulHMyungSetting = hyulNameSeek(hyCode) & "     |     " & hyCode
        End If
    End Function

    ''' <summary>
    ''' Only when Hanbang is True, the given row's 가감코드 cell becomes a code and name combo. It is
    ''' filled from every data row of "진료내역" whose 항 is "03", whose code is non-blank, and whose
    ''' upper-cased first 가감 letter equals Basis. Basis must therefore be a single upper-case letter
    ''' to match.
    ''' </summary>
    Private Sub seCodeComboAdd(ByVal Basis As String, ByVal Row As Integer)
        If Hanbang = True Then
            Dim TempBasisCode As GcComboBoxCellType = New GcComboBoxCellType()

            TempBasisCode.ListColumns.Add("코드")
            TempBasisCode.ListColumns.Add("명칭")
            TempBasisCode.ListColumns.Item(0).Width = 70
            TempBasisCode.ListColumns.Item(1).Width = 200

            TempBasisCode.DropDown.Width = 270
            TempBasisCode.DropDownMaxHeight = 600

            With PrescriptionSpread.Sheets("진료내역")
                Dim sCol = Function(colTag As String) .Columns(colTag).Index
                .Cells(Row, sCol("가감코드")).CellType = TempBasisCode
                ' GetLastNonEmptyRow gives -1 on an empty sheet, so the loop does not run and the
                ' combo stays empty.
                Dim maxRows = .GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                For i As Integer = 0 To maxRows
                    Dim code = Trim(.Cells(i, sCol("코드")).Value),
                    myung = Trim(.Cells(i, sCol("명칭")).Value),
                    iKB = UCase(Strings.Left(Trim(.Cells(i, sCol("가감")).Value), 1))

                    If Trim(.Cells(i, sCol("항")).Value) = "03" And iKB = Basis And code <> "" Then
                        TempBasisCode.Items.Add(New ListItemInfo(code, myung))
                    End If
                Next
            End With
        End If
    End Sub

    ''' <summary>
    ''' Item texts start with the letters used by BasisMyungSetting, and seCodeComboAdd reads that
    ''' first letter. "  적용안함" trims to a Korean first letter, which never equals B, H, A or S.
    ''' </summary>
    Private Sub BasisSet(ByVal Row As Integer)
        Dim TempComboBoxA As GcComboBoxCellType = New GcComboBoxCellType()
        ' 콤보 추가
        TempComboBoxA.ListColumns.Add("Basis")
        TempComboBoxA.ListColumns.Item(0).Width = 140

        TempComboBoxA.DropDown.Width = 140
        TempComboBoxA.DropDownMaxHeight = 600

        With PrescriptionSpread.Sheets("진료내역")
            .Cells(Row, .Columns("가감").Index).CellType = TempComboBoxA
            TempComboBoxA.Items.Add("  적용안함")
            TempComboBoxA.Items.Add("B 기준처방")
            TempComboBoxA.Items.Add("H 임의처방,단미제")
            TempComboBoxA.Items.Add("A 가미제")
            TempComboBoxA.Items.Add("S 감미제")
        End With

    End Sub

    ''' <summary>
    ''' The items after "0 적용안함" are the same texts ChimMyungSetting returns for "1" to "3".
    ''' </summary>
    Private Sub ChimsulSet(ByVal Row As Integer)
        Dim TempComboBoxA As GcComboBoxCellType = New GcComboBoxCellType()

        TempComboBoxA.ListColumns.Add("침술")
        TempComboBoxA.ListColumns.Item(0).Width = 200

        TempComboBoxA.DropDown.Width = 200
        TempComboBoxA.DropDownMaxHeight = 600

        With PrescriptionSpread.Sheets("진료내역")
            .Cells(Row, .Columns("침술").Index).CellType = TempComboBoxA
            TempComboBoxA.Items.Add("0 적용안함")
            TempComboBoxA.Items.Add("1 자락술,도침술,산침술(산자법)")
            TempComboBoxA.Items.Add("2 사암침법,오행침법,체질침법")
            TempComboBoxA.Items.Add("3 화침,온침")
        End With
    End Sub

    ''' <summary>
    ''' Loads acupoints for ysCode with yh_gubun 'A', sorted by name. When no row is found, the cell
    ''' keeps whatever cell type it had. Otherwise the combo displays the name (sub-item 1) and
    ''' stores the code (sub-item 0) as the cell value.
    ''' </summary>
    Private Sub HyulSet(ByVal ysCode As String, ByVal Row As Integer, ByVal Col As Integer)
        Dim myTb As DataTable
        Dim SQL As String
        SQL = " SELECT yh_hcode, yh_hmyung FROM hyh "
        SQL = SQL & " WHERE yh_code = '" & EscapeSqlValue(ysCode) & "' "
        SQL = SQL & " AND yh_gubun = 'A' "
        SQL = SQL & " ORDER BY yh_hmyung ASC "
        myTb = My_SELECT(DbConnection, SQL, WSREC.DBDir)
        If myTb.Rows.Count = 0 Then
            myTb = Nothing
        Else
            Dim tHyulCode As GcComboBoxCellType = New GcComboBoxCellType()
            tHyulCode.ListColumns.Add("코드")
            tHyulCode.ListColumns.Add("명칭")
            tHyulCode.ListColumns.Item(0).Width = 70
            tHyulCode.ListColumns.Item(1).Width = 200

            tHyulCode.DropDown.Width = 270
            tHyulCode.DropDownMaxHeight = 600
            tHyulCode.TextSubItemIndex = 1
            tHyulCode.ValueSubItemIndex = 0

            Dim tSheet = PrescriptionSpread.Sheets("진료내역")
            tSheet.Cells(Row, Col).CellType = tHyulCode
            For Each dr As DataRow In myTb.Rows
                tHyulCode.Items.Add(New ListItemInfo(Trim(dr("yh_hcode") & ""), Trim(dr("yh_hmyung") & "")))
            Next

            myTb = Nothing
        End If
    End Sub

    Private Sub sprCb_Leave(sender As Object, e As EventArgs) Handles PrescriptionSpread.Leave
        LeaveRowEvent(PrescriptionSpread, PrescriptionSpread.ActiveSheet.SheetName)
    End Sub

    ''' <summary>
    ''' Drag-and-drop blocks are handed to SpreadDragDrop only while "진료내역" is active, and the first
    ''' sheet is always passed.
    ''' </summary>
    Private Sub sprCb_DragDropBlock(sender As Object, e As DragDropBlockEventArgs) Handles PrescriptionSpread.DragDropBlock
        If PrescriptionSpread.ActiveSheet.SheetName = "진료내역" Then
            SpreadDragDrop(PrescriptionSpread.Sheets(0), e)
        End If
    End Sub
#End Region

#Region "사업자관련 구문"
    ''' <summary>
    ''' When i is 0, the site index comes from JuSaup. When i is nonzero and equals JuSaup, the
    ''' function returns False so that site is not taken twice. Saup is two-digit, e.g. i = 3 gives
    ''' "03". The early returns leave the outputs cleared, but a blank DBName returns False with
    ''' Saup and Hanbang already filled.
    ''' </summary>
    Private Function SaupSetting(ByVal i As Integer, ByVal JuSaup As String, ByRef Saup As String, ByRef DBName As String, ByRef Hanbang As Boolean) As Boolean
        Saup = ""
        DBName = ""
        Hanbang = False
        If _saupRecords Is Nothing Then
            Return False
        End If
        If i = 0 Then
            Saup = Format(Val(JuSaup), "00")
            DBName = _saupRecords(Val(JuSaup)).DBName
            Hanbang = _saupRecords(Val(JuSaup)).Hanbang
        Else
            If i = Val(JuSaup) Then
                Return False
            End If
            Saup = Format(i, "00")
            DBName = _saupRecords(i).DBName
            Hanbang = _saupRecords(i).Hanbang
        End If
        If Trim(DBName) = "" Then
            Return False
        Else
            Return True
        End If
    End Function
#End Region

#Region "일자 및 탭관리"
    ''' <summary>
    ''' Ymd is read as an eight-digit yyyyMMdd number and masked into dashed form. An invalid value
    ''' falls back to today. The end date is either the month's last day or start plus SearchDays
    ''' minus 1, so SearchDays 7 gives a seven-day inclusive range.
    ''' </summary>
    Private Sub NewBsYmdSetting()
        Dim NewDateSting As String = Format(Val(CurrentRecord.Ymd), "0000-00-00")

        If IsDate(NewDateSting) Then
            dtiSymd.Value = CDate(Format(Val(CurrentRecord.Ymd), "0000-00-00"))
        Else
            dtiSymd.Value = Date.Now
        End If
        If SettingsBool.신병동_전체내역월말조회 = True Then
            With dtiSymd.Value
                EndDateInput.Value = New Date(.Year, .Month, DateTime.DaysInMonth(.Year, .Month))
            End With
        Else
            EndDateInput.Value = dtiSymd.Value.AddDays(PubSetting.SearchDays - 1)
        End If
    End Sub

    ''' <summary>
    ''' Row is advanced before writing, so the caller's counter ends on the header row. The sheet
    ''' grows by 100 rows when Row reaches RowCount, and the header spans every column.
    ''' </summary>
    Private Sub NewBsHeaderSetting(ByRef Row As Integer, ByVal Text As String)
        Dim sh = PrescriptionSpread.Sheets("전체내역")
        Row += 1
        If sh.RowCount <= Row Then sh.RowCount += 100
        With sh
            .Rows(Row).Height = 25
            .Cells(Row, 0).Value = Text
            .Cells(Row, 0).Font = New Font("돋움", 12, FontStyle.Bold)
            .Cells(Row, 0).ForeColor = Color.White
            .Cells(Row, 0).BackColor = Color.FromArgb(119, 136, 153)
            .AddSpanCell(Row, 0, 1, .ColumnCount)
        End With
    End Sub
#End Region

#Region "기타 모듈들을 옮기기 전 사용되던 모듈"
    ''' <summary>
    ''' Queries hkt when Hanbang is set and kt otherwise, with "00" appended to the code. Returns
    ''' the first row's kt_myung, or "" when nothing matches.
    ''' </summary>
    Private Function GethCodeName(ByVal hCode As String, Optional ByVal Hanbang As Boolean = False) As String
        Dim myTb As DataTable
        Dim SQL As String
        GethCodeName = ""
        SQL = " SELECT kt_myung FROM " & IIf(Hanbang = True, "hkt", "kt")
        SQL = SQL & " WHERE kt_code = '" & EscapeSqlValue(hCode) & "00'"

        myTb = My_SELECT(DbConnection, SQL, WSREC.DBDir)

        If myTb.Rows.Count > 0 Then
            GethCodeName = Trim(myTb.Rows(0).Item("kt_myung") & "")
        End If

        myTb.Dispose()
        myTb = Nothing
    End Function

    ''' <summary>
    ''' When WeekChurbang starts with Y (case-insensitive), Setup103 gives the span, clamped so that
    ''' above 31 becomes 31 and zero or less becomes 7. The result is Dt plus span minus 1, so a
    ''' span of 10 returns Dt plus 9 days. Otherwise Dt itself is returned as yyyyMMdd.
    ''' </summary>
    Private Function endDateSeek(ByVal Dt As Date) As String
        Dim JeDay As Integer
        If UCase(Mid(WSREC.WeekChurbang, 1, 1)) = "Y" Then
            JeDay = CInt(Val(WSREC.Setup103))
            If JeDay > 31 Then JeDay = 31
            If JeDay <= 0 Then JeDay = 7
            endDateSeek = Format(Dt.AddDays(JeDay - 1), "yyyyMMdd")
        Else
            endDateSeek = Format(Dt, "yyyyMMdd")
        End If

    End Function

    ''' <summary>
    ''' Doubles backslashes and single quotes so the value stays inside its quoted literal. Every
    ''' caller-supplied string in this file's SQL passes through here.
    ''' </summary>
    Private Shared Function EscapeSqlValue(ByVal value As String) As String
        Return Replace(Replace(value, "\", "\\"), "'", "''")
    End Function
#End Region

    Private Sub 처방가루약설정제외_Click(sender As Object, e As EventArgs) Handles 처방가루약설정제외.Click, 처방가루약설정제외취소.Click
        ' The sender decides the value: the 처방가루약설정제외 item sets 가루X True and the cancel item sets
        ' it False. Selected block rows are changed when a block exists, otherwise only the active
        ' row, and rows with a blank 코드 are skipped.
        Dim powderX As Boolean = IIf(sender.Name = 처방가루약설정제외.Name, True, False)
        With PrescriptionSpread.Sheets("진료내역")
            Dim setPowderX = Sub(row As Integer) .Cells(row, .Columns("가루X").Index).Value = powderX
            If IsBlockedSpread(PrescriptionSpread, 0) Then
                Dim blockedRows = Get_BlockedRowList(PrescriptionSpread.Sheets("진료내역"))
                For i As Integer = 0 To blockedRows.Count - 1
                    Dim r = blockedRows(i)
                    If Trim(.Cells(r, .Columns("코드").Index).Value) <> "" Then setPowderX(r)
                Next
            Else
                If Trim(.Cells(.ActiveRowIndex, .Columns("코드").Index).Value) <> "" Then _
                        setPowderX(.ActiveRowIndex)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Compares the active sheet's rows with the same visit's orders from the previous day. It
    ''' applies only to "진료내역" or "전체내역", and not when Saup or Chart is blank or Weibgu is "2".
    ''' </summary>
    Private Sub 처방전일오더변경확인_Click(sender As Object, e As EventArgs) Handles 처방전일오더변경확인.Click
        Dim sp = PrescriptionSpread.ActiveSheet
        Dim JY As List(Of clsCalculateStructure.jyRecord) = Nothing
        Dim 몇행 As List(Of Integer) = Nothing
        If sp.SheetName <> "진료내역" And sp.SheetName <> "전체내역" Then Exit Sub
        If CurrentRecord.Saup = "" Or CurrentRecord.Chart = "" Or CurrentRecord.Weibgu = "2" Then Exit Sub
        Dim jrYmd As String = sFormat(CurrentRecord.Ymd, "0000-00-00")
        If Not IsDate(jrYmd) Then Exit Sub

        Dim saupDbName = DBNAME & CurrentRecord.Saup
        ' ly is the day before the record date, so on the first of a month the previous month's jr
        ' and jy tables are queried.
        Dim ly As String = Format(CDate(jrYmd).AddDays(-1), "yyyyMMdd")
        Dim LastR = sp.GetLastNonEmptyRow(NonEmptyItemFlag.Data)
        ' Old highlights are cleared before any later exit, so a sheet with no previous-day data
        ' ends up with no pink cells.
        sp.Cells(0, sp.Columns("일투").Index, LastR, sp.Columns("일투").Index).BackColor = Color.Empty
        sp.Cells(0, sp.Columns("D").Index, LastR, sp.Columns("D").Index).BackColor = Color.Empty
        sp.Cells(0, sp.Columns("총").Index, LastR, sp.Columns("총").Index).BackColor = Color.Empty

        ' Monthly table names take the yyyyMM prefix of ly. When either table is missing, the
        ' comparison stops with highlights already cleared.
        Dim strjr As String = "jr" + Strings.Left(ly, 6)
        If Not TableManagement.Instance.Exists(saupDbName, strjr) Then Exit Sub

        Dim strjy As String = "jy" + Strings.Left(ly, 6)
        If Not TableManagement.Instance.Exists(saupDbName, strjy) Then Exit Sub

        Dim JrSql As String
        JrSql = " SELECT jy_yscode, jy_ilto, jy_haesu, jy_yongbup, jy_orderday, jy_ordernumber FROM " + strjr
        JrSql = JrSql + " INNER JOIN " + strjy
        JrSql = JrSql + " ON jr_auto = jy_jrauto "
        JrSql = JrSql + " WHERE jr_saup = '" & EscapeSqlValue(CurrentRecord.Saup) & "' "
        JrSql = JrSql + " AND jr_chart = '" & EscapeSqlValue(CurrentRecord.Chart) & "' "
        JrSql = JrSql + " AND jr_weibgu = '" & EscapeSqlValue(CurrentRecord.Weibgu) & "' "
        JrSql = JrSql + " AND jr_yuhyung = '" & EscapeSqlValue(CurrentRecord.Yuhyung) & "' "
        JrSql = JrSql + " AND jr_jinchal = '" & EscapeSqlValue(CurrentRecord.Jinchal) & "' "
        JrSql = JrSql + " AND jr_ymd = '" & ly & "' "
        Dim dt = My_SELECT(DbConnection, JrSql, saupDbName)
        If dt.Rows.Count = 0 Then
            dt.Dispose()
            Exit Sub
        End If
        JY = New List(Of clsCalculateStructure.jyRecord)
        For Each r As DataRow In dt.Rows
            Dim A As New clsCalculateStructure.jyRecord
            A.ysCode = Trim(r("jy_yscode") & "")
            A.Ilto = r("jy_ilto")
            A.Haesu = r("jy_haesu")
            A.Yongbup = Trim(r("jy_yongbup") & "")
            A.OrderDay = Trim(r("jy_orderday") & "")
            A.orderNumber = Trim(r("jy_ordernumber") & "")
            JY.Add(A)
        Next

        몇행 = New List(Of Integer)

        ' In the first pass, a coded row whose code matches a previous order is recorded, and its
        ' 일투 or D cell is pinked when it differs. Only the first matching previous order is
        ' compared. In the second pass, an unmatched coded row gets its 총 cell pinked.
        Dim markRow = Sub(row As Integer, firstPass As Boolean)
                          Dim code As String = Trim(sp.Cells(row, sp.Columns("코드").Index).Value)
                          If code = "" Then Exit Sub
                          If Not firstPass Then
                              sp.Cells(row, sp.Columns("총").Index).BackColor = Color.LightPink
                              Exit Sub
                          End If
                          For Each prev As clsCalculateStructure.jyRecord In JY
                              If prev.ysCode = code Then
                                  몇행.Add(row)
                                  If Val(sp.Cells(row, sp.Columns("일투").Index).Value) <> prev.Ilto Then sp.Cells(row, sp.Columns("일투").Index).BackColor = Color.LightPink
                                  If Val(sp.Cells(row, sp.Columns("D").Index).Value) <> prev.Haesu Then sp.Cells(row, sp.Columns("D").Index).BackColor = Color.LightPink
                                  Exit For
                              End If
                          Next
                      End Sub

        For iR As Integer = 0 To LastR
            markRow(iR, True)
        Next
        ' This runs after the whole first pass has filled 몇행, so only rows with no previous-day
        ' match are marked as new.
        For iR As Integer = 0 To LastR
            If Not 몇행.Contains(iR) Then
                markRow(iR, False)
            End If
        Next
    End Sub

End Class
