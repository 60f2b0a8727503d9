Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports cspCalculateStructure.clsCalculateStructure
Imports cspModCommon.ActingRecordChecker
Imports cspModCommon.modCommon
Imports cspModComSpread.modComSpread


Partial Public Class frmPrescriptions
    Inherits System.Windows.Forms.UserControl

    Private Sub hCodeSeek(SheetName As String)

        ' The target sheet is emptied first so that rows from an earlier fill do not remain below
        ' the rows written now.
        PrescriptionSpread.Sheets(SheetName).RowCount = 0

        ' Columns of the "진료내역" source sheet are found by tag text through 변환, which wraps the
        ' resolver's GetColumnIndex, so reads depend on column tags rather than fixed positions.
        With New TagIndexResolver(Nothing)
            .Sheet = PrescriptionSpread.Sheets("진료내역")

            ' MaxRow is the last source row with data; if the sheet reports no such row (-1), the
            ' target gets zero rows and the loop does not run.
            Dim MaxRow = .Sheet.GetLastNonEmptyRow(NonEmptyItemFlag.Data)
            Dim rowCount = 0
            Dim 변환 = New TagStrFunc(Of String, Integer)(AddressOf .GetColumnIndex)

            ' The target is sized for the worst case of one output row per source row; the surplus
            ' is trimmed after the loop.
            PrescriptionSpread.Sheets(SheetName).RowCount = MaxRow + 1
            For ii = 0 To MaxRow
                Dim pbunho = Trim(.Sheet.Cells(ii, 변환("부서")).Value)
                Dim 항 = Trim(.Sheet.Cells(ii, 변환("항")).Value)

                Dim jrY = New jyRecord

                ' Hanbang chooses which group of sheet names is filtered and which extra fields
                ' are read; a sheet name not matched by any Case keeps every source row.
                If Hanbang Then
                    Select Case SheetName
                        Case "한방투약처방"
                            ' Because the test joins the two inequalities with And, a row is
                            ' skipped only when both fail: a row with 항 "02" and 부서 "01" is still
                            ' kept.
                            If 항 <> "03" And pbunho <> "01" Then
                                Continue For
                            End If
                        Case "한방시술료"
                            If 항 <> "04" Then
                                Continue For
                            End If
                        Case "한방검사료"
                            ' As above, a row passes with either 항 "05" or 부서 "03".
                            If 항 <> "05" And pbunho <> "03" Then
                                Continue For
                            End If
                    End Select

                    jrY.Basis = Strings.Left(.Sheet.Cells(ii, 변환("가감")).Value, 1)
                    jrY.seCode = Trim(.Sheet.Cells(ii, 변환("가감코드")).Value)
                    jrY.Chim = Strings.Left(.Sheet.Cells(ii, 변환("침술")).Value, 1)

                    Get_Hyul(Trim(.Sheet.Cells(ii, 변환("혈1")).Value), jrY.Hyul1, "", "|")
                    Get_Hyul(Trim(.Sheet.Cells(ii, 변환("혈2")).Value), jrY.Hyul2, "", "|")
                    Get_Hyul(Trim(.Sheet.Cells(ii, 변환("혈3")).Value), jrY.Hyul3, "", "|")
                    ' The 야 cell is a check value here, so only True gives "Y" and anything else
                    ' gives an empty flag.
                    jrY.Simya = IIf(.Sheet.Cells(ii, 변환("야")).Value = True, "Y", "")
                Else
                    Select Case SheetName
                        Case "처치및수술"
                            If 항 <> "08" Then
                                Continue For
                            End If
                        Case "검사"
                            If 항 <> "09" And pbunho <> "03" Then
                                Continue For
                            End If
                        Case "방사선"
                            ' A row is kept when 항 is "10", "11" or "12", or when 부서 is "05" or
                            ' "09"; every one of the five tests must hold for it to be skipped.
                            If 항 <> "10" And 항 <> "11" And 항 <> "12" And pbunho <> "05" And pbunho <> "09" Then
                                Continue For
                            End If
                        Case "투석"
                            ' Dialysis rows are picked by department alone and 항 is ignored.
                            If pbunho <> "20" Then
                                Continue For
                            End If
                    End Select

                    ' Outside the Hanbang branch, 야 holds a number: 1 gives "Y", 2 gives "S", and
                    ' anything else, including text that Val reads as 0, gives an empty flag.
                    Select Case Val(.Sheet.Cells(ii, 변환("야")).Value)
                        Case 1
                            jrY.Simya = "Y"
                        Case 2
                            jrY.Simya = "S"
                        Case Else
                            jrY.Simya = ""
                    End Select
                End If

                ' The following fields are read for every kept row, whichever branch filtered it.
                jrY.ysCode = Trim(.Sheet.Cells(ii, 변환("코드")).Value)
                jrY.Myung = Trim(.Sheet.Cells(ii, 변환("명칭")).Value)
                jrY.Gu = Strings.Left(Trim(.Sheet.Cells(ii, 변환("G")).Value), 1)
                jrY.Wecode = Trim(.Sheet.Cells(ii, 변환("예")).Value)
                jrY.Ilto = CDbl(NumericV(.Sheet.Cells(ii, 변환("일투")), 1))
                jrY.Ilto = RoundD(jrY.Ilto, 2, False, "")
                jrY.Haesu = CInt(NumericV(.Sheet.Cells(ii, 변환("D")), 0))
                jrY.Chongto = CInt(NumericV(.Sheet.Cells(ii, 변환("총")), 1))
                jrY.Yongbup = Trim(.Sheet.Cells(ii, 변환("용법")).Value)
                jrY.gsChk = IIf(.Sheet.Cells(ii, 변환("검")).Value, "Y", "")
                jrY.Danga = CDbl(NumericV(.Sheet.Cells(ii, 변환("단가")), 0))
                jrY.Chamgo = Trim(.Sheet.Cells(ii, 변환("참고사항")).Value)
                jrY.Extendcode = Trim(.Sheet.Cells(ii, 변환("확인코드")).Value)
                ' The integer 번호 value is written back to the source cell, so that column holds
                ' the converted number after this pass.
                jrY.Gyobu = CInt(NumericV(.Sheet.Cells(ii, 변환("번호")), 0))
                .Sheet.Cells(ii, 변환("번호")).Value = jrY.Gyobu
                jrY.Username = Trim(.Sheet.Cells(ii, 변환("User")).Value)

                ' hCodeDisplay receives both the compact output index rowCount and the source row
                ' ii.
                hCodeDisplay(SheetName, rowCount, jrY, ii, True)

                ' rowCount advances only for rows that reached this point, so skipped rows leave
                ' no gaps in the target sheet.
                rowCount += 1

            Next
            With PrescriptionSpread.Sheets(SheetName)
                ' The row count is cut back to the last row that received data, which removes the
                ' spare rows reserved before the loop.
                .RowCount = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
            End With
        End With

    End Sub

    ''' <summary>
    ''' Reads the order rows of the current patient record for one date, under the acting filters
    ''' and sort order, and turns each row into a jyRecord.
    ''' </summary>
    Private Function GetActingJys(ymd As String) As List(Of jyRecord)
        Dim result As New List(Of jyRecord)

        Dim aList = ""
        ' The table is chosen by the first six characters of ymd, so an eight-character date
        ' string selects its month's table.
        Dim jyTableName = JYTABLE & Strings.Left(ymd, 6)
        ' The code-master table used in the exclusion subquery depends on Hanbang.
        Dim YsTable = WSREC.DBDir & "." & If(Hanbang, "hys", "ys")

        ' aList is filled by GetList_ActingSetting and, when not empty, is added in parentheses as
        ' an extra condition.
        GetList_ActingSetting(Hanbang, aList)

        Dim Myquery = " SELECT jy_saup, jy_auto, jy_jrauto, jy_yuhyung, jy_jinchal, jy_dup, " &
                    "jy_yscode, jy_myung, jy_gu, jy_wecode, jy_ilto, jy_haesu, jy_chongto, " &
                    "jy_htoyak, jy_yongbup, jy_chamgo, jy_hcode, jy_mcode, jy_bs, jy_bilto, jy_etc1, jy_etc24 " &
                    "FROM " & jyTableName & " "

        Myquery &= " WHERE jy_saup = '" & CurrentRecord.Saup & "' "
        Myquery &= " And jy_weibgu = '" & CurrentRecord.Weibgu & "' "
        Myquery &= " And jy_chart = '" & CurrentRecord.Chart & "' "
        Myquery &= " And jy_yuhyung = '" & CurrentRecord.Yuhyung & "' "
        Myquery &= " And jy_jinchal = '" & CurrentRecord.Jinchal & "' "
        Myquery &= " And jy_ymd = '" & ymd & "' "
        Myquery &= " AND jy_gu <> 'M' "
        Myquery &= " AND jy_yscode <> '' "
        Myquery &= " AND jy_dc <> '1' "
        ' Codes marked ys_notacting = '1' in the master table are excluded by comparing the EXISTS
        ' result with 0.
        Myquery &= " AND EXISTS(SELECT ys_code FROM " & YsTable & " WHERE ys_code = jy_yscode AND ys_notacting ='1') = 0"

        If Hanbang = False Then
            ' For non-Hanbang records, rows with 항 "03" or "04" are dropped only when they have no
            ' jy_wecode.
            Myquery &= " AND NOT(jy_hcode IN ('03', '04') AND jy_wecode = '') "
        End If
        If aList <> "" Then
            Myquery &= " AND (" & aList & ") "
        End If
        ' Under the 병동등록 program only rows with jy_bs = '1' are returned.
        If PGNAME = "병동등록" Then
            Myquery &= " AND jy_bs = '1' "
        End If
        ' When Setup2 starts with "Y" (either case), rows are sorted by item and code; otherwise
        ' they keep their jy_dup order.
        If UCase(Strings.Left(WSREC.Setup2, 1)) = "Y" Then
            Myquery &= " ORDER BY jy_hcode, jy_mcode ASC, jy_yscode ASC "
        Else
            Myquery &= " ORDER BY jy_dup ASC "
        End If
        Using Reader = My_Reader(DbConnection, Myquery, DBNAME & CurrentRecord.Saup)
            Do While Reader.Read()
                Dim jy = New jyRecord()
                ' Numeric columns are converted directly, so a null value in them cannot be
                ' converted; text columns are joined with "" first, which turns a null into an
                ' empty string before Trim.
                jy.Auto = CDbl(Reader("jy_auto"))
                jy.jrAuto = CDbl(Reader("jy_jrauto"))
                jy.Saup = Trim(Reader("jy_saup") & "")
                jy.Yuhyung = Trim(Reader("jy_yuhyung") & "")
                jy.Jinchal = Trim(Reader("jy_jinchal") & "")

                ' OldJyAuto and OldJy hold copies of Auto and Dup as they were read.
                jy.OldJyAuto = CInt(jy.Auto)
                jy.Dup = CInt(Reader("jy_dup"))
                jy.OldJy = jy.Dup
                jy.ysCode = Trim(Reader("jy_yscode") & "")
                jy.Myung = Trim(Reader("jy_myung") & "")
                jy.Gu = Trim(Reader("jy_gu") & "")
                jy.Wecode = Trim(Reader("jy_wecode") & "")
                jy.Ilto = CType(Reader("jy_ilto"), Decimal)
                jy.Haesu = CInt(Reader("jy_haesu"))
                jy.Chongto = CInt(Reader("jy_chongto"))
                jy.Htoyak = CDbl(Reader("jy_htoyak"))
                jy.Yongbup = GetStr(Trim(Reader("jy_yongbup") & ""), 0)
                jy.Chamgo = Trim(Reader("jy_chamgo") & "")

                jy.hCode = Trim(Reader("jy_hcode") & "")
                jy.mCode = Trim(Reader("jy_mcode") & "")
                jy.Bs = Trim(Reader("jy_bs") & "")
                jy.Jy11 = Reader("jy_bilto")
                ' jy_etc1 holds tab-separated parts; Jy12 and Jy13 are set only when there are at
                ' least two, so "A" + tab + "B" gives "A" and "B", while a value with no tab
                ' leaves both empty.
                Dim Strs = Split(Trim(Reader("jy_etc1") & ""), vbTab)
                jy.Jy12 = ""
                jy.Jy13 = ""
                If UBound(Strs) > 0 Then
                    jy.Jy12 = Strs(0)
                    jy.Jy13 = Strs(1)
                End If
                jy.ActingTime = Trim(Reader("jy_etc24") & "")
                result.Add(jy)
            Loop
        End Using

        Return result
    End Function

    ''' <summary>
    ''' Writes one Acting-sheet row per record, starting at row and advancing it ByRef, so a caller
    ''' can append several dates one after another.
    ''' </summary>
    Private Sub DisplayActing(ymd As String, yfList As List(Of String), jys As IEnumerable(Of jyRecord), ByRef row As Integer)

        Dim sheetView = PrescriptionSpread.Sheets("Acting")

        ' 유형 and 진료실 are written only when they differ from the previous record, which gives
        ' grouped rows; a new 사업 clears both so that their labels appear again.
        Dim prevSaup = ""
        Dim prevYuhyung = ""
        Dim prevJinchal = ""

        For Each jy In jys


            ' These locals are passed to MdRead with tStamps and are then written to the hidden
            ' columns of the row.
            Dim dbNo = 0, User = "", old_Haesu = 0, mdAuto = 0, old_Yongbup = "", msChk = False
            ' The array has indices 0 to 6; only slots 1 to 6 are shown below.
            Dim tStamps(6) As TimeStampRecord

            ' The whole record is kept in the 코드 cell's Tag for later use.
            CellX(sheetView, row, "코드").Tag = jy

            ' A code in yfList is forced to one dose before TimeStamp and MdRead use Haesu, and
            ' that value is also what the D column shows.
            If yfList.Contains(jy.ysCode) Then jy.Haesu = 1

            Call TimeStamp(tStamps, jy.hCode, jy.Haesu, jy.Yongbup, Hanbang, jy.ActingTime, jy.ysCode, Nothing, Nothing, Nothing)

            ' MdRead is called after TimeStamp has filled tStamps.
            Call MdRead(CInt(jy.Auto), jy.Saup, jy.Haesu, jy.Yongbup, tStamps, CurrentRecord.Chart, ymd, dbNo, User, mdAuto, old_Haesu, old_Yongbup, msChk, Hanbang)

            If prevSaup <> jy.Saup Then

                prevYuhyung = ""
                prevJinchal = ""

                prevSaup = jy.Saup
            End If

            If prevYuhyung <> jy.Yuhyung Then
                CellX(sheetView, row, "유형").Value = CodeMyungSeek("유형", jy.Yuhyung, False, "", False)
                prevYuhyung = jy.Yuhyung
            End If
            If prevJinchal <> jy.Jinchal Then
                CellX(sheetView, row, "진료실").Value = jy.Jinchal & " " & jinchalMyungSeek(jy.Jinchal, ymd, "")
                prevJinchal = jy.Jinchal
            End If

            CellX(sheetView, row, "코드").Value = Trim(jy.ysCode)
            CellX(sheetView, row, "명칭").Value = Trim(jy.Myung)

            ' Names are shown in purple when MdRead sets msChk.
            If msChk Then CellX(sheetView, row, "명칭").ForeColor = Color.Purple

            CellX(sheetView, row, "용법").Value = jy.Yongbup
            CellX(sheetView, row, "참고사항").Value = Trim(jy.Chamgo)
            CellX(sheetView, row, "일투").Value = Format(jy.Ilto, "#,##0.####")
            CellX(sheetView, row, "P").CellType = imgCell
            ' jy_bs "1" shows the red image and "2" the gray one; any other value leaves the P
            ' cell empty.
            Select Case Trim(jy.Bs)
                Case "1"
                    CellX(sheetView, row, "P").Value = ChkRed1
                Case "2"
                    CellX(sheetView, row, "P").Value = ChkGray1
                Case Else
                    CellX(sheetView, row, "P").Value = Nothing
            End Select

            ' For each of the six slots, the check is stored as 1 or 2, with any other value as 0,
            ' and a time is stored only when its text parses as a date.
            For k = 1 To 6
                Select Case Trim(tStamps(k).Chk)
                    Case "1"
                        CellX(sheetView, row, "C" & k).Value = 1
                    Case "2"
                        CellX(sheetView, row, "C" & k).Value = 2
                    Case Else
                        CellX(sheetView, row, "C" & k).Value = 0
                End Select
                CellX(sheetView, row, "간호사" & k).Value = Trim(tStamps(k).User)
                If IsDate(Trim(tStamps(k).tTime)) Then
                    CellX(sheetView, row, "시간" & k).Value = CDate(Trim(tStamps(k).tTime))
                Else
                    CellX(sheetView, row, "시간" & k).Value = Nothing
                End If
            Next

            CellX(sheetView, row, "Date").Value = Trim(ymd)
            CellX(sheetView, row, "jrAuto").Value = jy.jrAuto
            CellX(sheetView, row, "jyAuto").Value = jy.Auto
            CellX(sheetView, row, "Act").Value = jy.Jy11
            CellX(sheetView, row, "actUser").Value = Trim(jy.Jy12)
            CellX(sheetView, row, "actDate").Value = Trim(jy.Jy13)
            CellX(sheetView, row, "Dup").Value = dbNo
            CellX(sheetView, row, "User").Value = User
            CellX(sheetView, row, "D").Value = jy.Haesu
            CellX(sheetView, row, "항").Value = jy.hCode
            CellX(sheetView, row, "목").Value = jy.mCode
            CellX(sheetView, row, "mdAuto").Value = mdAuto
            CellX(sheetView, row, "용법").Value = jy.Yongbup
            CellX(sheetView, row, "oHaesu").Value = old_Haesu
            CellX(sheetView, row, "oYongbup").Value = old_Yongbup
            CellX(sheetView, row, "사업").Value = Trim(jy.Saup)
            ' The shared row counter moves on once per record, so the next record or the caller's
            ' next call writes below this one.
            row += 1

        Next

    End Sub

End Class
