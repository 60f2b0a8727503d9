' Fills the patient list sheets of JdIbForm for one day: the "지원" sheet from either the gd query
' or the yk injection-order query, the "검안실" sheet from optometry records, and the "건강검진" sheet
' from the exam database. Every loader clears its sheet first, so an empty or failed lookup leaves
' an empty list instead of stale rows. Each row keeps its JdIbRecord in the Tag of the 차트번호 cell,
' and the 지원 and 검안실 loaders also keep a key string in the Tag of the 수진자명 cell. Jinryo_gdList and
' Jinryo_ykList share the 지원 sheet, so each one sets that sheet's header and column visibility for
' its own data.
Imports cspCalculateStructure
Imports cspModCommon
Imports cspModCommon.EyeExamData
Imports cspModCommon.modCommon
Imports cspModComSpread.modComSpread
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports MySql.Data.MySqlClient

Partial Public Class JdIbForm
    Inherits UserControl
    Implements IPatientListView, IByEntrySettingsObserver

#Region "지원 리스트"
    ''' <summary>
    ''' Loads the gd rows for the day into the 지원 sheet. gdQuery returns an empty string when there
    ''' is nothing to query, and the method then leaves the sheet empty.
    ''' </summary>
    Private Sub Jinryo_gdList(ByVal Gubun As String, ByVal Ymd As String, ByVal tWeibgu As String, ByVal tJinchal As String)
        With sprList.Sheets("지원")
            .RowCount = 0
            ' Jinryo_ykList relabels this header to 세부사유, so it is restored here each time the gd
            ' list is shown.
            .ColumnHeader.Cells(0, .Columns("접수일자").Index).Value = "접수일자"
            ' The ward column only makes sense for inpatients, so it is shown only when tWeibgu is
            ' "1".
            .Columns("병실").Visible = IIf(tWeibgu = "1", True, False)
        End With
        Dim tQuery As String = gdQuery("", Gubun, tWeibgu, Ymd, tJinchal)


        ' Both early exits come before SuspendLayout, so no path leaves the spread with layout
        ' suspended.
        If tQuery = "" Then Exit Sub

        Dim tData As DataTable = cspModCommon.modCommon.My_SELECT(DbConnection, tQuery, WSREC.DBDir)
        If tData.Rows.Count <= 0 Then
            tData = Nothing
            Exit Sub
        End If

        sprList.SuspendLayout()

        ' DoctorDicSetting is called once per load, and DocName looks up each row's 진찰 code in its
        ' result.
        Dim Doctor = DoctorDicSetting(Ymd)
        With sprList.Sheets("지원")
            .RowCount = tData.Rows.Count
            Dim rowIdx As Integer = 0
            For Each tRow As DataRow In tData.Rows
                Dim info As New JdIbRecord

                Dim gd_chk As String = Trim(tRow("gd_chk") & "")
                info.Saup = Trim(tRow("gd_saup") & "")
                info.Chart = Trim(tRow("gd_chart") & "")
                info.Suname = Trim(tRow("gd_suname") & "")
                info.Yuhyung = Trim(tRow("gd_yuhyung") & "")
                info.Jinchal = Trim(tRow("gd_jinchal") & "")
                info.BsCode = Trim(tRow("gd_bscode") & "")
                info.Time = Trim(tRow("gd_time") & "")
                info.Nai = Trim(tRow("gd_nai") & "")
                info.Sex = Trim(tRow("gd_sex") & "")

                ' The record in this Tag and the key string on the next line are how other code on
                ' the form finds the patient behind a row.
                .Cells(rowIdx, .Columns("차트번호").Index).Tag = info
                .Cells(rowIdx, .Columns("수진자명").Index).Tag = GetKeyString(info)
                ' A gd_chk of "1" ticks the C checkbox, and any other value, empty included,
                ' leaves it clear.
                .Cells(rowIdx, .Columns("C").Index).Value = IIf(gd_chk = "1", True, False)
                .Cells(rowIdx, .Columns("병실").Index).Value = bsCodeSeek(info.BsCode, False)
                .Cells(rowIdx, .Columns("차트번호").Index).Value = info.Chart
                .Cells(rowIdx, .Columns("수진자명").Index).Value = info.Suname
                .Cells(rowIdx, .Columns("유형").Index).Value = CodeMyungSeek("유형", info.Yuhyung, False, "", False)
                .Cells(rowIdx, .Columns("성별").Index).Value = info.Sex
                .Cells(rowIdx, .Columns("나이").Index).Value = GetAgeText2(info)
                ' 숫자나이 holds the age as a number and is kept hidden; 나이 holds the text shown to
                ' the user.
                CellX(sprList.Sheets("지원"), rowIdx, "숫자나이").Value = AgeByDays(Ymd, info.BirthDay)
                sprList.Sheets("지원").Columns("숫자나이").Visible = False

                .Cells(rowIdx, .Columns("시간").Index).Value = info.Time
                .Cells(rowIdx, .Columns("진료실").Index).Value = DocName(Doctor, info.Jinchal)
                ' Val turns an eight-digit yyyyMMdd day into a number, and the format mask puts
                ' dashes after the fourth and sixth digits.
                .Cells(rowIdx, .Columns("접수일자").Index).Value = Format(Val(Ymd), "0000-00-00")

                rowIdx += 1
            Next
        End With

        sprList.ResumeLayout()

        tData = Nothing

    End Sub

    ''' <summary>
    ''' Loads the optometry records for the day into the 검안실 sheet. ProgressCell and JdIntoOpList
    ''' both get the full chart array before any row is written, and the gubun and reason columns
    ''' are set from jd only after every row is in place.
    ''' </summary>
    Private Sub OptometryLoad(ByVal ymd As String, ByVal weibgu As String)
        With sprList.Sheets("검안실")   '2020-07-19 추가(검안이동)
            .RowCount = 0

            Dim lst As List(Of OptometryModel) = OptometryData.GetList(Nothing, Nothing, ymd, weibgu, Nothing, "0", Nothing, "*")
            If lst.Count = 0 Then Exit Sub

            Dim chartArr() As String = lst.Select(Function(x) x.chart).ToArray()

            ' Built once for all charts, so each row only asks it to fill its 안과검사 cell through
            ' SetCell.
            Dim statusDicByChart As ProgressCell = New ProgressCell(ymd, chartArr)

            OptometryData.JdIntoOpList(lst, chartArr, ymd)

            .RowCount = lst.Count

            ' Starts at -1 because it is raised before each use, which makes the first row index
            ' 0.
            Dim cIdx As Integer = -1
            For Each item As OptometryModel In lst
                Dim info As New JdIbRecord

                info.auto = CInt(item.auto)
                info.Saup = item.saup
                info.Chart = item.chart
                info.Suname = item.suname
                info.Yuhyung = item.yuhyung
                info.Jinchal = item.jinchal
                info.BsCode = ""
                ' Takes the four characters after the first eight of inDate; for a value that
                ' starts with an eight-digit day followed by the time, that is the hour and
                ' minute.
                info.Time = Mid(item.inDate, 9, 4)
                info.Nai = ""
                info.Sex = ""

                cIdx += 1

                .Cells(cIdx, .Columns("차트번호").Index).Tag = info
                .Cells(cIdx, .Columns("수진자명").Index).Tag = GetKeyString(info)
                ' 보 is ticked only when bo is exactly "1".
                .Cells(cIdx, .Columns("보").Index).Value = item.bo = "1"

                .Cells(cIdx, .Columns("차트번호").Index).Value = item.chart
                .Cells(cIdx, .Columns("수진자명").Index).Value = item.suname
                .Cells(cIdx, .Columns("외/입").Index).Value = If(item.weibgu = "1", "입원", "외래")
                .Cells(cIdx, .Columns("유형").Index).Value = item.yuhyung
                .Cells(cIdx, .Columns("진찰").Index).Value = item.jinchal
                .Cells(cIdx, .Columns("검사항목").Index).Value = item.kind
                .Cells(cIdx, .Columns("상태").Index).Value = OptometryData.GetStateToString(item)
                '2022-12-02
                statusDicByChart.SetCell(.Cells(cIdx, .Columns("안과검사").Index), item.chart)
                ' getDate gets Date.MinValue as its fallback argument, and the result is always
                ' written in the yyyy-MM-dd HH:mm:ss pattern.
                .Cells(cIdx, .Columns("입력일시").Index).Value = getDate(item.inDate, Date.MinValue).ToString("yyyy-MM-dd HH:mm:ss")
                ' The row colour depends on the record's state and add values, with "0" passed as
                ' the third argument.
                .Rows(cIdx).ForeColor = OptometryData.GetStateToColor(item.state, item.add, "0")
            Next

            If lst.Count > 0 Then  '2020-07-31 추가
                Set_Gubun_Sayu_FromJd(sprList.Sheets("검안실"), ymd, lst.Select(Function(x) x.chart).ToArray())
            End If
        End With
    End Sub
#End Region


#Region "처방/약품코드(주사) 리스트"
    ''' <summary>
    ''' Builds the SELECT for the yk table and returns an empty string when TableManagement reports
    ''' no yk table, which callers take as "nothing to load". A Fields of "1" gives a bare existence
    ''' probe; any other value gives the columns Jinryo_ykList reads.
    ''' </summary>
    Private Function ykQuery(ByVal Fields As String, Ymd As String, ByVal tJinchal As String) As String
        If TableManagement.Instance.Exists(cspModCommon.modCommon.WSREC.DBDir, "yk") = False Then
            Return ""
        Else
            Dim fString As String
            If Fields = "1" Then
                fString = "SELECT 1 FROM yk "
            Else
                fString = "SELECT yk_check, yk_chart, yk_suname, yk_yuhyung, yk_yktime, yk_jinchal, yk_sayucode, yk_sayu, yk_auto FROM yk "
            End If
            ' Only rows with gubun '2' on the given day are taken, and rows with yk_dc set to '1'
            ' are left out.
            fString = fString & " WHERE yk_gubun = '2' "
            ' The day is escaped with MySqlHelper.EscapeString, and a Nothing day is turned into
            ' an empty string first.
            fString = fString & " AND yk_ykymd= '" & MySqlHelper.EscapeString(If(Ymd, "")) & "' "
            fString = fString & " AND yk_dc <> '1' "
            If Fields = "1" Then
                ' In MySQL, ORDER BY NULL tells the server not to sort, since the probe only
                ' checks whether any row exists.
                fString = fString & " ORDER BY NULL "
            Else
                ' Sorting yk_check ascending lists rows by their check value before order time, so
                ' checked and unchecked rows are not mixed together.
                fString = fString & " ORDER BY yk_check ASC, yk_yktime ASC "
            End If
            Return fString
        End If
    End Function
    ''' <summary>
    ''' Loads the yk rows into the same 지원 sheet used by Jinryo_gdList, relabelling the 접수일자 column
    ''' to 세부사유 and hiding the ward column.
    ''' </summary>
    Private Sub Jinryo_ykList(ByVal Ymd As String, ByVal tJinchal As String)
        With sprList.Sheets("지원")
            .RowCount = 0
            .ColumnHeader.Cells(0, .Columns("접수일자").Index).Value = "세부사유"
            .Columns("병실").Visible = False
        End With

        Dim tQuery As String = ykQuery("", Ymd, tJinchal)

        If tQuery = "" Then Exit Sub

        Dim tData As DataTable = cspModCommon.modCommon.My_SELECT(DbConnection, tQuery, WSREC.DBDir)
        If tData.Rows.Count <= 0 Then
            tData.Dispose()
            Exit Sub
        End If

        Dim Doctor = DoctorDicSetting(Ymd)

        sprList.SuspendLayout()

        With sprList.Sheets("지원")
            .RowCount = tData.Rows.Count
            Dim rowIdx As Integer = 0
            For Each tRow As DataRow In tData.Rows
                Dim info As New JdIbRecord

                info.Chart = Trim(tRow("yk_chart") & "")
                Dim yk_check As String = Trim(tRow("yk_check") & "")
                ' yk_auto is kept on the record without trimming, unlike the string fields around
                ' it.
                info.ykAuto = tRow("yk_auto")
                info.Suname = Trim(tRow("yk_suname") & "")
                info.Yuhyung = Trim(tRow("yk_yuhyung") & "")
                info.Time = Trim(tRow("yk_yktime") & "")
                info.Jinchal = Trim(tRow("yk_jinchal") & "")
                ' The birth value comes from wjBirthSeek, with info.Sex passed in before the 성별
                ' cell is filled from it. Both ages below are computed from this value.
                Dim tBirth As String = wjBirthSeek(info.Chart, info.Sex)
                info.Nai = AgeCalculate2(Ymd, tBirth)
                info.Sayu = Trim(tRow("yk_sayu") & "") '2020-07-10 추가
                info.SayuCode = Trim(tRow("yk_sayucode") & "") '2020-06-19 추가

                .Cells(rowIdx, .Columns("차트번호").Index).Tag = info
                .Cells(rowIdx, .Columns("수진자명").Index).Tag = GetKeyString(info)
                .Cells(rowIdx, .Columns("C").Index).Value = IIf(yk_check = "1", True, False)
                .Cells(rowIdx, .Columns("차트번호").Index).Value = info.Chart
                .Cells(rowIdx, .Columns("수진자명").Index).Value = info.Suname
                .Cells(rowIdx, .Columns("유형").Index).Value = CodeMyungSeek("유형", info.Yuhyung, False, "", False)
                .Cells(rowIdx, .Columns("성별").Index).Value = info.Sex
                .Cells(rowIdx, .Columns("나이").Index).Value = GetAgeText2(info)
                CellX(sprList.Sheets("지원"), rowIdx, "숫자나이").Value = AgeByDays(Ymd, tBirth)
                sprList.Sheets("지원").Columns("숫자나이").Visible = False

                ' A time is shown only when it is exactly six digits, so empty or malformed times
                ' leave the cell blank.
                If Len(info.Time) = 6 AndAlso IsNumeric(info.Time) Then
                    .Cells(rowIdx, .Columns("시간").Index).Value = Ttrim(info.Time)
                End If
                .Cells(rowIdx, .Columns("진료실").Index).Value = DocName(Doctor, info.Jinchal)
                ' In this mode the 접수일자 column, relabelled 세부사유, shows the reason text instead of
                ' a date.
                .Cells(rowIdx, .Columns("접수일자").Index).Value = info.Sayu '2020-07-10 추가

                rowIdx += 1
            Next
        End With

        sprList.ResumeLayout()

        tData.Dispose()

    End Sub
#End Region


#Region "건강검진 리스트"
    ''' <summary>
    ''' Returns True only when the first jd row for the chart and day with a non-empty jd_etc23 has
    ''' jd_boryu equal to "1". No matching row gives False.
    ''' </summary>
    Private Function jdboryuChk(Chart As String, Ymd As String) As Boolean
        Dim tQuery = $" SELECT jd_boryu FROM jd WHERE jd_chart = '{MySqlHelper.EscapeString(If(Chart, ""))}' AND jd_ymd = '{MySqlHelper.EscapeString(If(Ymd, ""))}' and jd_etc23 <> '' "
        Dim tData = My_SELECT(DbConnection, tQuery, WSREC.DBDir)

        If tData.Rows.Count = 0 Then Return False

        If tData.Rows(0)("jd_boryu") = "1" Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Fills the 건강검진 sheet from the exam database, and returns at once when checkups are switched
    ''' off in BaseListR. The sheet is cleared before the query, so an empty result leaves no old
    ''' rows.
    ''' </summary>
    Private Sub Jinryo_gjList(ByVal Ymd As String, ByVal tJinchal As String)
        If BaseListR.검진실.검진사용 = False Then Exit Sub '2021-06-27

        With sprList.Sheets("건강검진")
            .RowCount = 0
            Dim tQuery As String = gjQuery("", Ymd, tJinchal)

            If tQuery = "" Then Exit Sub

            Dim tData As DataTable = cspModCommon.modCommon.My_SELECT(DbConnection, tQuery, "exam")
            Dim GumjinMnger As GumjinManager = New GumjinManager

            If tData.Rows.Count <= 0 Then
                tData.Dispose()
                Exit Sub
            End If

            sprList.SuspendLayout()
            .RowCount = tData.Rows.Count

            Dim gbValue As String = ""

            Dim rowIdx As Integer = 0
            For Each tRow As DataRow In tData.Rows
                Dim info As New JdIbRecord

                gbValue = ""
                ' ej_auto is stored both as the record's auto and, on the next lines, as jdEtc23,
                ' which links the exam row to the jd row checked by jdboryuChk.
                info.auto = Trim(tRow("ej_auto"))
                info.Chart = Trim(tRow("ej_chart") & "")

                info.Ymd = Trim(tRow("ej_ymd") & "")
                info.Yuhyung = Trim(tRow("ej_yuhyung") & "")
                info.Jinchal = Trim(tRow("ej_jinchal") & "")
                info.Sayu = Trim(tRow("ej_sayu") & "")
                info.jdEtc23 = info.auto
                info.eiAuto = tRow("ei_auto")

                Dim strEtc As String = ""
                ' The hold flag is taken from the exam row first; only when that is not "1" is jd
                ' asked, which costs one extra query per such row.
                If tRow("ej_boryu") = "1" Then
                    CellX(sprList.Sheets("건강검진"), rowIdx, "보").Value = True
                Else
                    If jdboryuChk(info.Chart, info.Ymd) Then '2020-12-08
                        CellX(sprList.Sheets("건강검진"), rowIdx, "보").Value = True
                    Else
                        CellX(sprList.Sheets("건강검진"), rowIdx, "보").Value = False
                    End If
                End If

                CellX(sprList.Sheets("건강검진"), rowIdx, "차트번호").Tag = info
                CellX(sprList.Sheets("건강검진"), rowIdx, "차트번호").Value = tRow("ej_chart")
                CellX(sprList.Sheets("건강검진"), rowIdx, "수진자명").Value = tRow("ei_name")
                ' strEtc is passed to gjYhHmSeek and then shown in the 검사항목 column below.
                CellX(sprList.Sheets("건강검진"), rowIdx, "건강보험유형").Value = gjYhHmSeek(tRow("ej_auto"), tRow("ei_auto"), strEtc)
                CellX(sprList.Sheets("건강검진"), rowIdx, "진료실").Value = tRow("ej_jinchal")
                CellX(sprList.Sheets("건강검진"), rowIdx, "검사항목").Value = strEtc

                ' Only the 일반검진 entry of the status dictionary reaches the sheet; the 생애검진 and 암검진
                ' entries are read into locals that are not used.
                Dim dicRst = GumjinManager.ConvertStatus(tRow("ei_auto"), info.Ymd)
                For i As Integer = 0 To dicRst.Count - 1
                    Dim tKey = dicRst.Keys(i).ToString
                    Select Case tKey
                        Case "생애검진"
                            Dim tRst = dicRst.Item("생애검진")
                        Case "일반검진"
                            ' gbValue is reset at the top of each row, so a row without this key
                            ' shows an empty value instead of the previous row's status.
                            gbValue = dicRst.Item("일반검진")
                        Case "암검진"
                            Dim tRst = dicRst.Item("암검진")
                    End Select
                Next

                CellX(sprList.Sheets("건강검진"), rowIdx, "일반검진").Value = gbValue
                CellX(sprList.Sheets("건강검진"), rowIdx, "내원사유").Value = tRow("ej_sayu")

                ' Both columns are hidden again on each row, so they stay hidden however the sheet
                ' was set up before.
                .Columns(.Columns("암검진").Index).Visible = False
                .Columns(.Columns("영유아검진").Index).Visible = False

                rowIdx += 1
            Next

            ' The table is disposed before ResumeLayout; the spread keeps its own copies of the
            ' cell values.
            tData.Dispose()

            sprList.ResumeLayout()
        End With
    End Sub

    ''' <summary>
    ''' Reads the six status values for one exam id in a fixed order: general, cancer and infant,
    ''' each as a qn then a pr value. Returns Nothing when no status row exists. If several rows
    ''' match, each row starts a new list, so the last row's values are returned.
    ''' </summary>
    Private Function gjStatus(ByVal eiAuto As Integer) As List(Of String)
        Dim tQuery As String = String.Format(" SELECT es_gen_qn, es_gen_pr, es_cancer_qn, es_cancer_pr, es_infant_qn, es_infant_pr FROM exam_status
             WHERE es_eiauto = {0} ", eiAuto)
        Dim tData As DataTable = My_SELECT(DbConnection, tQuery, "exam")
        Dim StateList As List(Of String) = Nothing
        If tData.Rows.Count > 0 Then
            For Each tRow As DataRow In tData.Rows
                StateList = New List(Of String)
                StateList.Add(tRow("es_gen_qn"))
                StateList.Add(tRow("es_gen_pr"))
                StateList.Add(tRow("es_cancer_qn"))
                StateList.Add(tRow("es_cancer_pr"))
                StateList.Add(tRow("es_infant_qn"))
                StateList.Add(tRow("es_infant_pr"))
            Next
        End If

        Return StateList
    End Function

#End Region


End Class
