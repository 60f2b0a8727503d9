Option Strict Off
Option Explicit On

Imports ComPublic.Prescription.Models
Imports cspModels.Jinryo
Imports cspModCommon
Imports cspModComSpread
Imports cspCalculateStructure
Imports FarPoint.Win.Spread

Partial Public Class frmPrescriptions
    Inherits System.Windows.Forms.UserControl
    Implements IByEntrySettingsObserver, IHCheop


    ''' <summary>
    ''' Builds dose-reduction entries for one order item from the jyreduce rows that match both
    ''' jyAuto and jrAuto. Only rows whose original daily dose (OIlto) is above the current one are
    ''' appended to the caller's list. Nothing is appended when the query returns no rows.
    ''' </summary>
    Private Sub jyReduceChk(jyAuto As Integer, ysCode As String,
                            jyName As String,
                            ByRef jyRDataList As List(Of jyrData),
                            Gu As String,
                            WeCode As String,
                            churi As Integer,
                            jrAuto As Integer)
        Dim SQL As String = String.Format(" SELECT * FROM jyreduce WHERE jyr_jyauto = {0} and jyr_jrauto = {1} ", jyAuto, jrAuto)
        Dim dbData As IEnumerable(Of cspModels.Jinryo.JyReduce) = DpQuery(Of JyReduce)(modCommon.DbConnection, SQL, Nothing, DBNAME & CurrentRecord.Saup)

        If dbData.Count > 0 Then
            For Each jyRed As JyReduce In dbData
                Dim jyrDatas As New jyrData
                jyrDatas.jyAuto = jyAuto
                jyrDatas.jyCode = ysCode
                jyrDatas.jyName = jyName

                jyrDatas.jyIlto = jyRed.Ilto
                jyrDatas.jyHaesu = jyRed.Haesu
                jyrDatas.jyYongbup = jyRed.Yongbup

                jyrDatas.jyoilto = jyRed.OIlto
                jyrDatas.jyoHaesu = jyRed.OHaesu
                jyrDatas.jyoYongbup = jyRed.Yongbup
                jyrDatas.jyOrderday = jyRed.Ymd

                jyrDatas.Gu = Gu
                jyrDatas.WeCode = WeCode

                jyrDatas.Churi = churi


                ' Keeps only actual reductions. For example, OIlto 3 and Ilto 2 gives 1 and the
                ' entry is added, while equal doses give 0 and it is skipped.
                If jyRed.OIlto - jyRed.Ilto > 0 Then
                    jyRDataList.Add(jyrDatas)
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Writes the grouped reduction entries onto the "DC 처방" sheet, starting at Row. Row is passed
    ''' ByVal, so the caller's row index does not move.
    ''' </summary>
    Private Sub jyReduceShow(jyrListDic As Dictionary(Of Integer, List(Of jyrData)), Row As Integer)
        ' Keys are looked up as 0 through Count-1, so an entry stored under any other key is never
        ' shown.
        For i As Integer = 0 To jyrListDic.Count - 1
            Dim SheetViewWith As SheetView = PrescriptionSpread.Sheets("DC 처방")
            ' Only the first pass adds the "감량처방" header, moves one row down, grows the sheet by
            ' 100 rows if needed and sets the checkbox type on column P.
            If i = 0 Then
                AppendItemRow("감량처방", Color.Red, Color.FromArgb(252, 228, 214))

                Row += 1
                If SheetViewWith.RowCount <= Row Then SheetViewWith.RowCount += 100

                SheetViewWith.Columns("P").CellType = Make_SpreadChkCellType(True, ChkYellow1, ChkYellow0, ChkYellow1)
            End If
            If jyrListDic.ContainsKey(i) Then
                For Each jyrd As jyrData In jyrListDic.Item(i)
                    CellX(SheetViewWith, Row, "코드").Value = jyrd.jyCode
                    CellX(SheetViewWith, Row, "명칭").Value = jyrd.jyName
                    CellX(SheetViewWith, Row, "G").Value = jyrd.Gu
                    CellX(SheetViewWith, Row, "예").Value = jyrd.WeCode
                    CellX(SheetViewWith, Row, "D").Value = ""
                    ' Shows the amount reduced rather than the new dose. For example, an original
                    ' 3.0 and a current 2.5 display as "0.5000".
                    CellX(SheetViewWith, Row, "일투").Value = Format(jyrd.jyoilto - jyrd.jyIlto, "#,##0.0000")
                    CellX(SheetViewWith, Row, "P").Value = jyrd.Churi


                    ' Locks the processed flag so it cannot be ticked on these rows.
                    CellX(SheetViewWith, Row, "P").Locked = True

                    ' Assumes an eight-digit order day, so 12345678 becomes "1234-56-78". A
                    ' shorter value gives missing pieces.
                    CellX(SheetViewWith, Row, "OrderDay").Value = Microsoft.VisualBasic.Left(jyrd.jyOrderday, 4) & "-" & Mid(jyrd.jyOrderday, 5, 2) & "-" & Mid(jyrd.jyOrderday, 7, 2)
                    Row += 1
                Next
            End If
        Next
    End Sub
    ''' <summary>
    ''' Fills the OrderDay sheet with the chart's items that were first ordered on the current date,
    ''' then colours the sheet tab according to whether any were found.
    ''' </summary>
    Private Sub orderDayList()
        Dim rs As DataTable
        Dim SQL As String
        Dim TableName As String

        ' The item table is JYTABLE plus the year-month prefix of CurrentRecord.Ymd, so only that
        ' month's table is searched.
        TableName = JYTABLE & Microsoft.VisualBasic.Left(CurrentRecord.Ymd, 6)

        PrescriptionSpread.Sheets("OrderDay").RowCount = 0

        SQL = " SELECT * FROM " & TableName & " "
        SQL = SQL & " WHERE jy_saup = '" & CurrentRecord.Saup & "' "
        SQL = SQL & " AND jy_weibgu = '" & CurrentRecord.Weibgu & "' "
        SQL = SQL & " AND jy_chart = '" & CurrentRecord.Chart & "' "
        SQL = SQL & " AND jy_yuhyung = '" & CurrentRecord.Yuhyung & "' "
        SQL = SQL & " AND jy_jinchal = '" & CurrentRecord.Jinchal & "' "
        ' Requiring jy_ymd = jy_orderday keeps only rows entered on their own order day, not later
        ' carry-overs.
        SQL = SQL & " AND jy_ymd = jy_orderday "
        SQL = SQL & " AND jy_orderday = '" & CurrentRecord.Ymd & "' "

        ' On 병동등록, unless the always-show-DC setting is on, discontinued rows are hidden except
        ' those with jy_bs 1 or 2 or jy_etc21 = '1'.
        If PGNAME = "병동등록" And modCommon.WSREC.ByEntryAlwaysShowDC = False Then
            SQL &= " AND (
                    jy_dc <> '1' 
                    OR (jy_dc = '1' AND (jy_bs IN ('1', '2') OR jy_etc21 = '1'))
                   )"
        End If
        SQL = SQL & " ORDER BY jy_ymd ASC, jy_auto ASC, jy_dcdate ASC "

        rs = My_SELECT(DbConnection, SQL, DBNAME & CurrentRecord.Saup)

        If rs.Rows.Count > 0 Then

            SheetTabColor("OrderDay", Color.Magenta)

            With PrescriptionSpread.Sheets("OrderDay")
                ' Sizes the sheet to the result count before writing, because rows are addressed
                ' by index i.
                .RowCount = rs.Rows.Count
                Dim cIdx As Func(Of String, Integer) = GetIndexClosure(PrescriptionSpread.Sheets("OrderDay"))

                Dim i = 0
                For Each rw As DataRow In rs.Rows
                    Dim jyrs As New clsCalculateStructure.jyRecord

                    jyrs.Auto = rw.Item("jy_auto")
                    jyrs.jrAuto = rw.Item("jy_jrauto")
                    jyrs.OldJyAuto = jyrs.Auto
                    jyrs.Dup = rw.Item("jy_dup")
                    jyrs.OldJy = jyrs.Dup
                    jyrs.Ymd = Trim(rw.Item("jy_orderday") & "")
                    jyrs.ysCode = Trim(rw.Item("jy_yscode") & "")
                    jyrs.Myung = Trim(rw.Item("jy_myung") & "")
                    jyrs.Gu = Trim(rw.Item("jy_gu") & "")
                    jyrs.Wecode = Trim(rw.Item("jy_wecode") & "")
                    jyrs.Ilto = CDec(rw.Item("jy_ilto"))
                    jyrs.Haesu = rw.Item("jy_haesu")
                    jyrs.Chongto = rw.Item("jy_orderchongto")
                    jyrs.Htoyak = rw.Item("jy_htoyak")
                    jyrs.Yongbup = GetStr(Trim(rw.Item("jy_yongbup") & ""))
                    jyrs.Chamgo = Trim(rw.Item("jy_chamgo") & "")
                    jyrs.hCode = Trim(rw.Item("jy_hcode") & "")
                    jyrs.mCode = Trim(rw.Item("jy_mcode") & "")
                    jyrs.Bs = Trim(rw.Item("jy_bs") & "")
                    jyrs.Username = Trim(rw.Item("jy_username") & "")
                    jyrs.Jy5 = Trim(rw.Item("jy_etc2") & "")
                    jyrs.DC = Trim(rw.Item("jy_dc") & "")
                    If Hanbang Then
                        jyrs.Basis = Trim(rw.Item("jy_basis") & "")
                        jyrs.seCode = Trim(rw.Item("jy_secode") & "")
                        jyrs.Chim = Trim(rw.Item("jy_chim") & "")
                        jyrs.Hyul1 = Trim(rw.Item("jy_hyul1") & "")
                        jyrs.Hyul2 = Trim(rw.Item("jy_hyul2") & "")
                        jyrs.Hyul3 = Trim(rw.Item("jy_hyul3") & "")
                        .Cells(i, cIdx("가감")).Value = BasisMyungSetting(jyrs.Basis)
                        .Cells(i, cIdx("가감코드")).Value = jyrs.seCode
                        .Cells(i, cIdx("침술")).Value = ChimMyungSetting(jyrs.Chim)
                        .Cells(i, cIdx("혈1")).Value = HyulHMyungSetting(jyrs.Hyul1)
                        .Cells(i, cIdx("혈2")).Value = HyulHMyungSetting(jyrs.Hyul2)
                        .Cells(i, cIdx("혈3")).Value = HyulHMyungSetting(jyrs.Hyul3)
                    End If
                    ' The date goes only on the first row, since every row shares the same order
                    ' day.
                    If i = 0 Then
                        .Cells(i, cIdx("일자")).Value = Format(Val(jyrs.Ymd), "0000-00-00")
                    End If
                    .Cells(i, cIdx("코드")).Value = jyrs.ysCode
                    .Cells(i, cIdx("명칭")).Value = jyrs.Myung
                    .Cells(i, cIdx("G")).Value = jyrs.Gu
                    .Cells(i, cIdx("예")).Value = jyrs.Wecode
                    .Cells(i, cIdx("일투")).Value = Format(RoundD(jyrs.Ilto), "##,##0.0000")
                    .Cells(i, cIdx("D")).Value = jyrs.Haesu
                    .Cells(i, cIdx("총투")).Value = jyrs.Chongto
                    .Cells(i, cIdx("용법")).Value = jyrs.Yongbup
                    .Cells(i, cIdx("참고사항")).Value = jyrs.Chamgo
                    .Cells(i, cIdx("User")).Value = jyrs.Username
                    .Cells(i, cIdx("처방일시")).Value = Format(Val(jyrs.Jy5), "0000-00-00 00:00:00")
                    ' Discontinued rows are shown in red across every column instead of being
                    ' dropped.
                    If Trim(jyrs.DC) = "1" Then
                        .Cells(i, 0, i, .ColumnCount - 1).ForeColor = Color.Red
                    End If
                    i += 1
                Next
            End With
        Else
            ' Resets the tab colour to its default when the query finds nothing.
            SheetTabColor("OrderDay")
        End If

        rs = Nothing
    End Sub
    ''' <summary>
    ''' Enters each code from the array as a new order row.
    ''' </summary>
    Public Sub DRGYsAdd(ysCodes As String())

        ' Starts at index 1, so element 0 of the array is never entered.
        For i = 1 To UBound(ysCodes)
            Dim sheetViewWith As SheetView = PrescriptionSpread.Sheets("진료내역")

            Dim wysrd As clsCalculateStructure.wysRecord = SprInput(New SprInputDto() With {.ysCode = ysCodes(i), .row = -1, .orderChk = "Y"})
            ' When the entered item carries a Dcode, that code is entered as its own row straight
            ' after.
            If Trim(wysrd.Dcode) <> "" Then
                SprInput(New SprInputDto() With {.ysCode = wysrd.Dcode, .row = -1, .orderChk = "Y"})
            End If

            ' Leaves the row and restores focus after every code, before the next one is entered.
            LeaveRow(CurrentRecord, False)
            LastFocus()
        Next

    End Sub
    ''' <summary>
    ''' Sets the night flag (야) on rows whose 항 is 05 or 08, whose 약구 is 1 or 2 and whose 심. column
    ''' is Y. Rows failing any of these tests are left untouched.
    ''' </summary>
    Public Sub SusulSimyaCheck(Chojae As String)
        Dim StrGu08 As String = ""
        Dim StrGu030405 As String = ""
        Dim StrSimYa As String = ""

        Dim sheetViewWith As SheetView = PrescriptionSpread.Sheets("진료내역")
        Dim cIdx As Func(Of String, Integer) = GetIndexClosure(sheetViewWith)
        For i As Integer = 0 To sheetViewWith.GetLastNonEmptyRow(NonEmptyItemFlag.Data)

            StrGu030405 = Trim(sheetViewWith.Cells(i, cIdx("항")).Value)
            StrGu08 = Trim(sheetViewWith.Cells(i, cIdx("약구")).Value)
            StrSimYa = Trim(sheetViewWith.Cells(i, cIdx("심.")).Value)

            If (Trim(StrGu030405) = "05" Or Trim(StrGu030405) = "08") And (Trim(StrGu08) = "1" Or Trim(StrGu08) = "2") Then
                ' For example, Weibgu "1" with Chojae "4" gives 야 = 1, while Weibgu "2" with
                ' Chojae "2" falls to the Else branch and gives 0.
                If Trim(CurrentRecord.Weibgu) = "2" And (Trim(Chojae) = "3" Or Trim(Chojae) = "4") Then
                    If UCase(StrSimYa) = "Y" Then sheetViewWith.Cells(i, cIdx("야")).Value = 1
                ElseIf Trim(CurrentRecord.Weibgu) = "1" And (Trim(Chojae) = "2" Or Trim(Chojae) = "4" Or Trim(Chojae) = "6") Then
                    If UCase(StrSimYa) = "Y" Then sheetViewWith.Cells(i, cIdx("야")).Value = 1
                Else
                    If UCase(StrSimYa) = "Y" Then sheetViewWith.Cells(i, cIdx("야")).Value = 0
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Stores the visible free-text lines of 진료내역 as chgubun '3' rows in the JCTABLE month table.
    ''' The suffix comes from the first six characters of the Ymd argument.
    ''' </summary>
    Public Sub JungsangSave(JrAuto As Double, Ymd As String, ByRef dup As Integer)
        If UCase(Trim(WSREC.Setup60)) <> "J" Then   '처방2줄출력은 정상/추가 구분 안함
            Dim sheetViewWith As SheetView = PrescriptionSpread.Sheets("진료내역")
            With sheetViewWith
                Dim rd As New List(Of Tuple(Of Integer, String))
                Dim lastRow As Integer = .GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                For RowIdx As Integer = 0 To lastRow
                    Dim Auto As Long = Val(CellX(sheetViewWith, RowIdx, "Auto").Value)
                    Dim ysCode As String = Trim(CellX(sheetViewWith, RowIdx, "코드").Value)
                    Dim DC As String = Trim(CellX(sheetViewWith, RowIdx, "DC").Value)
                    Dim Myung As String = RTrim(CellX(sheetViewWith, RowIdx, "명칭").Value)
                    ' A free-text line has no saved Auto, no code and a name, is not DC and is
                    ' visible.
                    If Auto <= 0 AndAlso ysCode = "" AndAlso DC <> "1" AndAlso Myung <> "" AndAlso .Rows(RowIdx).Visible Then
                        ' Numbering continues from the caller's dup and is returned through ByRef.
                        ' For example, dup 3 with two lines assigns 4 and 5 and leaves dup at 5.
                        dup += 1
                        rd.Add(Tuple.Create(dup, Myung))
                    End If
                Next
                If rd.Count > 0 Then '추가처방이 있으면.....
                    For Each dTuple In rd
                        ' MySQL REPLACE deletes any existing row with the same unique key before
                        ' inserting, so saving again overwrites instead of duplicating.
                        Dim SQL As String = (" 
REPLACE INTO {0}{1} (
  jc_jrauto, jc_saup, jc_weibgu, jc_chart, jc_yuhyung, jc_jinchal, 
  jc_dd, jc_ymd, jc_dup, jc_chgubun, jc_spgubun, jc_spcode, 
  jc_yscode, jc_jydup, jc_chamgo, jc_username, jc_indate 
) VALUES ( 
{2}, '{3}', '{4}', '{5}', '{6}', '{7}',
'{8}', '{9}', {10}, '3', '', '', 
'', 0, '{11}', '{12}', DATE_FORMAT(now(),'%Y%m%d%H%i%s')) ")

                        SQL = String.Format(SQL, JCTABLE, Mid(Ymd, 1, 6), JrAuto, CurrentRecord.Saup, CurrentRecord.Weibgu, CurrentRecord.Chart, CurrentRecord.Yuhyung, CurrentRecord.Jinchal,
                                            CurrentRecord.Dd, CurrentRecord.Ymd, dTuple.Item1, GetStr(dTuple.Item2), _currentUser.ID)
                        My_EXECUTE(DbConnection, SQL, DBNAME & CurrentRecord.Saup)
                    Next
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Returns values through its ByRef arguments from non-DC rows of 진료내역. The scan stops at the
    ''' first row whose 항 plus 목 starts with "13". Otherwise the arguments hold the last non-DC row
    ''' scanned, and they stay unchanged if no such row exists.
    ''' </summary>
    Public Sub Find_IR(ByRef ysCode As String, ByRef ilto As String, ByRef Chasu As String, ByRef hmcode As String)
        With PrescriptionSpread.Sheets("진료내역")
            For i As Integer = 0 To .GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                If Trim(.Cells(i, .Columns("DC").Index).Value) <> "1" Then
                    ysCode = Trim(.Cells(i, .Columns("코드").Index).Value)
                    ' ilto receives the first three characters of the code, not a dose.
                    ilto = Microsoft.VisualBasic.Left(Trim(.Cells(i, .Columns("코드").Index).Value), 3)
                    Chasu = Trim(.Cells(i, .Columns("접종차수").Index).Value)
                    hmcode = Trim(.Cells(i, .Columns("항").Index).Value)
                    hmcode = hmcode & Trim(.Cells(i, .Columns("목").Index).Value)
                    If Microsoft.VisualBasic.Left(hmcode, 2) = "13" Then Exit For
                End If
            Next
        End With
    End Sub

    ''' <summary>
    ''' Reports whether any visible, non-DC row with a code already has the given 항/목 pair.
    ''' </summary>
    Public Function IRYsDupChk(ysCode As String, hmCode As String) As Boolean
        With PrescriptionSpread.Sheets("진료내역")
            For i As Integer = 0 To .GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                Dim ysCode1 = Trim(.Cells(i, .Columns("코드").Index).Value)
                Dim gu = Trim(.Cells(i, .Columns("G").Index).Value)
                Dim hCode = Trim(.Cells(i, .Columns("항").Index).Value)
                Dim mCode = Trim(.Cells(i, .Columns("목").Index).Value)
                Dim DC = Trim(.Cells(i, .Columns("DC").Index).Value)

                If .Rows(i).Visible And DC <> "1" And ysCode1 <> "" Then
                    ' hmCode is read as two characters of 항 followed by two of 목. For example,
                    ' "1301" matches 항 "13" with 목 "01".
                    If Microsoft.VisualBasic.Left(hmCode, 2) = hCode Then
                        If Mid(hmCode, 3, 2) = mCode Then
                            IRYsDupChk = True
                            Exit Function
                        End If
                    End If
                End If
            Next
        End With
        IRYsDupChk = False
    End Function
End Class
