Imports pelnodexVarSetup.clsVarSetup
Imports pelnodexCalculateStructure
Imports pelnodexModCommon.modCommon
Imports pelnodexModComSpread.modComSpread
Public Class frmReadingList
    ''' <summary>
    ''' Load reads HanBang, Schedule, PJINCHAL and Weibgu from this field through late binding, so
    ''' it must hold an object that exposes those members before the form loads.
    ''' </summary>
    Public Public_Main As New Object
    ''' <summary>
    ''' The doctor lookup reads ID from this record, and the double-click handler reads Bu and
    ''' Jinchal from it.
    ''' </summary>
    Public mUsrR As New userRecord

    ''' <summary>
    ''' Load fills the business and doctor combos for the scheduled date, applies the caller's
    ''' preset doctor, visit type and date, then calls ListLoad last so the first list matches those
    ''' filters.
    ''' </summary>
    Private Sub frmReadingList_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Call MCombox_Saup(com_Saup, lab_Saup, Public_Main.HanBang) ' 2021-01-12

        Call MCombox_Doctor(com_Jinchal, Format(Public_Main.Schedule, "yyyyMMdd"), False, False, True)

        ' A preset doctor code is selected in the combo and the combo is shaded gray. With no
        ' preset, the first entry is selected.
        If Public_Main.PJINCHAL <> "" Then
            Me.com_Jinchal.SelectedValue = Public_Main.PJINCHAL
            Me.com_Jinchal.BackColor = Color.Gray
        Else
            Me.com_Jinchal.SelectedIndex = 0
        End If

        ' Weibgu "1" selects the inpatient option and "2" the outpatient option. Any other value
        ' selects all. ListLoad turns these options back into the same codes, with "0" for all.
        If (Public_Main.Weibgu = "1") Then
            Me.optIb.Checked = True
        ElseIf (Public_Main.Weibgu = "2") Then
            Me.optWe.Checked = True
        Else
            Me.optAll.Checked = True
        End If

        Me.dtp_Symd.Value = CDate(Public_Main.Schedule)


        SpreadSetCursor(Me)

        '파란색 생성을 위해 세팅 한후 3번째로 와야 함....
        Me.sprList.Sheets(0).Columns(12, 14).Visible = False
        Call ListLoad()
    End Sub

    ''' <summary>
    ''' Rebuilds the doctor combo with doctors valid on the picker's date. A doctor counts when
    ''' their doctor_ymd is on or before the date and doctor_jungji is either blank or on or after
    ''' the date.
    ''' </summary>
    Sub JinchalLoad()
        Dim myTable As New DataTable
        Dim mySql As String
        Dim myYmd As String = ""

        ' The comparisons with doctor_ymd only work if the picker text is dash-separated
        ' year-month-day, so that removing the dashes leaves yyyyMMdd.
        myYmd = Replace(Me.dtp_Symd.Text, "-", "")

        ' 콤보로 list 데이타 취득하여 콤보에 보여준다
        Call Me.com_Jinchal.Items.Clear()

        mySql = ""
        mySql += vbLf + "SELECT doctor_code, doctor_myung, doctor_jungji"
        mySql += vbLf + "FROM doctor "
        mySql += vbLf + "WHERE (( doctor_jungji = '' AND doctor_ymd <= '" & myYmd & "' ) "
        mySql += vbLf + "    OR ( doctor_jungji <> '' AND doctor_ymd <= '" & myYmd & "' AND doctor_jungji >= '" & myYmd & "' )) "

        ' The list is narrowed to the preset doctor only when both the user ID and PJINCHAL are
        ' non-blank. Otherwise the empty branch adds no filter.
        If (Trim(mUsrR.ID) = "" Or Trim(Public_Main.PJINCHAL) = "") Then
        Else
            mySql += vbLf + "  AND doctor_code = '" & Public_Main.PJINCHAL & "' "
        End If

        ' doctor_kwamok is compared as a string, so this works for two-character codes.
        mySql += vbLf + "  AND doctor_kwamok < '80' "
        ' Rows are ordered by doctor_code and then by doctor_ymd descending, so the first row for
        ' each code has its latest doctor_ymd. The ContainsKey check below keeps only that row's
        ' name.
        mySql += vbLf + "ORDER BY doctor_code ASC, doctor_ymd DESC "

        myTable = My_SELECT(DbConnection, mySql, WSREC.DBDir)

        If (myTable.Rows.Count > 0) Then
            Dim comboSource As Dictionary(Of String, String) = New Dictionary(Of String, String)()
            ' The "00" entry is offered only when no doctor is preset. ListLoad treats "00" as no
            ' doctor filter.
            If (Public_Main.PJINCHAL = "") Then
                comboSource.Add("00", "00 전체") ' 2022-02-16
            End If
            For Each myRow As DataRow In myTable.Rows
                If Not comboSource.ContainsKey(CStr(myRow.Item("doctor_code"))) Then
                    comboSource.Add(myRow.Item("doctor_code"), myRow.Item("doctor_code") & " " & myRow.Item("doctor_myung"))
                End If
            Next
            ' A BindingSource over the dictionary exposes KeyValuePair items, which is why Key and
            ' Value are used as the value and display members. If the query returns no rows, the
            ' combo stays empty after the earlier Clear.
            Me.com_Jinchal.DataSource = New BindingSource(comboSource, Nothing)
            Me.com_Jinchal.DisplayMember = "Value"
            Me.com_Jinchal.ValueMember = "Key"
            Me.com_Jinchal.SelectedIndex = 0      ' 팝업콤보의 인덱스를 첫번째로 지정 
        End If

        myTable = Nothing

    End Sub


    ''' <summary>
    ''' Lists patients seen on the picked date who have qualifying orders. For each row it checks
    ''' the reading-report status and fills the grid, with a check mark and blue text where a report
    ''' exists.
    ''' </summary>
    Private Sub ListLoad()
        Dim myTable As New DataTable
        Dim mySql As String

        Dim mSaup As String = ""
        Dim mWeibgu As String = ""
        Dim mYmd As String = ""
        Dim mJrTable As String = ""
        Dim myJyTable As String = ""
        Dim mJinchal As String = ""

        ' The grid is emptied first, so an invalid business code or an empty result leaves no
        ' stale rows.
        Me.sprList.Sheets(0).RowCount = 0

        ' The first two characters of the business combo text are the business code. The code also
        ' picks the visit database at the My_SELECT call, so non-numeric text aborts the load.
        mSaup = Mid(Me.com_Saup.Text, 1, 2)
        If Not IsNumeric(mSaup) Then
            Call Msg("사업자를 확인하세요.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        ' SelectedValue is Nothing when the combo has no bound items, and the load then falls back
        ' to "00", meaning all doctors.
        mJinchal = IIf(Me.com_Jinchal.SelectedValue IsNot Nothing, Me.com_Jinchal.SelectedValue, "00")

        mWeibgu = "0"
        If Me.optIb.Checked Then
            mWeibgu = "1"
        ElseIf Me.optWe.Checked Then
            mWeibgu = "2"
        End If


        mYmd = Format(Me.dtp_Symd.Value, "yyyyMMdd")
        ' Visit and order tables are split by month. A date in month YYYYMM reads tables jrYYYYMM
        ' and jyYYYYMM.
        mJrTable = "jr" + Mid(mYmd, 1, 6)
        myJyTable = "jy" + Mid(mYmd, 1, 6)

        mySql = ""
        ' DISTINCT is needed because the jy join yields one row per qualifying order. It collapses
        ' these into one row per visit.
        mySql += vbLf + "SELECT DISTINCT jr_saup, jr_weibgu, jr_chart, jr_yuhyung, jr_jinchal, jr_suname, jr_sex, jr_age, wj_birthday"
        mySql += vbLf + "     , (CASE WHEN jr_weibgu = '1' THEN '입원' ELSE '외래' END) AS Weibgu"
        mySql += vbLf + "     , (CASE WHEN jr_yuhyung = '04' THEN '보험'"
        mySql += vbLf + "             WHEN jr_yuhyung = '05' THEN '의급'"
        mySql += vbLf + "             WHEN jr_yuhyung = '06' THEN '일반'"
        mySql += vbLf + "             WHEN jr_yuhyung = '07' THEN '자보'"
        mySql += vbLf + "             WHEN jr_yuhyung = '08' THEN '산재'"
        mySql += vbLf + "             WHEN jr_yuhyung = '09' THEN '100%' END) as Yuhyung"
        mySql += vbLf + vbTab + vbTab + " ,IFNULL((SELECT  it_bscode FROM " & WSREC.DBDir & ".IT WHERE it_ibymd <=  '" & mYmd & "' " ' 2016-05-06 추가 환자의 병실 출력
        ' The room comes from an IT record with it_ibymd on or before the date that is either not
        ' it_gubun '2' or has it_teymd on or after the date. LIMIT 1 without ORDER BY takes any
        ' one match, and IFNULL gives '' when none exists.
        mySql += vbLf + StrDup(7, vbTab) + "AND (it_gubun <> '2' OR (it_gubun= '2' AND it_teymd >= '" & mYmd & "') ) AND it_chart = jr_chart LIMIT 1), '') as it_bscode"
        mySql += vbLf + "     , IFNULL(doctor_myung, '') AS doctor_myung  "
        mySql += vbLf + "FROM " & mJrTable & ""
        mySql += vbLf + "     LEFT OUTER JOIN " & myJyTable & " ON jr_auto = jy_jrauto AND jr_saup = jy_saup AND jr_weibgu = jy_weibgu AND jr_chart = jy_chart "
        mySql += vbLf + StrDup(12, vbTab) + "AND jr_jinchal = jy_jinchal ANd jr_ymd = jy_ymd "
        mySql += vbLf + vbTab + vbTab + "LEFT OUTER JOIN " & WSREC.DBDir & ".ys ON ys_code = jy_yscode "
        ' This applies the same validity window for doctors as JinchalLoad, so the doctor name is
        ' blank when the visit's doctor is not valid on that date.
        mySql += vbLf + "     LEFT OUTER JOIN " & WSREC.DBDir & ".doctor ON jr_jinchal = doctor_code AND ((doctor_jungji = '' AND doctor_ymd <= '" & mYmd & "' )"
        mySql += vbLf + "                                                                 OR (doctor_jungji <> '' AND doctor_ymd <= '" & mYmd & "' AND doctor_jungji >= '" & mYmd & "'))"
        mySql += vbLf + vbTab + vbTab + "LEFT OUTER JOIN " & WSREC.DBDir & ".wj ON jr_chart = wj_chart "
        mySql += vbLf + "WHERE jr_ymd= '" & mYmd & "' "
        ' Because the WHERE clause tests jy and ys columns, visits without a matching order and ys
        ' entry drop out despite the LEFT OUTER JOINs.
        mySql += vbLf + "  AND ( jy_bcode = '05' or jy_hcode = '10' OR jy_hcode = '11' OR jy_hcode = '12' ) "

        mySql += vbLf + "  AND jy_dpgubun = '' "
        mySql += vbLf + "  AND ys_yakgu = '1' "

        If (Trim(mWeibgu) <> "0") Then
            mySql += vbLf + "  AND jr_weibgu = '" & mWeibgu & "' "
        End If

        If (Trim(mJinchal) <> "00") Then
            mySql += vbLf + "  AND jy_jinchal = '" & mJinchal & "' "
        End If

        ' Rows with a dc flag of '1' are excluded, as they also are in readingExist and gdExist.
        mySql += vbLf + "  AND jy_dc <> '1' "


        mySql += vbLf + "ORDER BY jy_chart ASC, jy_weibgu ASC, jy_jinchal ASC "

        ' The visit database name is JinryoDir followed by the two-digit business code.
        myTable = My_SELECT(DbConnection, mySql, WSREC.JinryoDir & mSaup)

        If (myTable.Rows.Count > 0) Then
            Dim intI As Integer = 0

            With sprList.Sheets(0)
                .RowCount = myTable.Rows.Count

                For Each myRow As DataRow In myTable.Rows

                    Dim readingExistsYN As String = ""
                    ' Each row costs up to two more queries here, one to breport and one to gd09.
                    readingExistsYN = readingExist(myRow.Item("jr_saup"), myRow.Item("jr_weibgu"), myRow.Item("jr_chart"), myRow.Item("jr_yuhyung"), myRow.Item("jr_jinchal"), mYmd)


                    Dim chk As New FarPoint.Win.Spread.CellType.CheckBoxCellType
                    chk.Picture.False = My.Resources.Green_Unchecked
                    chk.Picture.True = My.Resources.Green_checked


                    .Cells(intI, .Columns("C").Index).CellType = chk
                    ' This is a string comparison. "0" and "" are false, while "1", "2" or "10"
                    ' are true. Because readingExist returns at least "1" whenever a report
                    ' exists, the box is checked for every row with a report.
                    If (Trim(readingExistsYN) >= "1") Then
                        .Cells(intI, .Columns("C").Index).Value = True
                    Else
                        .Cells(intI, .Columns("C").Index).Value = False
                    End If

                    .Cells(intI, .Columns("차트번호").Index).Text = CStr(myRow.Item("jr_chart"))
                    .Cells(intI, .Columns("유형").Index).Text = CStr(myRow.Item("Yuhyung"))
                    .Cells(intI, .Columns("수진자명").Index).Text = CStr(myRow.Item("jr_suname"))
                    .Cells(intI, .Columns("생년월일").Index).Text = Dtrim(CStr(myRow.Item("wj_birthday")))
                    .Cells(intI, .Columns("성별").Index).Text = CStr(myRow.Item("jr_sex"))
                    .Cells(intI, .Columns("나이").Index).Text = CStr(myRow.Item("jr_age"))
                    .Cells(intI, .Columns("외/입").Index).Text = CStr(myRow.Item("Weibgu"))
                    ' The room is shown only for inpatient rows.
                    If (myRow.Item("jr_weibgu") = "1") Then
                        .Cells(intI, .Columns("병실").Index).Text = Bstrim(Trim(CStr(myRow.Item("it_bscode") & "")), 1)
                    End If

                    .Cells(intI, .Columns("진료실").Index).Text = CStr(myRow.Item("doctor_myung"))
                    .Cells(intI, .Columns("사업").Index).Text = CStr(myRow.Item("jr_saup"))
                    ' The double-click handler strips dashes from this cell to rebuild the
                    ' yyyyMMdd date for the reading form.
                    .Cells(intI, .Columns("진료일자").Index).Text = Dtrim(mYmd)

                    ' These columns keep the raw codes behind the labelled columns, and the
                    ' double-click handler passes them to the reading form.
                    .Cells(intI, .Columns("jrweibgu").Index).Text = CStr(myRow.Item("jr_weibgu"))
                    .Cells(intI, .Columns("jryuhyung").Index).Text = CStr(myRow.Item("jr_yuhyung"))
                    .Cells(intI, .Columns("jrjinchal").Index).Text = CStr(myRow.Item("jr_jinchal"))

                    If (Trim(readingExistsYN) >= "1") Then
                        .Rows(intI).ForeColor = Color.Blue
                    End If

                    intI = intI + 1

                Next

            End With

        End If
        myTable = Nothing

    End Sub


    ''' <summary>
    ''' Returns "0" when no non-cancelled breport row matches the six keys. Otherwise it returns
    ''' gdExist's gd_okchk for the first row's bre_gdauto, raised to "1" when lower. For example, ""
    ''' or "0" becomes "1", and "2" stays "2".
    ''' </summary>
    Private Function readingExist(Saup As String, Weibgu As String, Chart As String, Yuhyung As String, Jinchal As String, Ymd As String) As String
        readingExist = ""

        Dim myTable As New DataTable

        Dim gdAuto As Double = 0
        Dim gdAuto2 As String = ""

        Dim mySql As String = ""
        mySql = ""

        mySql += vbLf + "SELECT bre_gdauto, bre_num, bre_result "
        mySql += vbLf + "FROM breport "
        mySql += vbLf + "WHERE bre_saup = '" & Saup & "' "
        mySql += vbLf + "  AND bre_weibgu = '" & Weibgu & "' "
        mySql += vbLf + "  AND bre_chart = '" & Chart & "' "
        mySql += vbLf + "  AND bre_yuhyung = '" & Yuhyung & "' "
        mySql += vbLf + "  AND bre_jinchal = '" & Jinchal & "' "
        mySql += vbLf + "  AND bre_ymd = '" & Ymd & "' "
        mySql += vbLf + "  AND bre_dc <> '1' "

        myTable = My_SELECT(DbConnection, mySql, WSREC.DBDir)

        If (myTable.Rows.Count = 0) Then
            readingExist = "0"
        Else
            gdAuto = myTable.Rows(0).Item("bre_gdauto")
            gdAuto2 = gdExist(gdAuto)
            ' Raising the value guarantees ListLoad's >= "1" test marks any existing report, even
            ' one with no gd09 row.
            If (Trim(gdAuto2) < "1") Then gdAuto2 = "1"
            readingExist = gdAuto2
        End If

        myTable = Nothing
    End Function


    ''' <summary>
    ''' Returns the trimmed gd_okchk of the first non-cancelled gd09 row with this gd_auto, or "0"
    ''' if there is none. Appending "" turns a DBNull into an empty string.
    ''' </summary>
    Private Function gdExist(gdAuto As Double) As String

        Dim myTable As New DataTable
        Dim mySql As String = ""

        mySql = ""
        mySql += vbLf + "SELECT gd_okchk "
        mySql += vbLf + "FROM gd09 "
        mySql += vbLf + "WHERE gd_auto = " & gdAuto & " "
        mySql += vbLf + "  AND gd_dc <> '1' "


        myTable = My_SELECT(DbConnection, mySql, WSREC.DBDir)

        If (myTable.Rows.Count = 0) Then
            gdExist = "0"
        Else
            gdExist = Trim(myTable.Rows(0).Item("gd_okchk") & "")
        End If

        myTable = Nothing

    End Function


    Private Sub cmdPrint_Click(sender As Object, e As EventArgs) Handles cmdPrint.Click

        ' Printing is skipped when the sheet has no data rows.
        If sprList.Sheets(0).GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data) < 0 Then Exit Sub
        Dim mYmd As String = ""
        Dim myHead As String = ""
        Dim myFoot As String = ""
        Dim mTitle As String = ""

        ' The printed date is today's date, not the list date.
        mYmd = Format(Date.Today, "yyyy-MM-dd")
        mTitle = "방사선 판독 리스트"

        With Me.sprList.Sheets(0)
            ' The header strings use Spread print codes: /l, /c and /r set alignment, /fn and /fz
            ' set font name and size, /p and /pc insert page number and count, and /n starts a new
            ' line.
            myHead = "/c/fn""맑은 고딕""/fz""18""/fb1/fs1/fu1/f1" & mTitle

            myFoot = Space(2) & "/l/fn""맑은 고딕""/fz""10""/fb1/fu0/fs2/f2 " & _
               "출력일자: " & mYmd & "/c/fn""맑은 고딕""/fz""10""/fb1/fu0/fs2/f2" & _
                     "/r/fn""맑은 고딕""/fz""10""/fb1/fu0/fs2/f2" & _
                     "/rPage: /p///pc/n"

            ' The title and the date/page line are both placed in the header, which is why
            ' HeaderHeight is raised to 70.
            .PrintInfo.Header = myHead & "/l/fz""15"" /n" & myFoot
            .PrintInfo.HeaderHeight = 70
            .PrintInfo.Orientation = FarPoint.Win.Spread.PrintOrientation.Landscape '가로출력 여부
            .PrintInfo.PrintType = FarPoint.Win.Spread.PrintType.All
            .PrintInfo.ShowRowHeader = FarPoint.Win.Spread.PrintHeader.Show
            .PrintInfo.ShowBorder = True
            .PrintInfo.ShowGrid = True '보조선 그리드
            .PrintInfo.ShowColor = False
            .PrintInfo.ShowShadows = False
            .PrintInfo.UseMax = True
            .PrintInfo.ZoomFactor = 1.1
            .PrintInfo.Margin.Left = 30
            .PrintInfo.Margin.Top = 40
            .PrintInfo.UseSmartPrint = True

            ' This prints to the printer chosen through cmdPrinter, if one was chosen.
            Me.sprList.PrintSheet(0)

        End With
    End Sub

    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click
        Call ListLoad()

    End Sub

    ''' <summary>
    ''' Fills frmReading's record from the clicked row, blanking the fields that are not shown. It
    ''' looks up doctor details, chooses the reading doctor, and opens the form only if readingLoad
    ''' succeeds. It then disposes the form and reloads the list so the status marks refresh.
    ''' </summary>
    Private Sub sprList_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprList.CellDoubleClick
        If sprList.Sheets(0).GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data) < 0 Then Exit Sub

        Dim fom As New frmReading

        With sprList.Sheets(0)

            fom.xrayR.Saup = .Cells(e.Row, .Columns("사업").Index).Value
            fom.xrayR.Weibgu = .Cells(e.Row, .Columns("jrweibgu").Index).Value
            fom.xrayR.Chart = .Cells(e.Row, .Columns("차트번호").Index).Value
            fom.xrayR.Yuhyung = .Cells(e.Row, .Columns("jryuhyung").Index).Value
            fom.xrayR.Jinchal = .Cells(e.Row, .Columns("jrjinchal").Index).Value
            fom.xrayR.Ymd = Replace(.Cells(e.Row, .Columns("진료일자").Index).Value, "-", "")
            fom.xrayR.Suname = .Cells(e.Row, .Columns("수진자명").Index).Value
            fom.xrayR.Sex = .Cells(e.Row, .Columns("성별").Index).Value
            fom.xrayR.Nai = .Cells(e.Row, .Columns("나이").Index).Value
            fom.xrayR.Birth = .Cells(e.Row, .Columns("생년월일").Index).Value
            fom.xrayR.Bscode = .Cells(e.Row, .Columns("병실").Index).Value
            fom.xrayR.Tel = ""
            fom.xrayR.Post = ""
            fom.xrayR.Juso = ""
            ' The same dash-stripped visit date is used for Ymd, Cymd and Rymd.
            fom.xrayR.Cymd = Replace(.Cells(e.Row, .Columns("진료일자").Index).Value, "-", "")
            fom.xrayR.Rymd = Replace(.Cells(e.Row, .Columns("진료일자").Index).Value, "-", "")
            fom.xrayR.RTime = ""
            fom.xrayR.YeonNO = ""
            fom.xrayR.Readings = ""
            fom.xrayR.DoctorName = ""
            fom.xrayR.Meonheo = ""
            fom.xrayR.Kwamok = ""
            fom.xrayR.KwamokMyung = ""
            fom.xrayR.hosName = ""
            fom.xrayR.hosTel = ""

            Call jinchalMyungSeek2(fom.xrayR.Jinchal, fom.xrayR.Ymd, fom.xrayR.DoctorName, "", fom.xrayR.Meonheo, fom.xrayR.Kwamok)

            ' A user whose Bu is "06" becomes the reading doctor with their own code. Otherwise
            ' the visit's doctor is used.
            If (mUsrR.Bu = "06") Then
                fom.xrayR.PandokJinchal = mUsrR.Jinchal
            Else
                fom.xrayR.PandokJinchal = fom.xrayR.Jinchal
            End If

            If (fom.readingLoad = True) Then
                fom.ShowDialog()
            End If

        End With

        fom.Dispose()

        Call ListLoad()

    End Sub

    Private Sub cmdPrinter_Click(sender As Object, e As EventArgs) Handles cmdPrinter.Click
        Dim pd As New PrintDialog
        ' The chosen printer is stored on the sheet's PrintInfo. Cancelling leaves the previous
        ' printer unchanged.
        If pd.ShowDialog() = DialogResult.OK Then
            Me.sprList.Sheets(0).PrintInfo.Printer = pd.PrinterSettings.PrinterName
        End If
        pd.Dispose()
    End Sub
End Class
