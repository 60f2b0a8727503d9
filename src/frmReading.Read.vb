' Loads and shows exam readings for the single visit whose keys are held in the shared xrayR
' record. XrayLoad reads the visit's order lines from a month-named jy table and keeps each line
' only if mcCheck (which calls buCodeCheck) or ysCheck passes. It asks ReadingCheck for any saved
' breport reading of each kept line and fills the sheet. InjukCheck copies patient details into
' xrayR, ReadingRead merges all of the visit's readings into xrayR, and ReadingDisplay copies
' xrayR onto the form. Every query depends on xrayR already holding Saup, Weibgu, Chart, Yuhyung,
' Jinchal and Ymd.
Imports cspModCommon

Partial Public Class frmReading
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Doubles backslashes and single quotes so the value can be placed inside a quoted SQL
    ''' literal. Nothing becomes an empty string.
    ''' </summary>
    Private Function SqlText(value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("\", "\\").Replace("'", "''")
    End Function

#Region "자료검색-판독/검사목록"
    Public Function XrayLoad() As Boolean
        sprReading.Sheets(0).RowCount = 0
        ' Ymd is read as yyyymmdd. Its first six characters give the table suffix and characters 7
        ' to 8 give jy_dd. Only lines with gu M or hcode 10, 11 or 12 are kept, and only when
        ' jy_dc is not '1'.
        Dim strSQL As String = String.Format("SELECT jy_auto, jy_jrauto, jy_yscode, jy_myung, jy_gu, jy_yongbup, jy_dup FROM jy{0}
                WHERE jy_saup = '{1}' 
                AND jy_weibgu = '{2}'
                AND jy_chart = '{3}'
                AND jy_yuhyung = '{4}'
                AND jy_jinchal = '{5}'
                AND jy_dd = '{6}'
                AND ( jy_gu = 'M' OR jy_hcode = '10' OR jy_hcode = '11' OR jy_hcode = '12' )
                AND jy_dc <> '1' ", Mid(xrayR.Ymd, 1, 6), SqlText(xrayR.Saup), SqlText(xrayR.Weibgu), SqlText(xrayR.Chart), SqlText(xrayR.Yuhyung), SqlText(xrayR.Jinchal), SqlText(Mid(xrayR.Ymd, 7, 2)))
        Dim dtReading As DataTable = My_SELECT(DbConnection, strSQL, WSREC.JinryoDir & xrayR.Saup)
        If dtReading.Rows.Count > 0 Then
            Dim fsData As FarPoint.Win.Spread.SheetView = sprReading.Sheets(0)

            ' vRow counts only the lines that pass the filters below, so sheet rows do not line up
            ' with DataTable rows.
            Dim vRow As Integer = -1
            For Each dr As DataRow In dtReading.Rows
                Dim fxr As XrayRecord
                fxr = New XrayRecord
                fxr.jyAuto = dr("jy_auto")
                fxr.jrAuto = dr("jy_jrauto")
                fxr.ysCode = Trim(dr("jy_yscode") & "")
                fxr.Myung = Trim(dr("jy_myung") & "")
                fxr.Gu = Trim(dr("jy_gu") & "")
                fxr.Yongbup = Trim(dr("jy_yongbup") & "")
                fxr.Dup = dr("jy_dup")
                ' This is set before the filters run, so after the loop xrayR.jrAuto holds the
                ' last queried row's value, even if that row was skipped.
                xrayR.jrAuto = fxr.jrAuto
                ' Gu M lines are validated through the mc and kt tables. All other lines are
                ' validated through the ys table.
                If UCase(fxr.Gu) = "M" Then
                    If mcCheck(fxr.ysCode) = False Then Continue For
                ElseIf ysCheck(fxr.ysCode) = False Then
                    Continue For
                End If
                vRow += 1
                ' The sheet grows in blocks of 100 rows, and the unused rows are trimmed after the
                ' loop.
                If vRow >= fsData.RowCount Then
                    fsData.RowCount += 100
                End If
                ' YeonNO is discarded here. With no breport row, Readings and rtf are cleared but
                ' Rymd and RTime keep whatever the new record holds.
                If ReadingCheck(fxr.jrAuto, fxr.jyAuto, fxr.ysCode, Nothing, fxr.Readings, fxr.rtf, fxr.breAuto, fxr.gdAuto, fxr.Rymd, fxr.RTime) Then
                    fxr.Chk = "1"
                    fsData.Cells(vRow, fsData.Columns("C").Index).Value = True
                End If
                ' Column 0's Tag carries the whole XrayRecord, so later code can recover jyAuto,
                ' breAuto and the other values for the row.
                fsData.Cells(vRow, 0).Tag = fxr
                fsData.Cells(vRow, fsData.Columns("검사코드").Index).Value = fxr.ysCode
                fsData.Cells(vRow, fsData.Columns("검사명칭").Index).Value = fxr.Myung
                fsData.Cells(vRow, fsData.Columns("용법").Index).Value = fxr.Yongbup
                fsData.Cells(vRow, fsData.Columns("Dup").Index).Value = fxr.Dup
                fsData.Cells(vRow, fsData.Columns("Readings").Index).Value = fxr.Readings
                fsData.Cells(vRow, fsData.Columns("rtf").Index).Value = fxr.rtf
                fsData.Cells(vRow, fsData.Columns("판독일자").Index).Value = fxr.Rymd
                fsData.Cells(vRow, fsData.Columns("판독시간").Index).Value = fxr.RTime
                If UCase(fxr.Gu) = "M" Then
                    fsData.Cells(vRow, 0, vRow, fsData.ColumnCount - 1).BackColor = Color.FromArgb(255, 224, 192)
                End If

                ' If several rows match the current name and code, the last one becomes the active
                ' row.
                If xrayR.Myung = fxr.Myung And xrayR.ysCode = fxr.ysCode Then
                    fsData.ActiveRowIndex = vRow
                End If
            Next
            ' If every line was filtered out, GetLastNonEmptyRow gives -1, so the row count
            ' becomes 0 and the function returns False.
            fsData.RowCount = fsData.GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data) + 1
            XrayLoad = fsData.RowCount > 0
            fsData = Nothing
            dtReading.Dispose()
        Else
            dtReading.Dispose()
            XrayLoad = False
        End If
    End Function

    ''' <summary>
    ''' An mc code with no mc row fails. Otherwise the result depends on its mc_hmcode through
    ''' buCodeCheck.
    ''' </summary>
    Private Function mcCheck(mcCode As String) As Boolean
        Dim dt As New DataTable
        Dim strSQL As String = ""
        strSQL &= vbLf & "SELECT mc_hmcode"
        strSQL &= vbLf & "FROM mc "
        strSQL &= vbLf & "WHERE mc_code = '" & SqlText(mcCode) & "' "
        dt = My_SELECT(DbConnection, strSQL, WSREC.DBDir)
        If dt.Rows.Count = 0 Then
            mcCheck = False
        Else
            mcCheck = buCodeCheck(dt.Rows(0)("mc_hmcode"))
        End If
        dt = Nothing
    End Function

    Private Function buCodeCheck(jCode As String) As Boolean
        Dim dt As New DataTable
        Dim strSQL As String = ""
        strSQL &= vbLf & "SELECT kt_kita"
        strSQL &= vbLf & "FROM kt "
        ' The kt key is "19" followed by the code, so hmcode "123" is looked up as "19123". Only a
        ' trimmed kt_kita of "05" passes.
        strSQL &= vbLf & "WHERE kt_code = '19" & SqlText(jCode) & "' "
        dt = My_SELECT(DbConnection, strSQL, WSREC.DBDir)
        If dt.Rows.Count = 0 Then
            buCodeCheck = False
        Else
            If Trim(Trim(dt.Rows(0)("kt_kita") & "")) = "05" Then
                buCodeCheck = True
            Else
                buCodeCheck = False
            End If
        End If
        dt = Nothing
    End Function

    Private Function ysCheck(ysCode As String) As Boolean
        Dim dt As New DataTable
        Dim strSQL As String = ""
        strSQL &= vbLf & "SELECT ys_yakgu"
        strSQL &= vbLf & "FROM ys "
        strSQL &= vbLf & "WHERE ys_code = '" & SqlText(ysCode) & "' "
        dt = My_SELECT(DbConnection, strSQL, WSREC.DBDir)
        If dt.Rows.Count = 0 Then
            ysCheck = False
        ElseIf Trim(dt.Rows(0)("ys_yakgu") & "") < "3" Then
            ysCheck = True
        Else
            ysCheck = False
        End If
        dt = Nothing
    End Function

    ''' <summary>
    ''' Finds the saved reading for one order line of the current visit and reads only the first
    ''' matching row. When there is no row, every output is reset except RYmd and RTime, which keep
    ''' the caller's values.
    ''' </summary>
    Private Function ReadingCheck(jrAuto As Double, jyAuto As Double, ysCode As String, ByRef YeonNO As String, ByRef Readings As String,
                                 ByRef RTF As String, ByRef breAuto As Double, ByRef gdAuto As Double, ByRef RYmd As String, ByRef RTime As String) As Boolean
        Dim dt As New DataTable
        Dim strSQL As String = ""
        strSQL &= vbLf & "SELECT bre_auto, bre_gdauto, bre_num, bre_result, bre_rtf, bre_etc2, bre_etc3"
        strSQL &= vbLf & "FROM breport "
        strSQL &= vbLf & "WHERE bre_jrauto = " & jrAuto & " "
        strSQL &= vbLf & "  AND bre_jyauto = " & jyAuto & " "
        strSQL &= vbLf & "  AND bre_saup = '" & SqlText(xrayR.Saup) & "' "
        strSQL &= vbLf & "  AND bre_weibgu = '" & SqlText(xrayR.Weibgu) & "' "
        strSQL &= vbLf & "  AND bre_chart = '" & SqlText(xrayR.Chart) & "' "
        strSQL &= vbLf & "  AND bre_yuhyung = '" & SqlText(xrayR.Yuhyung) & "' "
        strSQL &= vbLf & "  AND bre_jinchal = '" & SqlText(xrayR.Jinchal) & "' "
        strSQL &= vbLf & "  AND bre_ymd = '" & SqlText(xrayR.Ymd) & "' "
        strSQL &= vbLf & "  AND bre_yscode = '" & SqlText(ysCode) & "' "
        strSQL &= vbLf & "  AND bre_dc <> '1' "
        dt = My_SELECT(DbConnection, strSQL, WSREC.DBDir)
        If dt.Rows.Count = 0 Then
            ReadingCheck = False
            breAuto = 0
            gdAuto = 0
            YeonNO = ""
            Readings = ""
            RTF = ""

        Else
            ReadingCheck = True
            breAuto = dt.Rows(0)("bre_auto")
            gdAuto = dt.Rows(0)("bre_gdauto")
            YeonNO = Trim(dt.Rows(0)("bre_num") & "")
            Readings = Trim(dt.Rows(0)("bre_result") & "")
            RTF = Trim(dt.Rows(0)("bre_rtf") & "")
            RYmd = Trim(dt.Rows(0)("bre_etc2") & "")
            RTime = Trim(dt.Rows(0)("bre_etc3") & "")
        End If
        dt = Nothing
    End Function
#End Region


#Region "자료검색-환자 기본정보"
    ''' <summary>
    ''' A non-blank suname counts as a found patient. The age comes from AgeCalculate2 using the
    ''' visit date and the birthday.
    ''' </summary>
    Public Function InjukCheck() As Boolean
        Dim wjM As WjModel = WjData.GetModel(xrayR.Chart, "wj_suname, wj_birthday, wj_tel, wj_post, wj_bunji, wj_sex", Nothing, False)
        If wjM.suname <> "" Then
            xrayR.Suname = wjM.suname
            xrayR.Birth = wjM.birthday
            xrayR.Tel = wjM.tel
            xrayR.Post = wjM.post
            xrayR.Juso = wjM.bunji
            xrayR.Sex = wjM.sex
            xrayR.Nai = AgeCalculate2(xrayR.Ymd, xrayR.Birth)
            InjukCheck = True
        Else
            InjukCheck = False
        End If
    End Function
#End Region


#Region "자료읽기"
    ''' <summary>
    ''' Joins bre_result from every matching row with a blank line between them. No separator is
    ''' added while the collected text is still blank. YeonNO, Cymd, Rymd and RTime take their
    ''' values from the last row.
    ''' </summary>
    Public Sub ReadingRead()
        Dim dt As New DataTable
        Dim Readings As String = ""

        Dim strSQL As String = ""
        strSQL = ""
        strSQL &= vbLf & "SELECT bre_num, bre_result, bre_balhangymd, bre_etc1, bre_etc2, bre_etc3, bre_opdate, bre_rtf"
        strSQL &= vbLf & "FROM breport "
        strSQL &= vbLf & "WHERE bre_saup = '" & SqlText(xrayR.Saup) & "' "
        strSQL &= vbLf & "  AND bre_weibgu = '" & SqlText(xrayR.Weibgu) & "' "
        strSQL &= vbLf & "  AND bre_chart = '" & SqlText(xrayR.Chart) & "' "
        strSQL &= vbLf & "  AND bre_yuhyung = '" & SqlText(xrayR.Yuhyung) & "' "
        strSQL &= vbLf & "  AND bre_jinchal = '" & SqlText(xrayR.Jinchal) & "' "
        strSQL &= vbLf & "  AND bre_ymd = '" & SqlText(xrayR.Ymd) & "' "
        strSQL &= vbLf & "  AND bre_dc <> '1' "
        dt = My_SELECT(DbConnection, strSQL, WSREC.DBDir)
        If dt.Rows.Count > 0 Then
            For Each dr As DataRow In dt.Rows
                xrayR.YeonNO = Trim(dr("bre_num") & "")
                If Trim(Readings) = "" Then
                    Readings = Trim(dr("bre_result") & "")
                Else
                    Readings &= vbCrLf & vbCrLf & Trim(dr("bre_result") & "")
                End If
                xrayR.Cymd = Trim(dr("bre_etc1") & "")
                xrayR.Rymd = Trim(dr("bre_balhangymd") & "")
                xrayR.RTime = Trim(dr("bre_etc3") & "")
                If Trim(xrayR.RTime) = "" Then
                    ' When etc3 is blank, the time is taken from characters 9 to 12 of bre_opdate,
                    ' for example "1430" from a value shaped like yyyyMMddHHmm.
                    xrayR.RTime = Mid(Trim(dr("bre_opdate") & ""), 9, 4)
                End If
            Next
        End If
        dt = Nothing

        xrayR.Readings = Readings
        ' With no rows, xrayR keeps its earlier dates and time, and only blank fields fall back to
        ' the visit date or the current HHmm.
        If Trim(xrayR.Cymd) = "" Then xrayR.Cymd = xrayR.Ymd
        If Trim(xrayR.Rymd) = "" Then xrayR.Rymd = xrayR.Ymd
        If Trim(xrayR.RTime) = "" Then xrayR.RTime = Format(Date.Now(), "HHmm")
    End Sub
#End Region

#Region "화면에표시"
    Public Sub ReadingDisplay()

        lab_Chart.Text = Trim(xrayR.Chart)
        YuhyungLabel.Text = Trim(xrayR.Yuhyung)
        lab_Suname.Text = Trim(xrayR.Suname)
        lab_SexAge.Text = Trim(xrayR.Sex) & "/" & Trim(xrayR.Nai)
        lab_Bscode.Text = Bstrim(xrayR.Bscode, 0)
        ' getDate falls back to Date.MinValue, so an unreadable Ymd shows as 0001-01-01.
        JrymdLabel.Text = getDate(xrayR.Ymd, Date.MinValue).ToString("yyyy-MM-dd")

        tab_Reading1.Enabled = False

        tab_main.SelectedTabIndex = 0
        txt_Readings.Text = xrayR.Readings
        CymdDatePicker.Value = getDate(xrayR.Cymd, Date.MinValue)
        ' The reading date picker is set only when loadChk is true. Otherwise it keeps its current
        ' value.
        If loadChk Then
            dtp_Rymd.Value = getDate(xrayR.Rymd, Date.MinValue)
        End If
        tdb_RTime.Text = Ttrim(xrayR.RTime)
    End Sub
#End Region
End Class
