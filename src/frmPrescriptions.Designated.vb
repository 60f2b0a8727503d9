' Expands an ordered bundle code into prescription rows on the "진료내역" sheet of PrescriptionSpread,
' and checks newly entered drug rows for double prescriptions. mceSpray reads the active row and
' passes it to orderSpray. orderSpray gets the bundle's detail records from GetMceList, may turn
' the last row into a bundle header, and adds note text through mcCCAdd. It then sends each detail
' item to SprInput, groupOrderSpray or frmSkCodes. DoublePresSpread checks qualifying drug rows
' against frmConsultation.sprCham1 before calling DoublePresSeek and ChamgoAdd. When WSREC.Setup60
' is "Y", every note goes into Public_Main.txt_Jungsang instead of becoming a sheet row.
Imports FarPoint.Win.Spread
Imports cspModCommon
Imports ComPublic.Prescription.Models


Partial Public Class frmPrescriptions
    Inherits UserControl
    Implements IByEntrySettingsObserver, IHCheop


    ''' <summary> 이중처방 추가  </summary>
    Private Sub DoublePresSpread(ByVal Row As Integer)
        Dim sprSpray As SheetView

        If Hanbang = True Or PGNAME = "처방일괄입력" Then
            Exit Sub
        End If

        sprSpray = PrescriptionSpread.Sheets("진료내역")

        ' Looks columns up by their tag, so the reads below keep working if the column order
        ' changes.
        Dim GetIndex As New Func(Of String, Integer)(Function(tagStr As String) (sprSpray.Columns(tagStr).Index))

        Dim Code = Trim(sprSpray.Cells(Row, GetIndex("코드")).Value)
        Dim Myung = Trim(sprSpray.Cells(Row, GetIndex("명칭")).Value)
        Dim Ye = Trim(sprSpray.Cells(Row, GetIndex("예")).Value)
        Dim IlTo As Double

        IlTo = NumericV(sprSpray.Cells(Row, GetIndex("일투")), 1)
        Dim D As Integer = NumericV(sprSpray.Cells(Row, GetIndex("D")), 1)
        Dim TOTAL As Integer = NumericV(sprSpray.Cells(Row, GetIndex("총")), 1)
        Dim mcSeq As Integer = NumericV(sprSpray.Cells(Row, GetIndex("순번")), 0)


        Dim GaGu = Trim(sprSpray.Cells(Row, GetIndex("항")).Value)
        Dim MokGu = Trim(sprSpray.Cells(Row, GetIndex("목")).Value)
        Dim YakGu = Trim(sprSpray.Cells(Row, GetIndex("약구")).Value)
        Dim pCode = Trim(sprSpray.Cells(Row, GetIndex("전산코드")).Value)
        Dim mRef = Trim(sprSpray.Cells(Row, GetIndex("참고분류")).Value)

        ' The dates are compared as fixed-width yyyyMMdd strings, so string order matches date
        ' order. From 20070801 only 항 "03" with 목 "10" and an empty 예 qualifies. From 20080101 any
        ' 항 "03" or "04" qualifies. Both cases also need 약구 >= "3" as a string. Example: Ymd
        ' "20080315", 항 "04", 약구 "3" qualifies.
        If ((Trim(CurrentRecord.Ymd) >= "20070801" And GaGu = "03" And MokGu = "10" And Ye = "") _
            Or (Trim(CurrentRecord.Ymd) >= "20080101" And (GaGu = "03" Or GaGu = "04"))) _
            And YakGu >= "3" Then
            '약제

            With frmConsultation.sprCham1.Sheets(0)

                ' Looks for a row whose column 0 equals the row's 참고분류 and whose column 1 equals
                ' its code. If one exists, the drug is already registered, so the method returns
                ' before DoublePresSeek and ChamgoAdd run.
                For i As Integer = 0 To .GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                    Dim mkind = Trim(.Cells(i, 0).Value)
                    Dim Yakcode = Trim(.Cells(i, 1).Value)

                    If Trim(mkind) = Trim(mRef) And Trim(Yakcode) = Trim(Code) Then
                        Exit Sub
                    End If

                Next i
            End With
            DoublePresSeek(Row, Code, Myung, pCode, Format(Public_Main.Schedule, "yyyyMMdd"), IlTo, D, TOTAL, mRef)

            '이중약제 처방과 관련 처방 변경 기능
            If Trim(mRef) <> "" Then
                ' ChamgoAdd runs only when the row has a reference class.
                ChamgoAdd(Row, Code, Myung, mRef, mcSeq, "")
            End If
        End If

    End Sub
    ''' <summary>
    ''' Reads the note lines for a bundle code and index from the mcc table, in cc_dup order. Single
    ''' quotes are doubled so the values stay inside the SQL string literals. Each note is added
    ''' either as a line of txt_Jungsang or as a sheet row with an empty code.
    ''' </summary>
    Private Sub mcCCAdd(ByVal mcCode As String, ByVal Idex As String, Optional mcSeq As Integer = 0)
        Dim SqlStr As String = String.Empty
        Dim LastRow As Integer = Nothing
        Dim ccmyung As String = Nothing
        Dim mcc_Rs As DataTable

        SqlStr = " SELECT cc_myung FROM " & Tbl("mcc")
        SqlStr &= " WHERE cc_mccode= '" & Replace(mcCode, "'", "''") & "' "
        SqlStr &= " AND cc_gubun = '" & Replace(Idex, "'", "''") & "' "
        SqlStr &= " ORDER BY cc_dup ASC "


        mcc_Rs = My_SELECT(DbConnection, SqlStr, WSREC.DBDir)

        If mcc_Rs.Rows.Count > 0 Then

            ' LastRow is read once and then incremented for each note, so the note rows stay
            ' contiguous after the existing data.
            LastRow = PrescriptionSpread.Sheets("진료내역").GetLastNonEmptyRow(NonEmptyItemFlag.Data)

            For Each mRecord As DataRow In mcc_Rs.Rows
                ccmyung = Trim(mRecord("cc_myung") & "")
                If UCase(Trim(WSREC.Setup60)) = "Y" Then
                    With Public_Main.txt_Jungsang
                        If Trim(.Text) = "" Then
                            .Text = ccmyung
                        Else
                            .Text = .Text & vbCrLf & ccmyung
                        End If
                    End With
                Else
                    LastRow += 1
                    With PrescriptionSpread.Sheets("진료내역")
                        ' The sheet grows in steps of 100 rows when the next row would fall past
                        ' its end.
                        If (LastRow >= .RowCount) Then .RowCount += 100
                        ' The note row joins the bundle's group only when a positive sequence is
                        ' given. orderSpray passes 0 when the bundle has no detail records.
                        If mcSeq > 0 Then spreadGroupSetting(SETUPGROUPTREE, PrescriptionSpread.Sheets("진료내역"), LastRow, 0, "", mcSeq, "", False)
                        .Cells(LastRow, .Columns("코드").Index).Value = ""
                        .Cells(LastRow, .Columns("명칭").Index).Value = ccmyung
                        Call spreadSeqSet(PrescriptionSpread.Sheets("진료내역"), LastRow, CurrentRecord.Ymd, mcSeq)
                    End With
                End If
            Next
        End If

        mcc_Rs = Nothing
    End Sub
    ''' <summary>
    ''' Expands the bundle code on the active row, passing its 총 as the total and its uppercased 용법
    ''' as brCode. It does this only when the row below has no code and no name.
    ''' </summary>
    Private Sub mceSpray(ByRef Mcvalues As Boolean)
        Dim sprSpray As SheetView
        sprSpray = PrescriptionSpread.Sheets("진료내역")

        Dim Row As Integer = sprSpray.ActiveRowIndex
        Dim GetIndex As New Func(Of String, Integer)(Function(tagStr As String) (sprSpray.Columns(tagStr).Index))
        Dim mcCode = Trim(sprSpray.Cells(Row, GetIndex("코드")).Value)
        Dim mcChongto As Integer = NumericV(sprSpray.Cells(Row, GetIndex("총")), 0)
        Dim mcYongbup As String = UCase(Trim(sprSpray.Cells(Row, GetIndex("용법")).Value))
        Dim mcBuseo As String = Trim(sprSpray.Cells(Row, GetIndex("부서")).Value)
        Dim mcjiwon As String = Trim(sprSpray.Cells(Row, GetIndex("지원")).Value)

        ' Any exception while reading the next row also ends the method without expanding
        ' anything.
        Try
            Dim values = Trim(sprSpray.Cells(Row + 1, GetIndex("코드")).Value)
            Dim values2 = Trim(sprSpray.Cells(Row + 1, GetIndex("명칭")).Value)

            If values <> "" Or values2 <> "" Then
                Exit Sub
            End If

        Catch ex As Exception
            Exit Sub
        End Try

        ' 부서 is passed as JiwonGubun and 지원 as JiwonsilGubun, with OrderChk "Y", so orderSpray
        ' writes a header row.
        Call orderSpray(mcCode, mcBuseo, mcjiwon, "Y", mcChongto, Mcvalues, mcYongbup)

    End Sub

    ''' <summary>
    ''' Returns the mce records for the code with the requested index plus all 'B' records, sorted
    ''' by index and then mce_dup. For index "A" the A records come before the B records. For "C"
    ''' the B records come first.
    ''' </summary>
    Private Function GetMceList(ByVal code As String, ByVal index As String) As List(Of cspModCommon.MceModel)
        Dim tableQuery As String = $" 
SELECT * FROM {Tbl("mce")}
WHERE mce_code= '{Replace(code, "'", "''")}' 
AND ( mce_index = '{Replace(index, "'", "''")}' 
OR mce_index = 'B' ) 
ORDER BY mce_index ASC, mce_dup ASC "

        Using tableDt As DataTable = My_SELECT(DbConnection, tableQuery, WSREC.DBDir)
            Dim result As New List(Of cspModCommon.MceModel)
            For Each mRecord As DataRow In tableDt.Rows
                result.Add(New cspModCommon.MceModel(mRecord))
            Next
            Return result
        End Using
    End Function

    ''' <summary>
    ''' Mcvalues is set to True when detail records exist and False otherwise. Rows are added after
    ''' the last non-empty row, and Row always points at the last row written, so failed inputs can
    ''' give their row back.
    ''' </summary>
    Public Sub orderSpray(mcCode As String, JiwonGubun As String, JiwonsilGubun As String, OrderChk As String, Chongto As Integer, ByRef Mcvalues As Boolean, Optional ByVal brCode As String = "")

        Dim SqlStr As String = String.Empty
        Dim mcc_Rs As DataTable
        Dim IlTo As Double
        Dim Haesu As Integer
        Dim mcChongto As Integer
        Dim Yongbup As String
        Dim Row As Integer

        Dim mdpgubun = ""
        Dim mdpcode = ""
        Dim yewe = Trim(Public_Main.txt_Yewe.Text)

        Dim Call_sub As Boolean = False
        Dim SEQ As Integer
        Dim IndexValue As String = "A"

        Dim sprSpray As SheetView

        Dim GetIndex As New Func(Of String, Integer)(Function(tagStr As String) (PrescriptionSpread.Sheets("진료내역").Columns(tagStr).Index))

        ' True when the first character of the code's mc_etc5 is "1". It is passed to SprInput as
        ' mcChongtoFix.
        Dim mcChongtoFlag As Boolean = Mid(cspModCommon.McData.GetModel("mc_etc5", $"AND mc_code = '{Replace(mcCode, "'", "''")}'", Hanbang).etc5, 1, 1) = "1"

        ' Patients under 8 use index "C" only if the code has at least one C record; otherwise
        ' they stay on "A". Example: age 5 with C records gives "C", and GetMceList returns the B
        ' and C records.
        If CurrentRecord.Age < 8 Then

            SqlStr = " SELECT 1 FROM " & Tbl("mce")
            SqlStr &= " WHERE mce_code= '" & Replace(mcCode, "'", "''") & "' "
            SqlStr &= " AND mce_index = 'C' "

            mcc_Rs = My_SELECT(DbConnection, SqlStr, WSREC.DBDir)

            If mcc_Rs.Rows.Count = 0 Then
                IndexValue = "A"
            Else
                IndexValue = "C"
            End If
        End If

        sprSpray = PrescriptionSpread.Sheets("진료내역")

        Dim mceList = GetMceList(mcCode, IndexValue)

        Dim CCValue As Boolean = False

        ' With no detail records, the last non-empty row (the typed code) is removed. Notes are
        ' still added, with sequence 0.
        If mceList.Count = 0 Then
            sprSpray.RemoveRows(sprSpray.GetLastNonEmptyRow(NonEmptyItemFlag.Data), 1)
            Mcvalues = False
            Call mcCCAdd(mcCode, IndexValue, 0) ' 처방미리보기------------------------
        Else
            Mcvalues = True
            If OrderChk = "Y" Then
                ' Turns the last non-empty row into the bundle header: G "M", 번호 "묶음" and 총 set to
                ' Chongto, or to 1 when Chongto is not positive. Its 순번 becomes SEQ and is used by
                ' every detail row.
                Row = sprSpray.GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                SEQ = NumericV(sprSpray.Cells(Row, GetIndex("순번")), 0)
                spreadGroupSetting(SETUPGROUPTREE, PrescriptionSpread.Sheets("진료내역"), Row, 0, "M", SEQ, "", False)
                sprSpray.Cells(Row, GetIndex("코드")).Value = mcCode
                sprSpray.Cells(Row, GetIndex("G")).Value = "M"
                sprSpray.Cells(Row, GetIndex("예")).Value = yewe
                sprSpray.Cells(Row, GetIndex("일투")).Value = Nothing
                sprSpray.Cells(Row, GetIndex("D")).Value = Nothing
                If Chongto > 0 Then
                    sprSpray.Cells(Row, GetIndex("총")).Value = Chongto
                Else
                    sprSpray.Cells(Row, GetIndex("총")).Value = 1
                End If
                sprSpray.Cells(Row, GetIndex("용법")).Value = brCode

                ' A brCode of "B" makes every A/C detail item use brCode as its 용법, replacing the
                ' record's own value.
                If UCase(Trim(brCode)) = "B" Then
                    Call_sub = True
                End If
                sprSpray.Cells(Row, GetIndex("야")).Value = 0
                sprSpray.Cells(Row, GetIndex("번호")).Value = "묶음"
                sprSpray.Cells(Row, GetIndex("User")).Value = _currentUser.ID
                sprSpray.Cells(Row, GetIndex("mcSeq")).Value = SEQ

                '묶음행 색깔 조절
                sprSpray.Cells(Row, 0, Row, sprSpray.ColumnCount - 1).BackColor = Color.FromArgb(255, 224, 192)
            End If
            ' For "98", the last non-empty row is removed. When OrderChk is "Y", that row is the
            ' header written above.
            If Trim(JiwonsilGubun) = "98" Then
                sprSpray.RemoveRows(sprSpray.GetLastNonEmptyRow(NonEmptyItemFlag.Data), 1)
            End If
            Call mcCCAdd(mcCode, IndexValue, SEQ) ' 처방미리보기------------------------

            Row = sprSpray.GetLastNonEmptyRow(NonEmptyItemFlag.Data)

            For Each mRecord As cspModCommon.MceModel In mceList
                ' A record with no code but a note becomes a text-only line. It counts as content,
                ' so the header is not removed at the end.
                If mRecord.yscode = "" And mRecord.chamgo <> "" Then
                    '처방 작성만 가능하도록

                    CCValue = True
                    If UCase(Trim(WSREC.Setup60)) = "Y" Then
                        With Public_Main.txt_Jungsang
                            If Trim(.Text) = "" Then
                                .Text = mRecord.chamgo
                            Else
                                .Text = .Text & vbCrLf & mRecord.chamgo
                            End If
                        End With
                    Else '-처방미리보기-------------------------------------------------

                        Row += 1

                        With sprSpray
                            If (Row >= .RowCount) Then .RowCount += 100

                            spreadGroupSetting(SETUPGROUPTREE, PrescriptionSpread.Sheets("진료내역"), Row, 0, "", SEQ, "", False)
                            .Cells(Row, GetIndex("코드")).Value = mRecord.yscode
                            .Cells(Row, GetIndex("명칭")).Value = mRecord.chamgo
                            Call spreadSeqSet(PrescriptionSpread.Sheets("진료내역"), Row, CurrentRecord.Ymd, SEQ)
                        End With
                    End If
                ElseIf mRecord.yscode <> "" And mRecord.yscode <> "00000000" Then

                    ' Index "B" items are appended after the last row of frmSkCodes' sheet instead
                    ' of this sheet, and they do not set CCValue.
                    If mRecord.index = "B" Then
                        '산재항목은 별도 데이터 전송
                        Call frmSkCodes.LookupSkCode(mRecord.yscode, frmSkCodes.SkSpread.Sheets(0).GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1, False, False, True, "", "")

                    ElseIf mRecord.index = "A" Or mRecord.index = "C" Then

                        CCValue = True

                        ' Non-numeric values fall back: 총 to 1, and 일투 and 회수 to Nothing, which is
                        ' 0 for these numeric types.
                        If (Not IsNumeric(mRecord.chongto)) Then
                            mcChongto = 1
                        Else
                            mcChongto = CInt(mRecord.chongto)
                        End If


                        If (Not IsNumeric(mRecord.ilto)) Then
                            IlTo = Nothing
                        Else
                            IlTo = CDec(mRecord.ilto)
                        End If


                        If (Not IsNumeric(mRecord.haesu)) Then
                            Haesu = Nothing
                        Else
                            Haesu = CInt(mRecord.haesu)
                        End If

                        Yongbup = GetStr(mRecord.yongbup, 0)

                        If Call_sub Then
                            Yongbup = Trim(brCode)
                        End If

                        Dim mdpBasis As String = ""
                        Dim mdpSeCode As String = ""
                        Dim mdpChim As String = ""
                        Dim mdpHyul1 As String = ""
                        Dim mdpHyul2 As String = ""
                        Dim mdpHyul3 As String = ""

                        ' Hanbang items carry basis, acupuncture and point fields. Other items
                        ' carry etc2 and etc3 as the mdp values.
                        If Hanbang Then
                            mdpBasis = mRecord.basis
                            mdpSeCode = mRecord.secode
                            mdpChim = mRecord.chim
                            mdpHyul1 = mRecord.hyul1
                            mdpHyul2 = mRecord.hyul2
                            mdpHyul3 = mRecord.hyul3
                        Else
                            mdpgubun = mRecord.etc2
                            mdpcode = mRecord.etc3
                        End If

                        ' A nested bundle ("M") is expanded by groupOrderSpray from the current
                        ' Row, without reserving a row here.
                        Select Case UCase(mRecord.gupyeo)
                            Case "M"
                                Call groupOrderSpray(mRecord.yscode, Row, JiwonsilGubun, OrderChk, Chongto, Mcvalues, Yongbup)
                            Case Else
                                Row += 1
                                With sprSpray
                                    If (Row >= .RowCount) Then .RowCount += 100
                                End With

                                Dim reReadFlag As Boolean = False

                                Dim inputDto As New SprInputDto
                                inputDto.ysCode = mRecord.yscode
                                inputDto.row = Row
                                inputDto.orderChk = OrderChk
                                ' The DTO's chongto is 0, while mcChongto carries the item's total
                                ' and mcChongto1 the bundle's total.
                                inputDto.chongto = 0
                                inputDto.ilto = IlTo
                                inputDto.haesu = Haesu
                                inputDto.yongbup = Yongbup
                                inputDto.yewe = mRecord.yewe
                                inputDto.gu = mRecord.gupyeo
                                inputDto.both = Call_sub
                                inputDto.mcChongto = mcChongto
                                inputDto.mcChongto1 = Chongto
                                inputDto.reRead = True
                                inputDto.mcYes = True
                                inputDto.mdpGubun = mdpgubun
                                inputDto.mdpCode = mdpcode
                                inputDto.ddChamgo = mRecord.chamgo
                                inputDto.mcSeq = SEQ
                                inputDto.basis = mdpBasis
                                inputDto.seCode = mdpSeCode
                                inputDto.chim = mdpChim
                                inputDto.hyul1 = mdpHyul1
                                inputDto.hyul2 = mdpHyul2
                                inputDto.hyul3 = mdpHyul3

                                inputDto.mcChongtoFix = mcChongtoFlag
                                inputDto.jGubun = mRecord.etc4
                                Dim wysInstance = SprInput(inputDto, True, reReadFlag, False, False)

                                ' When SprInput sets reReadFlag, the remaining items are skipped.
                                ' The row above is removed if it has the header color.
                                If reReadFlag Then
                                    If sprSpray.Cells(Row - 1, 0, Row - 1, sprSpray.ColumnCount - 1).BackColor = Color.FromArgb(255, 224, 192) Then
                                        sprSpray.Rows(Row - 1).Remove()
                                    End If
                                    Exit For
                                End If

                                ' A non-empty first character of ReadResult means the item was not
                                ' written. Row is decremented so the next item reuses that row.
                                ' When the 묶음중지약수가알림 setting is on, ysRepSeek shows a notice.
                                If Strings.Left(wysInstance.ReadResult, 1) <> "" Then
                                    If BaseListR.진료실.묶음중지약수가알림 Then
                                        Call ysRepSeek(Hanbang, mRecord.yscode, CurrentRecord.Ymd, False, False, "")
                                    End If
                                    Row -= 1

                                ElseIf Trim(wysInstance.Dcode) <> "" Then
                                    ' A returned Dcode is entered on the following row in the same
                                    ' sequence. A "D" result gives that row back.
                                    Row += 1
                                    wysInstance = SprInput(New SprInputDto With {
                                        .ysCode = wysInstance.Dcode,
                                        .row = Row,
                                        .orderChk = OrderChk,
                                        .mcSeq = SEQ
                                    })

                                    If wysInstance.ReadResult = "D" Then
                                        Row -= 1
                                    End If
                                End If
                        End Select
                    End If
                End If
            Next
            ' When no note or A/C item was placed, the row at Row is removed, which usually leaves
            ' no empty header behind.
            If Not CCValue Then
                sprSpray.RemoveRows(Row, 1)
            End If


        End If
        '처방미리보기
        Row = sprSpray.GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
        ' Makes sure a blank row exists after the data, then puts the cursor on the code column of
        ' the last filled row.
        If Row >= sprSpray.RowCount Then sprSpray.RowCount += 1
        With sprSpray
            .SetActiveCell(sprSpray.GetLastNonEmptyRow(NonEmptyItemFlag.Data), GetIndex("코드"))
        End With
    End Sub
End Class
