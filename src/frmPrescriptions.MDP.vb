' Expands a bundle order code into rows on the "진료내역" sheet of the prescription grid.
' groupOrderSpray reads the bundle's item rows from the mce table and, if asked, writes a header
' row for the bundle. It then sends each item to one of three places: free-text notes go to a note
' row or the txt_Jungsang box, index B items go to frmSkCodes, and index A/C items go through
' SprInput. mcNameSeek supplies the bundle name and the department and support codes for the
' header, using ktKitaSeek with group "19". Row is shared by reference, so the caller continues
' from the last row written here.
Option Explicit On
Imports ComPublic.Prescription.Models
Imports cspCalculateStructure
Imports cspModCommon.modCommon

Partial Public Class frmPrescriptions
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Row holds the last used grid row on entry and the last written row on exit. Mcvalues is only
    ''' ever set to True, and only once mce rows are found; a bundle with no rows leaves it
    ''' untouched.
    ''' </summary>
    Public Sub groupOrderSpray(ByVal mcCode As String,
                           ByRef Row As Integer,
                           ByVal JiwonsilGubun As String,
                           ByVal OrderChk As String,
                           ByVal Chongto As Integer,
                           ByRef Mcvalues As Boolean,
                           Optional brCode As String = "")
        Dim SQL As String
        Dim dt As DataTable
        Dim ysCode As String
        Dim chamgo As String
        Dim Chongto1 As Integer
        Dim Yewe As String
        Dim GuPyeo As String
        Dim wRec As clsCalculateStructure.wysRecord
        Dim Ilto As Double
        Dim Haesu As Integer
        Dim YongBup As String
        Dim S006_60 As Boolean = False
        Dim DmdpGubun As String = ""
        Dim DMdpCode As String = ""
        Dim JGubun As String = ""
        Dim Jeon As String = ""
        Dim mcSeq As Integer
        Dim bCode As String = ""
        Dim jCode As String = ""
        Dim JeongSang As String = Trim(Public_Main.txt_Yewe.Text)
        ' Besides returning the name, this fills bCode and jCode by reference for the header row's
        ' department, support and send-flag cells.
        Dim mcName As String = mcNameSeek(mcCode, bCode, jCode)
        ' Resolves a column index from its tag string, so cells are addressed by tag and not by a
        ' fixed position.
        Dim wCol As TagStrFunc(Of String, Integer) = Function(tagStr)
                                                         Return PrescriptionSpread.Sheets("진료내역").Columns(tagStr).Index
                                                     End Function
        Dim mcIndex As String = "A"
        ' For patients under 8, the age-specific index C is used when the bundle has any C rows;
        ' otherwise index A is kept. For example, at age 5 with C rows present, the main query
        ' fetches C and B rows instead of A and B.
        If CurrentRecord.Age < 8 Then
            SQL = " SELECT 1 FROM " & Tbl("mce")
            SQL = SQL & " WHERE mce_code= '" & Replace(mcCode, "'", "''") & "' "
            SQL = SQL & " AND mce_index = 'C' "
            dt = My_SELECT(DbConnection, SQL, WSREC.DBDir)
            If dt.Rows.Count = 0 Then
                mcIndex = "A"
            Else
                mcIndex = "C"
            End If
            dt = Nothing
        End If
        With PrescriptionSpread.Sheets("진료내역")
            ' Sorting by index puts A rows before B rows, or B rows before C rows; rows with the
            ' same index follow mce_dup order.
            SQL = " SELECT * FROM " & Tbl("mce")                               '2004.01.31
            SQL = SQL & " WHERE mce_code= '" & Replace(mcCode, "'", "''") & "' "
            SQL = SQL & " AND ( mce_index = '" & mcIndex & "' "
            SQL = SQL & " OR mce_index = 'B' ) "
            SQL = SQL & " ORDER BY mce_index ASC, mce_dup ASC "
            dt = My_SELECT(DbConnection, SQL, WSREC.DBDir)
            Dim ItemsExist As Boolean = False       '2009.10.14
            ' An unknown bundle exits before any grid row, Row or Mcvalues is touched.
            If dt.Rows.Count = 0 Then
                dt = Nothing
                Exit Sub
            End If
            Mcvalues = True
            ' Without "Y" no header row is written and mcSeq stays at its default 0, so the items
            ' are tied to no group.
            If OrderChk = "Y" Then
                Row = Row + 1
                ' Only the header step grows the sheet, by 100 rows at a time, once the new row
                ' reaches RowCount.
                If Row >= .RowCount Then .RowCount += 100
                spreadSeqSet(PrescriptionSpread.Sheets("진료내역"), Row, CurrentRecord.Ymd, 0)                '순번입력
                ' spreadSeqSet has just written the sequence into the cell; it is read back so
                ' every item row can carry the same group sequence.
                mcSeq = NumericV(.Cells(Row, wCol.Invoke("순번")))
                spreadGroupSetting(SETUPGROUPTREE, PrescriptionSpread.Sheets("진료내역"), Row, 0, "M", mcSeq, "")
                .Cells(Row, wCol.Invoke("코드")).Value = mcCode
                .Cells(Row, wCol.Invoke("명칭")).Value = mcName

                .Cells(Row, wCol.Invoke("G")).Value = "M"
                .Cells(Row, wCol.Invoke("예")).Value = JeongSang
                .Cells(Row, wCol.Invoke("일투")).Value = Nothing
                .Cells(Row, wCol.Invoke("D")).Value = Nothing
                ' A quantity of zero or less is stored as 1.
                If Chongto > 0 Then .Cells(Row, wCol.Invoke("총")).Value = Chongto Else .Cells(Row, wCol.Invoke("총")).Value = 1
                .Cells(Row, wCol.Invoke("용법")).Value = brCode
                ' brCode "B" makes brCode override each item's usage code and is passed to
                ' SprInput as .both.
                If UCase(Trim(brCode)) = "B" Then S006_60 = True
                .Cells(Row, wCol.Invoke("야")).Value = 0
                .Cells(Row, wCol.Invoke("번호")).Value = "묶음"                           '처방구분
                .Cells(Row, wCol.Invoke("User")).Value = _currentUser.ID                  'Login한 User
                ' "N" when bCode is blank, or bCode is neither below "06" in string order nor
                ' "09", or NonYn differs from JINSU. For example, "07" gives "N", while "03" gives
                ' "Y" when NonYn equals JINSU.
                .Cells(Row, wCol.Invoke("전송")).Value = IIf(Trim(bCode) = "" _
                                   Or Not (Trim(bCode) < "06" Or Trim(bCode) = "09") _
                                   Or (WSREC.NonYn And Not JINSU) _
                                   Or (Not WSREC.NonYn And JINSU),
                                   "N", "Y")
                .Cells(Row, wCol.Invoke("부서")).Value = bCode
                .Cells(Row, wCol.Invoke("지원")).Value = jCode
                .Cells(Row, wCol.Invoke("mcSeq")).Value = mcSeq
                ' The tint covers every column of the header row.
                .Cells(Row, 0, Row, .ColumnCount - 1).BackColor = Color.FromArgb(255, 224, 192)
            End If

            ' Called whether or not a header was written, with the chosen index and the current
            ' mcSeq (0 without a header).
            mcCCAdd(mcCode, mcIndex, mcSeq)
            For Each newDr As DataRow In dt.Rows
                ysCode = Trim(newDr("mce_yscode") & "")
                chamgo = Trim(newDr("mce_chamgo") & "")
                ' A row with no item code but some text is a note. With Setup60 "Y" it is appended
                ' as a new line to txt_Jungsang; otherwise it becomes its own grid row in the
                ' group.
                If Trim(ysCode) = "" And Trim(chamgo) <> "" Then
                    ItemsExist = True       '2009.10.14
                    If UCase(Trim(WSREC.Setup60)) = "Y" Then
                        With Public_Main.txt_Jungsang
                            If Trim(.Text) = "" Then
                                .Text = chamgo
                            Else
                                .Text = .Text & vbCrLf & chamgo
                            End If
                        End With
                    Else
                        Row = Row + 1
                        spreadGroupSetting(SETUPGROUPTREE, PrescriptionSpread.Sheets("진료내역"), Row, 0, "", mcSeq, "")
                        .Cells(Row, wCol.Invoke("코드")).Value = ysCode
                        .Cells(Row, wCol.Invoke("명칭")).Value = chamgo
                        spreadSeqSet(PrescriptionSpread.Sheets("진료내역"), Row, CurrentRecord.Ymd, mcSeq)                '순번입력
                    End If
                ElseIf Trim(ysCode) <> "" And Trim(ysCode) <> "00000000" Then
                    If Trim(newDr("mce_index") & "") = "B" Then
                        ' B items go to the next free row after the last data row of frmSkCodes'
                        ' first sheet. They neither advance Row nor set ItemsExist.
                        frmSkCodes.LookupSkCode(ysCode, frmSkCodes.SkSpread.Sheets(0).GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data) + 1, False, False, True, "", "")
                    ElseIf Trim(newDr("mce_index") & "") = "A" Or Trim(newDr("mce_index") & "") = "C" Then
                        ItemsExist = True       '2009.10.14
                        ' Non-numeric fields fall back to 1 for the quantity and to 0 for the
                        ' daily dose and times. Numeric text is converted implicitly to the
                        ' variable's type.
                        If Not IsNumeric(Trim(newDr("mce_chongto") & "")) = True Then
                            Chongto1 = 1
                        Else
                            Chongto1 = newDr("mce_chongto") & ""
                        End If
                        Yewe = Trim(newDr("mce_yewe") & "")
                        GuPyeo = Trim(newDr("mce_gupyeo") & "")
                        If Not IsNumeric(Trim(newDr("mce_ilto") & "")) = True Then
                            Ilto = 0
                        Else
                            Ilto = CDec(newDr("mce_ilto") & "")
                        End If

                        If Not IsNumeric(Trim(newDr("mce_haesu") & "")) = True Then
                            Haesu = 0
                        Else
                            Haesu = newDr("mce_haesu") & ""
                        End If
                        YongBup = GetStr(Trim(newDr("mce_yongbup") & ""), 0)
                        If S006_60 = True Then YongBup = Trim(brCode)
                        Dim DBasis As String = ""
                        Dim Dsecode As String = ""
                        Dim Dchim As String = ""
                        Dim Dchim1 As String = ""
                        Dim Dchim2 As String = ""
                        Dim Dchim3 As String = ""
                        ' Only one set of extra fields is filled per item. The herbal set is
                        ' declared inside the loop, so it resets for each item; the exam fields
                        ' keep their last assigned values.
                        If Hanbang = True Then
                            DBasis = Trim(newDr("mce_basis") & "")
                            Dsecode = Trim(newDr("mce_secode") & "")
                            Dchim = Trim(newDr("mce_chim") & "")        '상병코드
                            Dchim1 = Trim(newDr("mce_hyul1") & "")       '증증
                            Dchim2 = Trim(newDr("mce_hyul2") & "")       '증증
                            Dchim3 = Trim(newDr("mce_hyul3") & "")       '증증
                        Else
                            DmdpGubun = Trim(newDr("mce_etc2") & "")   '검사구분
                            DMdpCode = Trim(newDr("mce_etc3") & "") '검사내용
                            JGubun = Trim(newDr("mce_etc4") & "")  '검체
                        End If
                        ' Items coded "M" are skipped without a row, although they already count
                        ' as items.
                        Select Case UCase(GuPyeo)
                            Case "M"
                            Case Else
                                Row = Row + 1
                                ' The row's own quantity is passed as 0. The bundle's quantities
                                ' go as mcChongto (the item value) and mcChongto1 (the caller's
                                ' Chongto).
                                wRec = SprInput(New SprInputDto() With {
                                    .ysCode = ysCode,
                                    .row = Row,
                                    .orderChk = OrderChk,
                                    .chongto = 0,
                                    .ilto = Ilto,
                                    .haesu = Haesu,
                                    .yongbup = YongBup,
                                    .yewe = Yewe,
                                    .gu = GuPyeo,
                                    .both = S006_60,
                                    .mcChongto = Chongto1,
                                    .mcChongto1 = Chongto,
                                    .reRead = True,
                                    .mcYes = True,
                                    .mdpGubun = DmdpGubun,
                                    .mdpCode = DMdpCode,
                                    .ddChamgo = chamgo,
                                    .mcSeq = mcSeq,
                                    .basis = DBasis,
                                    .seCode = Dsecode,
                                    .chim = Dchim,
                                    .jGubun = JGubun,
                                    .hyul1 = Dchim1,
                                    .hyul2 = Dchim2,
                                    .hyul3 = Dchim3
                                    })
                                ' A non-empty ReadResult means the row was not filled, so Row
                                ' steps back and the next item reuses it.
                                If Strings.Left(wRec.ReadResult, 1) <> "" Then
                                    Row -= 1
                                Else
                                    ' A returned Dcode adds a follow-up row built only from that
                                    ' code, the order flag and mcSeq; its result is not checked.
                                    If Trim(wRec.Dcode) <> "" Then
                                        Row += 1
                                        SprInput(New SprInputDto() With {.ysCode = wRec.Dcode, .row = Row, .orderChk = OrderChk, .mcSeq = mcSeq})
                                    End If
                                End If
                        End Select
                    End If
                End If
            Next
            ' When the bundle has only B rows or placeholder codes, the last data row of the sheet
            ' is removed. After a header was written, that row is the header itself.
            If ItemsExist = False Then
                .RemoveRows(.GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data), 1) '2009.10.14
            End If
        End With
        dt = Nothing
    End Sub

    ''' <summary>
    ''' If no mc row matches, all three outputs are empty. jCode comes from mc_hmcode and is cleared
    ''' when ktKitaSeek finds no code for it.
    ''' </summary>
    Public Function mcNameSeek(ByVal mcCode As String,
                             ByRef bCode As String,
                             ByRef jCode As String) As String
        Dim SQL As String
        Dim dt As DataTable
        SQL = " SELECT mc_myung,mc_hmcode FROM " & Tbl("mc")
        SQL = SQL & " WHERE mc_code = '" & Replace(mcCode, "'", "''") & "' "
        dt = My_SELECT(DbConnection, SQL, WSREC.DBDir)
        If dt.Rows.Count = 0 Then
            mcNameSeek = ""
            bCode = ""
            jCode = ""
            Exit Function
        End If
        jCode = Trim(dt.Rows(0)("mc_hmcode") & "")
        bCode = ktKitaSeek("19", jCode)
        If Trim(bCode) = "" Then
            jCode = ""
        End If
        mcNameSeek = Trim(dt.Rows(0)("mc_myung") & "")
        dt = Nothing
    End Function

    ''' <summary>
    ''' Matches kt_code on its first two characters (Gubun) and its characters 3–4 (Code). For
    ''' example, Gubun "19" and Code "05" match a kt_code starting "1905". Returns the first match's
    ''' trimmed kt_kita, or "" when nothing matches.
    ''' </summary>
    Public Function ktKitaSeek(ByVal Gubun As String, ByVal Code As String) As String
        Dim SQL As String
        Dim dt As DataTable
        SQL = " SELECT kt_kita FROM " & Tbl("kt")
        ' Quotes are doubled so the values stay inside the SQL string literals.
        SQL = SQL & " WHERE LEFT(kt_code, 2) = '" & Replace(Gubun, "'", "''") & "' "
        SQL = SQL & " AND MID(kt_code, 3, 2) = '" & Replace(Code, "'", "''") & "' "
        dt = My_SELECT(DbConnection, SQL, WSREC.DBDir)
        If dt.Rows.Count = 0 Then
            ktKitaSeek = ""
            Exit Function
        Else
            ktKitaSeek = Trim(dt.Rows(0)("kt_kita") & "")
        End If
        dt = Nothing
    End Function
End Class
