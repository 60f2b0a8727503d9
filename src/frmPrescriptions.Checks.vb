' Handles code entry on the "진료내역" prescription sheet. It looks up master records through SQL
' built with doubled single quotes, then writes names, group values and sequence numbers into the
' row's cells, and offers a dropdown when a search matches several codes. mcCheck first lets
' ysExistCheck prepare the row, then lets spreadSeqSet number it. Numbering draws on counters kept
' on Public_Main, so every row and every call shares one running sequence. Other helpers compare a
' usage code's count with the number of "1" characters in its stored pattern, reload the previous
' visit's rows, recompute prices, and delete selected rows while shifting indices for rows already
' removed.
Imports System.Runtime.InteropServices
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar.SuperGrid
Imports DevComponents.Editors.ComboTree
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports GrapeCity.Win.Spread.InputMan.CellType
Imports cspAI.FpAI
Imports ComPublic.Prescription.Models
Imports cspModels.Models.Prescription
Imports cspModCommon.modCommon
Imports cspModComSpread.modComSpread

Partial Public Class frmPrescriptions
    Inherits UserControl

#Region " 변수 정의 "

#End Region

    ''' <summary>
    ''' Returns False for a blank code, a code with no current master row, or a group with no kt
    ''' record; otherwise fills the row and returns True. Row and nmcSeq are ByRef, so the caller
    ''' sees the row actually used and the sequence written to mcSeq.
    ''' </summary>
    Private Function mcCheck(mcCode As String, ByRef Row As Integer, Ymd As String, Optional ByRef nmcSeq As Integer = 0, Optional HisAdd As Boolean = False, Optional hmcSeq As Integer = 0) As Boolean

        Dim DT As DataTable
        Dim sql As String
        Dim ysGubun As String = ""

        If Row < 0 Then
            ' A negative Row means append: if data ends at row 4, Row becomes 5.
            Row = PrescriptionSpread.Sheets("진료내역").GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
        End If

        mcCode = Trim(GetStrNew(mcCode, 0))

        If Trim(mcCode) = "" Then
            mcCheck = False
            Exit Function
        End If

        sql = " SELECT mc_hmcode, mc_myung FROM " & Tbl("mc")
        sql = sql & " WHERE mc_code = '" & Replace(mcCode, "'", "''") & "' "
        ' A code is current when mc_jungji is empty or later than Ymd; the test is a string
        ' comparison, so both sides must use the same fixed-width date format.
        sql = sql & " AND ( mc_jungji = '' "
        sql = sql & " OR mc_jungji > '" & Replace(Ymd, "'", "''") & "' ) "
        sql = sql & " AND mc_hmcode <> '97' "

        DT = My_SELECT(DbConnection, sql, WSREC.DBDir)
        If DT.Rows.Count = 0 Then
            DT = Nothing
            mcCheck = False
            Exit Function
        Else
            Dim miMyung As String = Trim(DT.Rows(0).Item("mc_myung") & "")
            ' Only the first two characters of mc_hmcode are kept; they fill 지원 and form part of
            ' the kt key.
            Dim miGubun As String = Strings.Left(Trim(DT.Rows(0).Item("mc_hmcode") & ""), 2)

            DT = Nothing

            ' For group "99" the kt lookup is skipped and ysGubun stays empty, which later forces
            ' 전송 to "N".
            If Trim(miGubun) <> "99" Then
                sql = " SELECT kt_kita FROM " & Tbl("kt")
                ' The key is "19" plus the group, so group "03" looks up kt_code "1903".
                sql = sql & " WHERE kt_code = '19" & Replace(miGubun, "'", "''") & "' "

                DT = My_SELECT(DbConnection, sql, WSREC.DBDir)
                If DT.Rows.Count = 0 Then
                    Msg(" 지원실 코드가 등록되지 않았습니다.!!")
                    DT = Nothing
                    mcCheck = False
                    Exit Function
                Else
                    ysGubun = Strings.Left(DT.Rows(0).Item("kt_kita") & "", 2)
                    DT = Nothing
                End If
            End If


            With PrescriptionSpread.Sheets("진료내역")

                ' This must run before any cell is written, because it can hide the current row,
                ' insert a new one below and move Row forward by one.
                ysExistCheck(mcCode, Row)

                ' Columns are found by tag, so these writes do not depend on column order.
                Dim ColIndex = Function(tag As String) .Columns(tag).Index

                .Cells(Row, ColIndex("코드")).Value = mcCode
                .Cells(Row, ColIndex("명칭")).Value = miMyung
                .Cells(Row, ColIndex("G")).Value = "M"
                .Cells(Row, ColIndex("예")).Value = IIf(CurrentRecord.Weibgu = "1", "*", "")
                .Cells(Row, ColIndex("번호")).Value = "MC"
                .Cells(Row, ColIndex("User")).Value = _currentUser.ID

                '2015.09.10 추가
                .Cells(Row, ColIndex("전송")).Value = IIf(Trim(ysGubun) = "" Or Not (Trim(ysGubun) < "06" Or Trim(ysGubun) = "09") Or (WSREC.NonYn And Not JINSU) Or (Not WSREC.NonYn And JINSU), "N", "Y")

                ' The 전송 value set above is "Y" only when ysGubun is not blank, is below "06" or
                ' equals "09", and WSREC.NonYn agrees with JINSU; for example, ysGubun "07" gives
                ' "N".
                .Cells(Row, ColIndex("부서")).Value = ysGubun

                '2018.01.08 VB에서 C#(병원설정) 이관
                If WSREC.GumsaSebuLock = True Then
                    ' This runs before 지원 is written from miGubun.
                    If ysGubun = "03" Then
                        Call bjCodeSeek(ysGubun, miGubun, Hanbang)
                    End If
                End If

                .Cells(Row, ColIndex("지원")).Value = miGubun
                .Cells(Row, ColIndex("코드.")).Value = mcCode

                ' No mcSeq is passed, so mcSeq is first set to 0; the real value is written once
                ' nmcSeq is settled below.
                Call spreadSeqSet(PrescriptionSpread.Sheets("진료내역"), Row, Ymd)

                Dim ArrangeSeq As Integer = 0
                ' This reads back the 순번 that spreadSeqSet just stored.
                If IsNumeric(.Cells(Row, ColIndex("순번")).Value) Then
                    ArrangeSeq = .Cells(Row, ColIndex("순번")).Value
                End If

                '2015.11.03 보험전산 이관 추가 건
                If HisAdd = True Then
                    ' With HisAdd set and hmcSeq 0, nmcSeq keeps the value the caller passed in.
                    If hmcSeq > 0 Then nmcSeq = ArrangeSeq
                Else
                    nmcSeq = ArrangeSeq
                End If

                .Cells(Row, ColIndex("mcSeq")).Value = nmcSeq

                mcCheck = True

            End With
        End If
    End Function

    ''' <summary>
    ''' A non-zero 순번 already in the row is kept; otherwise the next value comes from a shared
    ''' counter. mcSeq is always overwritten with the argument, 0 by default.
    ''' </summary>
    Public Sub spreadSeqSet(sv As SheetView, Row As Integer, Ymd As String, Optional mcSeq As Integer = 0)
        Dim ArrangeSeq As Integer = 0
        With sv

            Dim ColIndex = Function(tag As String) .Columns(tag).Index

            '2015.11.18 본래 번호 설정이 여기서부터임
            If IsNumeric(.Cells(Row, ColIndex("순번")).Value) Then
                ArrangeSeq = .Cells(Row, ColIndex("순번")).Value
            End If

            If ArrangeSeq = 0 Then
                ' The counter is raised before use: if MAXJYSEQ is 7, the row gets 8 and the
                ' counter stays at 8.
                If Trim(CurrentRecord.Weibgu) = "1" And EmrInsuranceCode = 2 Then
                    Public_Main.MAXJISEQ += 1
                    ArrangeSeq = Public_Main.MAXJISEQ
                Else
                    Public_Main.MAXJYSEQ += 1
                    ArrangeSeq = Public_Main.MAXJYSEQ
                End If
            End If

            .Cells(Row, ColIndex("순번")).Value = ArrangeSeq
            .Cells(Row, ColIndex("mcSeq")).Value = mcSeq

        End With
    End Sub

    ''' <summary>
    ''' One match sets InCode and returns True. No match returns False and leaves InCode unchanged.
    ''' Several matches clear InCode, turn the cell into a two-column dropdown and still return
    ''' True, so callers tell this case apart by the empty InCode.
    ''' </summary>
    Private Function ysCodeNameSeek(seekCode As String, Ymd As String, nSheet As Integer, Row As Integer, Col As Integer, ByRef InCode As String) As Boolean

        '지입력된 코드 포함 모든 코드를 불러
        Dim comboList As List(Of (YsCode As String, YsName As String, Slip As String)) = YjRepository.GetYsComboValues(Ymd, seekCode, Hanbang, NotSelf)

        'YS코드에 대한 정보를 단 건 불러왔거나 일치하는 코드가 있는경우
        If comboList.Count = 1 Then
            InCode = comboList(0).YsCode
            Return True

            '일치하는 코드가 없는 경우
        ElseIf comboList.Count = 0 Then
            Return False

            '불러온 코드가 2개 이상인 경우
        Else
            InCode = ""

            With PrescriptionSpread.Sheets(nSheet)

                Dim ComboCode As GcComboBoxCellType = New GcComboBoxCellType
                ComboCode.ListColumns.Add("약수가코드")
                ComboCode.ListColumns.Add("약수가명칭")
                ComboCode.ListColumns.Item(0).Width = 70
                ComboCode.ListColumns.Item(1).Width = 600
                ComboCode.DropDown.Width = 670
                ComboCode.DropDownMaxHeight = 300
                ' The cell type is assigned before it is filled; the items are added to that same
                ' object.
                .Cells(Row, Col).CellType = ComboCode

                For i As Integer = 0 To comboList.Count - 1
                    Dim yItem = comboList(i)
                    ComboCode.Items.Add(New GrapeCity.Win.Spread.InputMan.CellType.ListItemInfo(yItem.YsCode, yItem.YsName))

                    ' Entries with Slip "1" are shown in blue; the colour goes on the item just
                    ' added, at the last index.
                    If yItem.Slip = "1" Then ComboCode.Items(ComboCode.Items.Count - 1).ForeColor = Color.Blue
                Next

            End With

            ' AutoItX sends Alt+Down to whatever has keyboard focus, which opens the dropdown only
            ' if the grid cell is focused at that moment.
            AutoIt.AutoItX.Send("!{Down}")
            Return True
        End If
    End Function

    ''' <summary>
    ''' Returns True and leaves the row alone when ysCode matches the code stored in 코드. (trimmed,
    ''' case-insensitive). Otherwise it writes ysCode to 코드 on a row prepared for it and returns
    ''' False.
    ''' </summary>
    Private Function ysExistCheck(ysCode As String, ByRef Row As Integer) As Boolean
        With PrescriptionSpread.Sheets("진료내역")

            Dim dcValue As Double = 0

            Double.TryParse(.CellX(Row, "Auto").Value, dcValue)
            Dim newCode As String = Trim(.CellX(Row, "코드.").Value)

            If UCase(Trim(ysCode)) <> UCase(Trim(newCode)) Then

                ' A positive Auto keeps the old row: its 코드 reverts to the stored code, DC becomes
                ' "1" and the row is hidden. A fresh row is then inserted below, and Row advances
                ' for the caller. A non-numeric Auto leaves dcValue at 0.
                If dcValue > 0 Then
                    .CellX(Row, "코드").Value = Trim(newCode)
                    .CellX(Row, "DC").Value = "1"

                    .Rows(Row).Visible = False
                    Row = Row + 1
                    .AddRows(Row, 1)

                    .CellX(Row, "코드").Value = Trim(ysCode)

                    ysExistCheck = False

                Else

                    ' A row that already held a code is cleared by removing it and inserting a
                    ' blank row at the same index; an empty row is reused as it is.
                    If Trim(newCode) <> "" Then

                        PrescriptionSpread.Focus()

                        .RemoveRows(Row, 1)
                        .AddRows(Row, 1)
                    End If
                    .CellX(Row, "코드").Value = Trim(ysCode)

                    ysExistCheck = False
                End If
            Else
                ysExistCheck = True
            End If
        End With
    End Function

    ''' <summary>
    ''' Returns "" on success or message text on failure. A blank Code is replaced by the row's 코드
    ''' value passed through NumFormat, and written back to column Col; Code is ByRef. The codes "N"
    ''' and "J" have their own messages, and any other non-empty ReadResult returns "N".
    ''' </summary>
    Public Function cbSpray(ByRef Code As String, Col As Integer, Row As Integer) As String
        Dim errStr As String = ""

        If Trim(Code) = "" Then
            With PrescriptionSpread.Sheets("진료내역")
                Dim ColIndex = Function(tag As String) .Columns(tag).Index
                Code = NumFormat(.Cells(Row, ColIndex("코드")).Value)
                .Cells(Row, Col).Value = Code
            End With
        End If

        Dim code2 As cspCalculateStructure.clsCalculateStructure.wysRecord = SprInput(New Prescription.Models.SprInputDto With {.ysCode = Code, .row = Row, .orderChk = "Y"})

        If Trim(code2.ReadResult) <> "" Then
            Select Case code2.ReadResult
                Case "N"
                    Return "입력하신 코드 '" & Code & "'는(은) 약수가자료에 등록되어있지 않습니다."

                Case "J"
                    Return "입력하신 코드 '" & Code & "'는(은) 사용 중지된 코드 입니다."

            End Select

            Return "N"
        End If

        ' A Dcode from the first lookup is entered on the next row with an empty orderChk. Its
        ' messages name the original Code, and an unlisted non-empty ReadResult here is ignored,
        ' so "" is returned.
        If Trim(code2.Dcode) <> "" Then

            code2 = SprInput(New Prescription.Models.SprInputDto With {.ysCode = code2.Dcode, .row = Row + 1, .orderChk = ""})

            If Trim(code2.ReadResult) <> "" Then
                Select Case code2.ReadResult
                    Case "N"
                        Return "입력하신 코드 '" & Code & "'는(은) 약수가자료에 등록되어있지 않습니다."

                    Case "J"
                        Return "입력하신 코드 '" & Code & "'는(은) 사용 중지된 코드 입니다."

                End Select

            End If

        End If

        Return ""

    End Function

    ''' <summary>
    ''' Dots are removed from the code before the query, and only the existence of a row matters, so
    ''' the ORDER BY does not change the result. On a hit the upper-cased code is looked up on the
    ''' row after SkSpread's last data row.
    ''' </summary>
    Private Function SkCheck(skCode As String) As Boolean
        ' The yyyyMMdd format lets the string comparison select records dated on or before the
        ' schedule date.
        Dim Ymd As String = Format(Public_Main.Schedule, "yyyyMMdd")
        Dim sql As String = " SELECT 1 FROM " & Tbl("sk")
        sql = sql & " WHERE sk_code = '" & Replace(Replace(skCode, ".", ""), "'", "''") & "' "
        sql = sql & " AND sk_ymd <= '" & Ymd & "' "
        sql = sql & " ORDER BY sk_ymd DESC "

        Dim DT As DataTable = My_SELECT(DbConnection, sql, WSREC.DBDir)
        If DT.Rows.Count = 0 Then
            SkCheck = False
        Else

            Dim rtnRow As Integer = Me.frmSkCodes.SkSpread.Sheets(0).GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
            skCode = UCase(skCode)
            Me.frmSkCodes.LookupSkCode(skCode, rtnRow, False, False, True, "", "")
            SkCheck = True
        End If

    End Function

    ''' <summary>
    ''' The prices are formatted with "#,###": 12345 becomes "12,345" and 0 becomes an empty cell.
    ''' </summary>
    Private Sub guChange(ysCode As String, Row As Integer, Gu As String, Ilto As Double, Chongto As Integer, Gasan As String)

        Dim tmpDnd As DangaStruct = dangaCalc(ysCode, Gu, Ilto, Chongto, Gasan)

        With PrescriptionSpread.Sheets("진료내역")
            .Cells(Row, .Columns("단가").Index).Value = Format(tmpDnd.inDanga, "#,###")                 '일투 금액재계산
            .Cells(Row, .Columns("점수").Index).Value = tmpDnd.ysDanga                             '일투 금액재계산
            .Cells(Row, .Columns("금액").Index).Value = Format(tmpDnd.inKumak, "#,###")                 '일투 금액재계산
        End With
    End Sub

    ''' <summary>
    ''' Finds the latest 'B' record dated strictly before the current record, for the same saup,
    ''' weibgu and chart, in a table chosen from the chart. Ymd is only set when a row exists.
    ''' </summary>
    Private Function LastYmdQuery(ByRef Ymd As String) As Boolean
        Dim table As String = modDataSeek.DDTABLESeek(CurrentRecord.Chart, Hanbang)
        Dim sql As String = " SELECT dd_ymd FROM " & table & " "
        sql = sql & " WHERE dd_saup = '" & Replace(CurrentRecord.Saup & "", "'", "''") & "' "
        sql = sql & " AND dd_weibgu = '" & Replace(CurrentRecord.Weibgu & "", "'", "''") & "' "
        sql = sql & " AND dd_chart = '" & Replace(CurrentRecord.Chart & "", "'", "''") & "' "
        sql = sql & " AND dd_gubun = 'B' "
        sql = sql & " AND dd_ymd < '" & Replace(CurrentRecord.Ymd & "", "'", "''") & "' "
        sql = sql & " ORDER BY dd_ymd desc"

        Dim DT As DataTable = My_SELECT(DbConnection, sql, WSREC.DBDir)
        If DT.Rows.Count = 0 Then
            DT = Nothing
            LastYmdQuery = False
        Else
            Ymd = Trim(DT.Rows(0).Item(0) & "")
            DT = Nothing
            LastYmdQuery = True
        End If
    End Function

    ''' <summary>
    ''' Repeat is read by position. Characters 1–2 go to HisYsRead, and characters 11–12 give
    ''' loadJin, falling back to CurrentRecord.Jinchal. Any non-blank text from character 3 on sets
    ''' repeatNmc. A blank Ymd is filled by LastYmdQuery, and the function returns False before
    ''' touching the sheet if none is found.
    ''' </summary>
    Public Function HisRepeat(Repeat As String, Chongto As Integer, Optional Ymd As String = "") As Boolean
        Dim Muhy As String = Trim(Public_Main.txt_Yewe.Text)
        Dim loadJin As String
        Dim repeatNmc As Boolean = False

        loadJin = Trim(Mid(Repeat, 11, 2))
        If loadJin = "" Then loadJin = CurrentRecord.Jinchal

        If Trim(Mid(Repeat, 3)) <> "" Then
            repeatNmc = True
        End If

        If Trim(Ymd) = "" Then
            If LastYmdQuery(Ymd) = False Then
                HisRepeat = False
                Exit Function
            End If
        End If

        With PrescriptionSpread.Sheets("진료내역")
            ' One row, the last holding data, is removed before loading, even if HisYsRead then
            ' fails.
            .RemoveRows(.GetLastNonEmptyRow(NonEmptyItemFlag.Data), 1)
        End With

        If HisYsRead(CurrentRecord.Chart, loadJin, CurrentRecord.Weibgu, CurrentRecord.Yuhyung, CurrentRecord.Saup,
                     CurrentRecord.Chojae, Ymd, Mid(Repeat, 1, 2), Chongto, Muhy, False,
                     False, "", "00", repeatNmc) = True Then
            HisRepeat = True
        Else
            HisRepeat = False
        End If
    End Function

    ''' <summary>
    ''' Returns True when Haesu differs from the count derived for the usage code, and False for a
    ''' blank code. The "13" prefix forms the br_code key, so "A1" looks up "13A1".
    ''' </summary>
    Public Function yongbupHaesuMistake(Yongbup As String, Haesu As Integer) As Boolean
        Dim toyakHaesu As Integer

        If Trim(Yongbup) = "" Then yongbupHaesuMistake = False : Exit Function


        toyakHaesu = yongbupHaesuSeek("13" & Yongbup, Haesu)

        If toyakHaesu <> Haesu Then
            yongbupHaesuMistake = True
        Else
            yongbupHaesuMistake = False
        End If
    End Function

    ''' <summary>
    ''' Falls back to Haesu when no br row exists or the pattern holds no "1", so those cases never
    ''' count as a mismatch.
    ''' </summary>
    Private Function yongbupHaesuSeek(Yongbup As String, Haesu As Integer) As Integer
        Dim toyakHaesu As Integer
        Dim DT As DataTable
        Dim sql As String

        sql = " SELECT br_toyak FROM  " & Tbl("br")
        sql = sql & "  WHERE br_code = '" & Replace(Yongbup, "'", "''") & "' "

        DT = My_SELECT(DbConnection, sql, WSREC.DBDir)
        If DT.Rows.Count = 0 Then
            yongbupHaesuSeek = Haesu
        Else
            toyakHaesu = toyakHaesuCalculate(Trim(DT.Rows(0).Item("br_toyak") & ""))
            If toyakHaesu = 0 Then
                toyakHaesu = Haesu
            End If
            yongbupHaesuSeek = toyakHaesu
        End If
        DT = Nothing
    End Function

    ''' <summary>
    ''' Counts the characters equal to "1": "1010" gives 2, and an empty pattern gives 0.
    ''' </summary>
    Private Function toyakHaesuCalculate(brToyak As String) As Integer
        Dim temp As Integer = 0

        For i As Integer = 1 To Len(brToyak)
            If Mid(brToyak, i, 1) = "1" Then
                temp = temp + 1
            End If
        Next
        toyakHaesuCalculate = temp
    End Function

    ''' <summary>
    ''' Collects the rows from 0 to the last data row whose cell in the active column is selected;
    ''' selected rows below the data are ignored.
    ''' </summary>
    Private Function Get_BlockedRowList(Sv As SheetView) As List(Of Integer)
        Get_BlockedRowList = New List(Of Integer)
        With Sv
            For k As Integer = 0 To .GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                If .IsSelected(k, .ActiveColumnIndex) Then
                    Get_BlockedRowList.Add(k)
                End If
            Next
        End With
    End Function

    ''' <summary>
    ''' ContextClick takes every data row. Indices run upward, and each one has Nexti subtracted
    ''' after it is passed to oneDelete; if Nexti counts the rows already removed, selected rows 2
    ''' and 5 are deleted at 2 and then 4.
    ''' </summary>
    Private Sub MultiBlockDelete(Optional ContextClick As Boolean = False)
        Dim nSv As SheetView = PrescriptionSpread.Sheets("진료내역")
        Dim selList As List(Of Integer) = New List(Of Integer)

        If ContextClick = True Then
            For k As Integer = 0 To nSv.GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                selList.Add(k)
            Next
        Else
            selList = Get_BlockedRowList(PrescriptionSpread.Sheets("진료내역"))
        End If
        Dim Nexti As Integer = 0
        For i As Integer = 0 To selList.Count - 1
            Dim delResults As Integer = selList.Item(i)
            delResults = delResults - Nexti
            oneDelete(delResults, True, Nexti)
        Next

        ' Once no data row remains, the running totals SCHONGTO and SHAESU are reset to 0.
        LeaveRow(CurrentRecord, False, True)

        If nSv.GetLastNonEmptyRow(NonEmptyItemFlag.Data) = -1 Then
            Public_Main.SCHONGTO = 0
            Public_Main.SHAESU = 0
        End If

    End Sub

    ''' <summary>
    ''' Moves the active cell, in the same column, to the first visible row below tRow, skipping
    ''' hidden rows such as those hidden by ysExistCheck; if there is none, the active cell stays
    ''' where it is.
    ''' </summary>
    Private Sub VisibleFocus(tRow As Integer)
        With PrescriptionSpread.ActiveSheet


            For ii As Integer = tRow + 1 To .RowCount - 1
                If .Rows(ii).Visible Then
                    .SetActiveCell(ii, .ActiveColumnIndex)
                    Exit For
                End If
            Next

        End With
    End Sub
End Class
