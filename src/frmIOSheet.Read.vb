' Sets up and reads an intake/output nursing sheet for one patient and ward day.
' Environment_Setting must run first: it fills WardRecord, whose chart and date every query here
' filters on, and installs the shift and intake-kind dropdowns on the grid. Closing a dropdown in
' the grid can prefill the row from the patient's latest earlier record through
' nsIOSheetReadLeast. prevStastics summarises the previous six days from the same nsiosheet table.
' Saving goes through mSave inside a transaction.
Imports cspModCommon
Imports cspModCommon.BaseListData
Imports cspModCommon.modCommon
Imports cspModels
Imports cspModComSpread.InputTextMan
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports GrapeCity.Win.Spread.InputMan.CellType
Imports GrapeCity.Win.Spread.InputMan
Imports MySql.Data.MySqlClient

Partial Public Class frmIOSheet
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' IO 시트에서 사용할 값들을 설정
    ''' </summary>
    ''' <param name="bsCode">병동코드</param>
    Public Sub Environment_Setting(ByVal tUsrR As cspVarSetup.clsVarSetup.userRecord, ByVal Saup As String, ByVal Ymd As String,
                                   ByVal Chart As String, ByVal Suname As String, ByVal Yuhyung As String, ByVal Jinchal As String,
                                   ByVal ibymd As String, ByVal bsCode As String, ByVal Nai As String, ByVal Sex As String, ByVal PGName As String)

        ' The user record and WardRecord are kept in form fields, so later queries and saves use
        ' this context. An empty date or admission date falls back to today as yyyyMMdd.
        _currentUser = tUsrR
        WardRecord = New modEMRWardRecord.GanhoRec
        With WardRecord
            .Saup = Saup
            .Ymd = Ymd
            If .Ymd = "" Then .Ymd = Format(Now, "yyyyMMdd")
            .Chart = Chart
            .Suname = Suname
            .Yuhyung = Yuhyung
            .Jinchal = Jinchal
            .Ibymd = ibymd
            If .Ibymd = "" Then .Ibymd = Format(Now, "yyyyMMdd")
            .bsCode = bsCode
            .Nai = Nai
            .Sex = Sex
        End With

        ' Only the two ward program names show the input panel and get dropdown cells. Any other
        ' name hides the panel and splitter and leaves the grid columns unchanged.
        Select Case PGName
            Case "병동등록", "병동기록지"
                InputPanel.Visible = True
                '구분
                Dim combo = New GcComboBoxCellType()
                With combo
                    .ListColumns.Add("구분")
                    .ListColumns.Add("명칭")
                    .ListColumns(0).Width = 40
                    .ListColumns(1).Width = 80
                    .DropDown.Width = 120
                    .DropDownMaxHeight = 600

                    ' The ward setting only changes the order of the shift codes (Night first, or
                    ' Day first). The codes themselves stay D, E and N, and the close-up handler
                    ' checks for those.
                    If modCommon.BaseListR.병동.간호시간순서NDE Then
                        .Items.Add(New ListItemInfo(New Object() {"N", "Night"}))
                        .Items.Add(New ListItemInfo(New Object() {"D", "Day"}))
                        .Items.Add(New ListItemInfo(New Object() {"E", "Evening"}))
                    Else
                        .Items.Add(New ListItemInfo(New Object() {"D", "Day"}))
                        .Items.Add(New ListItemInfo(New Object() {"E", "Evening"}))
                        .Items.Add(New ListItemInfo(New Object() {"N", "Night"}))
                    End If
                End With
                '종류
                Dim combo2 = New GcComboBoxCellType()
                With combo2
                    .ListColumns.Add("구분")
                    .ListColumns.Add("명칭")
                    .ListColumns(0).Width = 40
                    .ListColumns(1).Width = 80
                    .DropDown.Width = 120
                    .DropDownMaxHeight = 600
                    ' The first letters of these codes are the values the close-up handler accepts
                    ' for the kind column and sends to the history lookup.
                    .Items.Add(New ListItemInfo(New Object() {"O", "Oral"}))
                    .Items.Add(New ListItemInfo(New Object() {"L", "L-Tube"}))
                    .Items.Add(New ListItemInfo(New Object() {"N", "NPO"}))
                    .Items.Add(New ListItemInfo(New Object() {"G", "G-Tube"}))
                    .Items.Add(New ListItemInfo(New Object() {"P", "PEG-Tube"}))
                    .Items.Add(New ListItemInfo(New Object() {"F", "Fluid"}))
                    .Items.Add(New ListItemInfo(New Object() {"J", "J-Tube"}))
                End With
                ' The dropdowns are bound by column name, so sprIO must have columns named 구분 and
                ' 종류.
                With sprIO.Sheets(0)
                    .Columns("구분").CellType = combo
                    .Columns("종류").CellType = combo2
                End With
            Case Else
                InputPanel.Visible = False
                Splitter1.Visible = False
        End Select


    End Sub

    ''' <summary>
    ''' Escapes quotes and other special characters for the inline SQL strings in this file. Nothing
    ''' becomes an empty string.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return MySqlHelper.EscapeString(If(value, ""))
    End Function

    Private Sub prevStastics()
        Dim DR As DataTable
        Dim s As String

        Dim oDietCal As Double = 0
        Dim oFluidCal As Double = 0
        Dim oWaterCc As Double = 0
        Dim oDietG As Double = 0
        Dim oDietCc As Double = 0
        Dim ordCc As Double

        Dim ord As Double
        Dim oTotal As Double

        Dim SD As Date
        Dim ED As Date

        SD = Now
        ' Val turns a yyyyMMdd string into a number, and the mask rewrites it as yyyy-MM-dd. If
        ' the result is not a valid date, the window is based on today.
        If IsDate(Format(Val(WardRecord.Ymd), "0000-00-00")) = True Then SD = Format(Val(WardRecord.Ymd), "0000-00-00")

        ' The window covers six whole days ending the day before the record date: D-6 through D-1.
        ' The record day itself is left out.
        ED = SD.AddDays(-1)
        SD = SD.AddDays(-6)

        txtGigan.Text = Format(SD, "yyyy년 MM월 dd일") & "~" & Format(ED, "yyyy년 MM월 dd일")

        txtFluid.Text = "0"
        txtWater.Text = "0"

        If Trim(WardRecord.Chart) <> "" Then
            ' Sums calories and water over the window, skipping discontinued rows (io_dc = '1').
            ' Diet grams and cc only count when the intake kind is not O or N.
            s = $" {vbCrLf}" &
                $"SELECT SUM(io_in_dietcal + io_in_etccal) AS dietcal, SUM(io_in_fluid) AS fluidcal, SUM(CASE WHEN io_in_index NOT IN ('O', 'N') THEN io_in_dietg END) as dietg,{vbCrLf}" &
                $"SUM(CASE WHEN io_in_index NOT IN ('O', 'N') THEN io_in_dietcc END) as dietcc,{vbCrLf}" &
                $" (IFNULL(SUM(CASE WHEN io_in_index NOT IN ('O', 'N') THEN io_in_water + io_in_etccc END), 0) + IFNULL(SUM(io_in_fluidcc), 0)) watercc {vbCrLf}" &
                $"      From nsiosheet {vbCrLf}" &
                $" WHERE io_chart = '{SqlText(WardRecord.Chart)}' {vbCrLf}" &
                $"  AND io_ymd >= '{SD:yyyyMMdd}' {vbCrLf}" &
                $"  AND io_ymd <= '{ED:yyyyMMdd}' {vbCrLf}" &
                $"  AND io_dc <> '1' "

            DR = modCommon.My_SELECT(DbConnection, s, WSREC.DBDir)


            ' Each aggregate is NULL when no rows match, so each is checked before conversion and
            ' stays 0 otherwise.
            If DR.Rows.Count > 0 Then
                With DR.Rows(0)
                    If IsDBNull(.Item("dietCal")) = False Then oDietCal = CDbl(.Item("dietCal"))
                    If IsDBNull(.Item("fluidCal")) = False Then oFluidCal = CDbl(.Item("fluidCal"))
                    If IsDBNull(.Item("waterCc")) = False Then oWaterCc = .Item("waterCc")
                    If IsDBNull(.Item("dietG")) = False Then oDietG = .Item("dietg")
                    If IsDBNull(.Item("dietcc")) = False Then oDietCc = .Item("dietcc")
                End With

            End If

            DR.Dispose()

            oTotal = oDietCal + oFluidCal
            ' Fluid share of total calories, as a percent. For example, 1500 diet and 500 fluid
            ' calories give 500/2000*100 = 25. With no calories the share stays 0.
            If oTotal > 0 Then ord = RoundD(oFluidCal / oTotal * 100, 2)

            ' Divides by 6, the number of days in the window, to get a daily average. For example,
            ' 1200 cc gives 200.
            ordCc = RoundD(oWaterCc / 6, 2)
            ' Ward settings choose the extra term added to water. Diet cc is added only when water
            ' intake is excluded and Dietcc추가 is set. Diet grams are added when water intake is
            ' included. Otherwise water alone is used.
            If cspModCommon.BaseListData.병동.IOSheet수분섭취량포함안함 Then
                If cspModCommon.BaseListData.병동.Dietcc추가 = True Then
                    ordCc = RoundD((oWaterCc + oDietCc) / 6, 2)
                Else
                    ordCc = RoundD(oWaterCc / 6, 2)
                End If
            Else
                ordCc = RoundD((oWaterCc + oDietG) / 6, 2)
            End If

            txtFluid.Text = ord
            txtWater.Text = ordCc
        End If


    End Sub

    Private Sub sprIO_ComboCloseUp(sender As Object, e As EditorNotifyEventArgs) Handles sprIO.ComboCloseUp
        Dim cin As String
        Dim cIn2 As String
        Dim IR As nsIORecord

        IR = New nsIORecord

        With sprIO.Sheets(0)
            ' Only the first character of each cell counts, so a cell showing a code with its name
            ' still yields D/E/N or O/L/….
            cin = Strings.Left(.Cells(e.Row, .Columns("구분").Index).Value, 1)
            cIn2 = Strings.Left(.Cells(e.Row, .Columns("종류").Index).Value, 1)

            Select Case e.Column
                Case .Columns("구분").Index
                    ' Choosing a shift stamps the current time only if the time cell is empty, so
                    ' a time already entered is kept.
                    If Trim(.Cells(e.Row, .Columns("시간").Index).Text) = "" Then
                        .Cells(e.Row, .Columns("시간").Index).Value = Now
                    End If
                Case .Columns("종류").Index

                    ' Locks or unlocks the fluid fields depending on whether the kind is F. This
                    ' runs before the Auto check, so it also applies to saved rows.
                    FluidLock(cIn2 = "F", e.Row)

                    ' A row with a positive Auto value comes from a stored record, so it is not
                    ' cleared or overwritten from history.
                    If CInt(returnDec(.Cells(e.Row, .Columns("Auto").Index).Value)) > 0 Then Exit Select

                    ' The row is cleared before validation. If the shift or kind is invalid, the
                    ' handler exits and the row stays empty.
                    SprIO_DataClear(e.Row)
                    Select Case UCase(cin)
                        Case "D", "E", "N"

                        Case Else
                            Msg("구분을 선택하세요.!!")
                            Exit Sub
                    End Select

                    Select Case UCase(cIn2)
                        Case "O", "L", "N", "G", "P", "F", "J"

                        Case Else
                            Msg("종류를 선택하세요.!!")
                            Exit Sub
                    End Select

                    ' Copies the newest earlier record of the same intake kind for this chart into
                    ' the row as a starting point.
                    If nsIOSheetReadLeast(IR, WardRecord.Chart, WardRecord.Ymd, cin, cIn2) Then
                        ioSpreadInsert(sprIO.Sheets(0), e.Row, IR, False)
                    End If
            End Select

        End With
    End Sub

    ''' <summary>
    ''' A positive ioAuto selects one stored row by key. Otherwise the row must match the chart,
    ''' date, shift and intake kind exactly. Discontinued rows are excluded, and the highest io_auto
    ''' wins if there are duplicates.
    ''' </summary>
    Private Function nsIOSheetReadFromAuto(ByVal ioAuto As Double, ByRef ioR As nsIORecord, Optional Chart As String = "", Optional Ymd As String = "",
                                        Optional nShift As String = "", Optional inIndex As String = "", Optional newLoad As Boolean = False) As Boolean
        Dim sql As String
        Dim dt As DataTable
        nsIOSheetReadFromAuto = False

        sql = " SELECT * FROM nsiosheet "
        If ioAuto > 0 Then
            sql = sql & " WHERE io_auto = " & ioAuto & " "
        Else
            sql = sql & " WHERE io_chart = '" & SqlText(Chart) & "' "
            sql = sql & " AND io_ymd = '" & SqlText(Ymd) & "' "
            sql = sql & " AND io_shift = '" & SqlText(nShift) & "' "
            sql = sql & " AND io_in_index = '" & SqlText(inIndex) & "' "
        End If
        sql = sql & " AND io_dc <> '1' "
        sql = sql & " ORDER BY io_auto DESC "

        dt = My_SELECT(DbConnection, sql, "")
        If dt.Rows.Count = 0 Then
            ' With newLoad, a miss falls back to the latest earlier record, so the caller still
            ' gets prefilled values.
            If newLoad Then
                Return nsIOSheetReadLeast(ioR, Chart, Ymd, nShift, inIndex)
            Else
                Return False
            End If
        Else
            nsIOSheetReadFromAuto = True
            ioR = nsIOSheetReadFromRs(dt.Rows(0))
        End If

        dt = Nothing
    End Function

    ''' <summary>
    ''' Finds the newest record of this intake kind on or before Ymd for the chart, ordered by date,
    ''' then shift, then time. ioR is cleared first, so on a miss the caller gets an empty record
    ''' and False.
    ''' </summary>
    Private Function nsIOSheetReadLeast(ByRef ioR As nsIORecord, Optional Chart As String = "", Optional Ymd As String = "",
                                        Optional nShift As String = "", Optional inIndex As String = "") As Boolean
        nsIORecordClear(ioR)

        Dim sql As String
        Dim dt As DataTable

        sql = " SELECT * FROM nsiosheet "
        sql = sql & " WHERE io_chart = '" & SqlText(Chart) & "' "
        sql = sql & " AND io_ymd <= '" & SqlText(Ymd) & "' "
        sql = sql & " AND io_in_index = '" & SqlText(inIndex) & "' "
        sql = sql & " AND io_dc <> '1' "
        sql = sql & " ORDER BY io_ymd DESC, io_shift DESC, io_time DESC "

        dt = My_SELECT(DbConnection, sql, "")
        If dt.Rows.Count = 0 Then
            nsIOSheetReadLeast = False
        Else
            nsIOSheetReadLeast = True
            ioR = nsIOSheetReadFromRs(dt.Rows(0))
            ' Auto is zeroed so the copy no longer points at the stored row it came from. nHistory
            ' marks it as taken from history.
            ioR.Auto = 0
            ioR.nHistory = True
        End If

        dt = Nothing
    End Function

    ''' <summary>
    ''' Anything IsNumeric rejects, such as empty text, becomes 0, so callers can compare the result
    ''' with 0 without checking it first.
    ''' </summary>
    Private Function returnDec(Value As Object) As Decimal
        If IsNumeric(Value) = True Then
            returnDec = CDec(Value)
        Else
            returnDec = 0
        End If
    End Function

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' mSave runs through the Transaction helper on DbConnection, not directly.
        Transaction(Of Boolean)(DbConnection, AddressOf mSave)
    End Sub
End Class
