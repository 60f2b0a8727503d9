Option Strict Off
Option Explicit On
Imports cspCalculateStructure.clsCalculateStructure
Imports cspModCommon
Imports cspModCommon.ClickColor
Imports cspModCommon.DateUtils
Imports cspModComSpread.modComSpread
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports cspModCommon.modCommon

Partial Public Class frmConsultation
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Saves the statement grid first and then the detail-line grid. Each row goes to the month
    ''' table named JCTABLE plus the year and month (the first six characters) of jr.Ymd. Dup is
    ''' passed by value and raised before each save, so the caller's variable is unchanged. For
    ''' example, Dup 3 with two saved rows stores dup values 4 and 5.
    ''' </summary>
    Public Sub ChamgoAdd(ByVal Dup As Integer)

        Dim nRow As Integer
        Dim yDup As Double
        Dim spGubun, spCode, ysCode, Chamgo As String
        Dim jr As jrRecord
        Dim ChamgoTable As String

        jr = Public_Main.JR

        ChamgoTable = JCTABLE & Mid(jr.Ymd, 1, 6)

        Dim sprs() As FarPoint.Win.Spread.FpSpread = {sprCham0, sprCham1}

        For Each spr In sprs
            With spr.Sheets(0)
                ' GetLastNonEmptyRow gives -1 for a sheet with no data, so this skips an empty
                ' grid.
                If .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1 > 0 Then


                    For nRow = 0 To .GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                        Dim rein = "0"

                        spCode = Trim(.Cells(nRow, .Columns("분류").Index).Value)
                        ysCode = Trim(.Cells(nRow, .Columns("약수가코드").Index).Value)

                        Chamgo = modCommon.GetStr(Trim(.Cells(nRow, .Columns("참고사항").Index).Value), 0)
                        yDup = 0
                        ' A blank or non-numeric count is saved as 0.
                        If IsNumeric(.Cells(nRow, .Columns("Dup").Index).Value) Then
                            yDup = CInt(.Cells(nRow, .Columns("Dup").Index).Value)
                        End If

                        spGubun = "1"
                        ' Any value other than "1" in the type column is saved as a detail-line
                        ' note.
                        If Trim(.Cells(nRow, .Columns("구분").Index).Value) <> "1" Then
                            spGubun = "2"
                        End If

                        ' The grid has no column for the re-entry flag, so the flag is read back
                        ' from the row's colour.
                        rein = Me.GetReInByRow(spr, nRow)
                        ' A row missing its code or its note text is not saved and does not use up
                        ' a dup number.
                        If Trim(spCode) <> "" And Trim(Chamgo) <> "" Then

                            Dup = Dup + 1
                            JcSave(ChamgoTable, jr, spGubun, spCode, ysCode, yDup, Chamgo, Me.CurrentUser.ID,
                                   Dup, Public_Main.HANBANG, rein)

                        End If
                    Next nRow
                End If
            End With
        Next

    End Sub

    ''' <summary>
    ''' Stores the re-entry flag as the row's back colour: IbwonPatient for "1", default for
    ''' anything else. Rows of sprCham1 are never coloured. The history grid is coloured too, from
    ''' each record's Etc1 value.
    ''' </summary>
    Private Sub SetReInToRow(ByVal spr As FpSpread, ByVal row As Integer, ByVal value As String)
        Dim ss As SheetView = spr.Sheets(0)

        If spr Is sprCham1 Then Exit Sub

        ' With no rows there is no row to colour.
        If ss.RowCount = 0 Then Exit Sub
        Dim r As Row = ss.Rows(row)
        r.BackColor = If(value = "1", ClickColor.IbwonPatient, Nothing)

    End Sub
    ''' <summary>
    ''' Reverses SetReInToRow. Only sprCham0 carries the flag, so any other grid always reports "0".
    ''' </summary>
    Private Function GetReInByRow(ByVal spr As FpSpread, ByVal row As Integer) As String
        Dim ss As SheetView = spr.Sheets(0)
        If spr IsNot sprCham0 Then Return "0"
        If ss.RowCount = 0 Then Return "0"
        Return If(ss.Rows(row).BackColor = ClickColor.IbwonPatient, "1", "0")

    End Function


    ''' <summary>
    ''' Writes one note with MySQL REPLACE, so a row that matches an existing unique key replaces
    ''' that row instead of adding a second one. jc_chgubun is fixed at '1', which ChamDelete
    ''' filters on. jc_etc1 holds the re-entry flag that LoadHistoryByJcs reads back as Etc1.
    ''' jc_indate takes the database server's clock as a 14-digit timestamp.
    ''' </summary>
    Public Shared Sub JcSave(jcTbl As String, jr As jrRecord, spGubun As String,
                             spCode As String, ysCode As String, jyDup As Integer,
                             chamgo As String, userId As String, dup As Integer,
                             Optional hanbang As Boolean = False, Optional rein As String = "0")
        Dim cs As String
        Dim sql As String

        ' The database name is MisDir when hanbang is set and JinryoDir otherwise, followed by the
        ' record's Saup. Appending "" turns a Nothing directory into an empty string.
        cs = (If(hanbang = True, WSREC.MisDir, WSREC.JinryoDir) & "") & jr.Saup

        ' Text fields from the caller go through SqlStr. Numbers are inserted unquoted, and the
        ' visit key fields and rein are inserted as given.
        sql = String.Format(" " & vbCrLf &
                          "REPLACE {0} SET" & vbCrLf &
                          "  jc_jrauto = {1}" & vbCrLf &
                          ", jc_saup = '{2}'" & vbCrLf &
                          ", jc_weibgu = '{3}'" & vbCrLf &
                          ", jc_chart = '{4}'" & vbCrLf &
                          ", jc_yuhyung = '{5}'" & vbCrLf &
                          ", jc_jinchal = '{6}'" & vbCrLf &
                          ", jc_dd = '{7}'" & vbCrLf &
                          ", jc_ymd = '{8}'" & vbCrLf &
                          ", jc_dup = {9}" & vbCrLf &
                          ", jc_chgubun = '1'" & vbCrLf &
                          ", jc_spgubun = '{10}'" & vbCrLf &
                          ", jc_spcode = '{11}'" & vbCrLf &
                          ", jc_yscode = '{12}'" & vbCrLf &
                          ", jc_jydup = {13}" & vbCrLf &
                          ", jc_chamgo = '{14}'" & vbCrLf &
                          ", jc_username = '{15}'" & vbCrLf &
                          ", jc_etc1 = '{16}'" & vbCrLf &
                          ", jc_indate = DATE_FORMAT(now(),'%Y%m%d%H%i%s') ",
                          jcTbl, jr.Auto, jr.Saup, jr.Weibgu, jr.Chart, jr.Yuhyung,
                          jr.Jinchal, jr.Dd, jr.Ymd, dup, spGubun, SqlStr(spCode, 0), SqlStr(ysCode, 0), jyDup,
                          SqlStr(chamgo, 0), SqlStr(userId, 0), rein)
        My_EXECUTE(DbConnection, sql, cs)

    End Sub

    ''' <summary>
    ''' Returns the next free dup number for the visit: the stored maximum plus one. IFNULL turns
    ''' "no rows" into 0, so a visit's first note gets 1, and a visit whose highest dup is 4 gets 5.
    ''' The filter covers the visit key fields and jc_dd, but not jc_ymd or jc_chgubun.
    ''' </summary>
    Public Shared Function GetJcMaxDup(jcTbl As String, jr As jrRecord,
                                       Optional hanbang As Boolean = False) As Integer
        Dim sql As String
        Dim tbl1 As DataTable
        Dim cs As String
        Dim iDup As Integer = 1

        cs = (If(hanbang = True, WSREC.MisDir, WSREC.JinryoDir) & "") & jr.Saup

        sql = String.Format(vbCrLf &
            "SELECT IFNULL(MAX(jc_dup), 0) FROM {0}" & vbCrLf &
             "WHERE jc_jrauto = {1}" & vbCrLf &
             "AND jc_saup = '{2}'" & vbCrLf &
             "AND jc_weibgu = '{3}'" & vbCrLf &
             "AND jc_chart = '{4}'" & vbCrLf &
             "AND jc_yuhyung = '{5}'" & vbCrLf &
             "AND jc_jinchal = '{6}'" & vbCrLf &
             "AND jc_dd = '{7}'", jcTbl, jr.Auto, jr.Saup, jr.Weibgu, jr.Chart, jr.Yuhyung, jr.Jinchal, jr.Dd)

        tbl1 = My_SELECT(DbConnection, sql, cs)

        ' The aggregate query returns one row. The default of 1 applies only if it returns none.
        If tbl1.Rows.Count > 0 Then
            iDup = tbl1.Rows(0)(0) + 1
        End If
        tbl1.Dispose()
        Return iDup

    End Function

    ''' <summary>
    ''' Writes a note into a grid row, either into the matching row or into a new row at the end. A
    ''' statement note ("1") matches on code alone. Any other type must match code, line code and
    ''' count. Passing notExistCheck as True always appends without asking.
    ''' </summary>
    Public Sub ChamgoAdd_Row(ByVal sprObj As FpSpread, ByVal spGubun As String, ByVal spCode As String, ByVal Chamgo As String,
                             Optional ByVal ysCode As String = "", Optional ByVal jyDup As Integer = 0, Optional notExistCheck As Boolean = False, Optional rein As String = "0")
        Dim iCnt As Integer
        Dim Codes As String
        Dim yCodes As String
        Dim nRow As Integer
        Dim FindAt As Boolean
        Dim iIdx As Integer
        Dim et As Integer
        Dim ye As Integer

        With sprObj.ActiveSheet

            FindAt = False
            iCnt = .RowCount

            ' The scan covers every row up to RowCount, blank ones included.
            For nRow = 0 To iCnt - 1
                Codes = Trim(.Cells(nRow, .Columns("분류").Index).Value)
                yCodes = Trim(.Cells(nRow, .Columns("약수가코드").Index).Value)

                ye = 0
                If IsNumeric(.Cells(nRow, .Columns("Dup").Index).Value) Then
                    ye = .Cells(nRow, .Columns("Dup").Index).Value
                End If

                If Trim(spGubun) = "1" Then
                    '진료참고사항수정
                    If Trim(Codes) = Trim(spCode) Then '같은 참고사항 코드나 약수가코드에 인덱스 지정
                        iIdx = nRow
                        FindAt = True
                        Exit For
                    End If
                Else
                    If Trim(Codes) = Trim(spCode) And Trim(yCodes) = Trim(ysCode) And ye = jyDup Then
                        iIdx = nRow
                        FindAt = True
                        Exit For
                    End If
                End If

            Next nRow

            ' Discards any match, so the append branch below runs.
            If notExistCheck Then
                FindAt = False
            End If

            If FindAt Then
                ' On a match the user chooses. Yes overwrites the row. For MS004 and MT014, No
                ' appends a new row. For other codes, No joins the new text under the old note, so
                ' "A" then "B" gives "A", a line break, then "B". Cancel returns with the grid
                ' untouched, and it also leaves ReInCheckBox as it was.
                Select Case UCase(spCode)

                    Case "MS004", "MT014"

                        et = MsgBox("이미 입력된 참고사항이 존재합니다.!!" & vbCrLf &
                                    "덮어쓰시겠습니까?" & vbCrLf &
                                    "예-덮어쓰기, 아니오-새로추가, 취소-취소", vbYesNoCancel,
                                         "예 시 회 사 (주)")
                        If et = vbYes Then
                            nRow = iIdx
                        ElseIf et = vbNo Then
                            nRow = iCnt
                            .RowCount = nRow + 1
                        Else
                            Exit Sub
                        End If
                    Case Else
                        et = MsgBox("이미 입력된 참고사항이 존재합니다.!!" & vbCrLf &
                                    "덮어쓰시겠습니까?" & vbCrLf &
                                    "예-덮어쓰기, 아니오-추가, 취소-취소", vbYesNoCancel,
                                         "예 시 회 사 (주)")

                        If et = vbYes Then
                            nRow = iIdx
                        ElseIf et = vbNo Then
                            nRow = iIdx
                            Chamgo = .Cells(nRow, .Columns("참고사항").Index).Value & vbCrLf & Chamgo
                        Else
                            Exit Sub
                        End If

                End Select

            Else
                ' Appends a row after the last existing row.
                nRow = iCnt
                .RowCount = nRow + 1
            End If

            .Cells(nRow, .Columns("분류").Index).Value = spCode
            .Cells(nRow, .Columns("약수가코드").Index).Value = ysCode
            .Cells(nRow, .Columns("Dup").Index).Value = jyDup
            .Cells(nRow, .Columns("참고사항").Index).Value = Chamgo

            .Cells(nRow, .Columns("구분").Index).Value = spGubun

            ' The flag must be set after the row exists. On sprCham1 it is ignored.
            SetReInToRow(sprObj, nRow, rein)
            .Rows(nRow).Height = .Rows(nRow).GetPreferredHeight

        End With
        ' Clears the re-entry choice once a row has been written, so the next note starts
        ' unflagged.
        ReInCheckBox.Checked = False

    End Sub

    ''' <summary>
    ''' Fills the history date range. For weibgu "1", the start is Chungymd when the third character
    ''' of Setup42 is "Y", and Ibymd otherwise. The end is Teymd. Each falls back to ymd when blank.
    ''' In every other case the range runs from the first day of ymd's month one year earlier to the
    ''' day NalsuGaesan2 gives for ymd's month.
    ''' </summary>
    Private Sub SetDateTimeInput(ByVal ymd As String, ByVal weibgu As String)

        Dim rtnYmd1 As String
        Dim rtnYmd2 As String

        Dim itt As ittRecord
        itt = Public_Main.It

        If Trim(weibgu) = "1" Then
            If UCase(Mid(Trim(modCommon.WSREC.Setup42), 3, 1)) = "Y" Then '돋보기세팅에서 '중심일자'로 표시설정된 경우
                If Trim(itt.Chungymd) = "" Then
                    rtnYmd1 = ymd
                Else
                    rtnYmd1 = itt.Chungymd
                End If
            Else
                If Trim(itt.Ibymd) = "" Then
                    rtnYmd1 = ymd
                Else
                    rtnYmd1 = itt.Ibymd
                End If
            End If

            If Trim(itt.Teymd) = "" Then
                rtnYmd2 = ymd
            Else
                rtnYmd2 = itt.Teymd
            End If

            Dim nymd = modDataSeek.tewonDateSeek(itt.Chart, itt.Ibymd)

            ' Both values are yyyyMMdd strings, so string order is date order. An earlier date
            ' from tewonDateSeek caps the end.
            If Trim(nymd) <> "" And Trim(rtnYmd2) > Trim(nymd) Then
                rtnYmd2 = nymd
            End If

            Dim nDate3 = Format(DateAdd("m", 3, Date.Now), "yyyyMMdd")
            ' Caps the end at the month three months from now. The day part comes from
            ' NalsuGaesan2 for that month.
            If Mid(rtnYmd2, 1, 6) > Mid(nDate3, 1, 6) Then
                rtnYmd2 = Mid(nDate3, 1, 6) & NalsuGaesan2(Mid(nDate3, 1, 4), Mid(nDate3, 5, 2))
            End If
        Else
            rtnYmd1 = Mid(ymd, 1, 6) & "01" '입력된 년월의 1일

            ' Reshapes yyyyMMdd as yyyy-MM-dd so IsDate and CDate can parse it. If the text is not
            ' a valid date, the start stays on the first day of the given month.
            Dim nDate2 = Format(Val(rtnYmd1), "0000-00-00")
            If IsDate(nDate2) Then
                rtnYmd1 = Format(CDate(nDate2).AddYears(-1), "yyyyMMdd") '입력된년월의 1년전 1일'
            End If

            rtnYmd2 = Mid(ymd, 1, 6) &
                NalsuGaesan2(Mid(ymd, 1, 4), Mid(ymd, 5, 2))

        End If

        dtiSymd.Value = getDate(rtnYmd1, Nothing)
        EndDateInput.Value = getDate(rtnYmd2, Nothing)

    End Sub

    ''' <summary>
    ''' Walks month tables from the end month back to the start month and skips months whose table
    ''' does not exist. Records are fetched by the date range. Whole months are added at once, so
    ''' the cut after 30 can return more: 25 records followed by a month of 10 gives 35. The result
    ''' is sorted newest date first, then by Dd, type, code and dup.
    ''' </summary>
    Private Function GetJcs(ByVal jr As jrRecord, ByVal sDt As Date, ByVal eDt As Date) As List(Of jcRecord)
        Dim ret As New List(Of jcRecord)
        For Each monthDate In LoopMonthRangeDesc(eDt, sDt)
            Dim t = $"{Me.JCTABLE}{monthDate:yyyyMM}"
            Dim db = $"{Me.DBNAME}{jr.Saup}"
            If Not TableManagement.Instance.Exists(db, t) Then Continue For
            TableCreate(DbConnection, JITEM, db, t)
            Dim jcs = JcRepository.Create(db, t) _
                .GetChamgoRecords(
                    jr.Saup, jr.Weibgu, jr.Chart, jr.Yuhyung,
                    sDt.ToString("yyyyMMdd"), eDt.ToString("yyyyMMdd"))
            If jcs.Count = 0 Then Continue For
            ret.AddRange(jcs)
            If ret.Count > 30 Then Exit For ' 30건이 넘으면 더이상 가져오지 않는다
        Next
        Return ret.OrderByDescending(Function(s) s.Ymd).ThenBy(Function(s) s.Dd).ThenBy(Function(s) s.spGubun).ThenBy(Function(s) s.spCode).ThenBy(Function(s) s.Dup).Select(Function(s) s).ToList
    End Function
    ''' <summary>
    ''' When scrolling brings the last loaded row into view, loads the next older page. "-" is
    ''' non-blank, so it passes JcRead's empty check, and topChanged keeps the rows already shown.
    ''' </summary>
    Private Sub sprChamgo_TopChange(sender As Object, e As TopChangeEventArgs) Handles sprChamgo.TopChange
        Dim ss As SheetView = sprChamgo.ActiveSheet
        If ss.RowCount = 0 Then Return
        Dim v = sprChamgo.GetViewportBottomRow(0)
        If ss.RowCount - 1 <> v Then Return
        Me.JcRead("-", isSelectButtonClicked:=False, topChanged:=True)
    End Sub

    ''' <summary>
    ''' Appends after the existing rows. The entry date is shown only on the first row of each date.
    ''' Column 0's Tag holds the jcRecord, which paging and deletion read back.
    ''' </summary>
    Private Sub LoadHistoryByJcs(ByVal jcs As List(Of jcRecord))
        Dim prevYmd As String = ""
        With sprChamgo.ActiveSheet
            Dim rowIndex = .RowCount
            .RowCount += jcs.Count
            For Each jc In jcs
                If prevYmd <> jc.Ymd Then .Cells(rowIndex, .Columns("입력일자").Index).Value = jc.Ymd
                .Cells(rowIndex, 0).Tag = jc
                .Cells(rowIndex, .Columns("분류").Index).Value = jc.spCode
                .Cells(rowIndex, .Columns("약수가코드").Index).Value = jc.ysCode
                .Cells(rowIndex, .Columns("Dup").Index).Value = jc.jyDup
                .Cells(rowIndex, .Columns("참고사항").Index).Value = jc.Chamgo
                .Cells(rowIndex, .Columns("구분").Index).Value = If(jc.spGubun = "2", "진료내역참고", "명세서참고")
                .Cells(rowIndex, .Columns("일자").Index).Value = jc.Ymd
                Call SetReInToRow(sprChamgo, rowIndex, jc.Etc1)
                prevYmd = jc.Ymd
                .Rows(rowIndex).Height = .GetPreferredRowHeight(rowIndex)
                rowIndex += 1
            Next

        End With

    End Sub

    ''' <summary>
    ''' Gives the day before the oldest loaded row's date, so the next page ends there. It returns
    ''' "" when the grid is empty or the date cannot be parsed, which stops paging.
    ''' </summary>
    Private Function GetPrevYmdFromHistory() As String
        With sprChamgo.ActiveSheet
            If .RowCount = 0 Then Return ""
            Dim o = CellX(sprChamgo.ActiveSheet, .RowCount - 1, 0).Tag
            Dim lastDt = getDate(CType(o, jcRecord).Ymd, Nothing)
            Return If(lastDt = Nothing, "", lastDt.AddDays(-1).ToString("yyyyMMdd"))

        End With
    End Function

    '-------------------------------------------------------------
    ' 과거 참고사항 내역 표시
    '-------------------------------------------------------------
    Public Sub JcRead(ByVal Ymd As String,
                      Optional ByVal isSelectButtonClicked As Boolean = False,
                      Optional ByVal topChanged As Boolean = False)

        ' A normal load clears the grid first, and a blank Ymd then leaves it empty. Unless the
        ' select button was used, the date inputs are reset from Ymd first. Paging takes its end
        ' date from the history grid instead. The start always comes from dtiSymd.
        With sprChamgo.ActiveSheet
            If topChanged = False Then .RowCount = 0
            If Trim(Ymd) = "" Then Exit Sub

            Dim jr As jrRecord
            jr = Public_Main.JR
            Dim tDate As String
            Dim Sdate As Date
            Dim Edate As Date

            If topChanged Then
                tDate = GetPrevYmdFromHistory()
                If tDate = "" Then Return
            Else
                If isSelectButtonClicked = False Then SetDateTimeInput(Ymd, jr.Weibgu)
                tDate = EndDateInput.Value.ToString("yyyyMMdd")
            End If
            Sdate = getDate(dtiSymd.Value.ToString("yyyyMMdd"), Nothing)
            Edate = getDate(tDate, Nothing)

            Dim jcs = GetJcs(jr, Sdate, Edate)
            LoadHistoryByJcs(jcs)

        End With

    End Sub

    ''' <summary>
    ''' Deletes stored notes for the visit and date of the active history row. With Dels = 1 only
    ''' that row's code is deleted. Otherwise every jc_chgubun '1' note of that day is deleted. The
    ''' same rule applies to the history table's 'A' rows. The history is then reloaded from that
    ''' date.
    ''' </summary>
    Private Sub ChamDelete(ByVal Dels As Integer)
        Dim jr As jrRecord
        jr = Public_Main.JR

        Dim deleteQuery As String

        Dim jcTbl As String
        Dim nIdx As Integer

        With sprChamgo.ActiveSheet

            nIdx = .ActiveRowIndex

            Dim jc As jcRecord = .Cells(nIdx, 0).Tag
            ' The month table comes from the record's year and month. jc_dd below uses characters
            ' 7–8 of the same Ymd.
            jcTbl = Me.JCTABLE & (Mid(jc.Ymd, 1, 6))

            ' tracking을 위해 직접 쿼리문 작성
            deleteQuery = $"
DELETE FROM {jcTbl}
WHERE jc_saup = '{jc.Saup}' 
AND jc_weibgu = '{jc.Weibgu}' 
AND jc_chart = '{jc.Chart}' 
AND jc_yuhyung = '{jc.Yuhyung}' 
AND jc_jinchal = '{jc.Jinchal}' 
AND jc_dd = '{Mid(jc.Ymd, 7, 2)}' 
AND jc_chgubun = '1' "
            If Dels = 1 Then deleteQuery &= $"
AND jc_spcode = '{SqlStr(jc.spCode, 0)}' "
            My_EXECUTE(DbConnection, deleteQuery, DBNAME & jr.Saup)

            Dim historyTableName = HistoryTableNameSeek(jc.Chart, HANBANG)
            deleteQuery = $"
DELETE FROM {historyTableName} 
WHERE  dd_saup = '{jc.Saup}' 
AND dd_weibgu = '{jc.Weibgu}' 
AND dd_chart= '{jc.Chart}' 
AND dd_yuhyung = '{jc.Yuhyung}' 
AND dd_jinchal = '{jc.Jinchal}' 
AND dd_ymd = '{jc.Ymd}' 
AND dd_gubun = 'A' "
            If Dels = 1 Then deleteQuery &= $"
AND dd_code = '{SqlStr(jc.spCode, 0)}' "
            ' Passes an empty database name to this second delete.
            My_EXECUTE(DbConnection, deleteQuery, "")

            JcRead(jc.Ymd, False, False)

            ' Called only after the reload.
            Call ChangeCertValue()

        End With

    End Sub

End Class
