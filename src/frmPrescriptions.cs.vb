' This is a prescription-entry control. It reads a saved hcheopdata record, turns a chosen code
' into a row on the active prescription sheet, and reads the "진료내역" sheet back into the visit
' record. The OrderInsert_Ys overloads and CodeRecord build a SprInputDto and pass it to SprInput.
' On the "PRN" and "인슐린처방" sheets they call PRNInput instead. When SprInput returns a non-blank
' Dcode, that code is entered as a second row. The SprInput paths then call LeaveRow, which
' rebuilds the shared _jyRecords array from every filled row and stores it on Public_Main, and
' then LastFocus. CurrentRecord, Public_Main, WSREC and PGNAME are read as shared state
' throughout.
Imports ComPublic.Prescription.Models

Imports cspCalculateStructure.clsCalculateStructure

Imports FarPoint.Win.Spread

Imports cspModCommon
Imports cspModCommon.modCommon
Imports cspModCommon.CsChk
Imports cspModComSpread.modComSpread

Imports MySql.Data.MySqlClient

Partial Public Class frmPrescriptions
    Inherits UserControl

    ''' <summary>
    ''' Looks up one hcheopdata row by its four keys. Appending "" to Ymd and Saup turns a Nothing
    ''' argument into an empty string before it is escaped.
    ''' </summary>
    Friend Function CheopDataRead(ByVal JrAuto As Integer, ByVal JyAuto As Integer, ByVal Ymd As String, ByVal Saup As String) As hCheopDataRecord

        ' The integer keys go in through CStr, and the two string keys are escaped with
        ' MySqlHelper.EscapeString and quoted.
        Dim strQuery As String = " SELECT * FROM hcheopdata "
        strQuery = strQuery + " WHERE cd_jyauto = " & CStr(JyAuto)
        strQuery = strQuery + " AND cd_jrauto = " & CStr(JrAuto)
        strQuery = strQuery + " AND cd_ymd = '" & MySqlHelper.EscapeString(Ymd & "") & "' "
        strQuery = strQuery + " AND cd_saup = '" & MySqlHelper.EscapeString(Saup & "") & "' "

        Dim DR As DataTable
        DR = My_SELECT(DbConnection, strQuery, WSREC.DBDir)
        ' With no match, the caller gets a new hCheopDataRecord with default fields instead of an
        ' error.
        If DR.Rows.Count = 0 Then
            Dim EmptyRecord As New hCheopDataRecord
            DR = Nothing
            Return EmptyRecord
        End If

        Dim ChRecord As hCheopDataRecord
        ' If several rows match, only the first is converted.
        ChRecord = DllReflection("cspEMRJiwon.dll", "clsEMRJiwon").CheopDataReadFromDR(DR.Rows(0))

        Return ChRecord
    End Function

    ''' <summary>
    ''' Only code, yewe and chamgo are forwarded. The five empty slots leave Gu, ilto, Haesu,
    ''' Chongto and Yongbup at their defaults, so chamgo lands in the eighth parameter, Chamgo.
    ''' </summary>
    Public Sub YakCodeRecord(ByVal var As cspModCommon.CallVariableModel)
        OrderInsert_Ys(var.code, var.yewe, , , , , , var.chamgo)
    End Sub

    ''' <summary>
    ''' Unlike the single-argument overload, this one passes dto.HotMcBool, Allcancel and two False
    ''' flags to both SprInput calls.
    ''' </summary>
    Public Sub OrderInsert_Ys(ByVal dto As SprInputDto, ByRef Allcancel As Boolean)
        PrescriptionSpread.Focus()

        ' An empty yewe takes the value from the main form's txt_Yewe box.
        If dto.yewe = "" Then
            dto.yewe = Public_Main.txt_Yewe.text
        End If

        ' PRN and insulin sheets skip the med-info check, SprInput, LeaveRow and LastFocus
        ' entirely. The row is added through PRNInput with row -1.
        If PrescriptionSpread.ActiveSheet.SheetName = "PRN" Or PrescriptionSpread.ActiveSheet.SheetName = "인슐린처방" Then
            PRNInput(PrescriptionSpread.ActiveSheet.SheetName, dto.ysCode, -1, dto.ilto, dto.haesu, dto.chongto, dto.yongbup, dto.ddChamgo, dto.oneDose, dto.interval, dto.maxHaesu)
            Exit Sub
        End If

        Dim ErrSting As String = ""
        ' A message is shown only when the check returns True with non-empty text, and entry
        ' continues either way.
        If MedinfoEtc1Chk(Hanbang, dto.ysCode, ErrSting) Then
            If ErrSting <> "" Then
                Msg(ErrSting)
            End If
        End If

        Dim wy As wysRecord = SprInput(dto, dto.HotMcBool, Allcancel, False, False)

        ' A non-blank Dcode is entered as its own row with row -1 and orderChk "Y". The
        ' follow-up's own Dcode is not checked, so at most two rows come from one call.
        If Trim(wy.Dcode) <> "" Then
            Dim wDto = New SprInputDto()

            wDto.ysCode = wy.Dcode
            wDto.row = -1
            wDto.orderChk = "Y"

            SprInput(wDto, dto.HotMcBool, Allcancel, False, False)
        End If

        ' LeaveRow runs after both rows are in, so the visit record and totals include the
        ' follow-up code. LastFocus then moves to the next empty code cell.
        LeaveRow(CurrentRecord)
        LastFocus(PrescriptionSpread.ActiveSheet)
    End Sub

    ''' <summary>
    ''' Same flow as the Allcancel overload, except that SprInput is called with only the dto.
    ''' </summary>
    Public Sub OrderInsert_Ys(ByVal dto As SprInputDto)
        PrescriptionSpread.Focus()

        If dto.yewe = "" Then
            dto.yewe = Public_Main.txt_Yewe.text
        End If

        If PrescriptionSpread.ActiveSheet.SheetName = "PRN" Or PrescriptionSpread.ActiveSheet.SheetName = "인슐린처방" Then
            PRNInput(PrescriptionSpread.ActiveSheet.SheetName, dto.ysCode, -1, dto.ilto, dto.haesu, dto.chongto, dto.yongbup, dto.ddChamgo, dto.oneDose, dto.interval, dto.maxHaesu)
            Exit Sub
        End If

        Dim ErrSting As String = ""
        If MedinfoEtc1Chk(Hanbang, dto.ysCode, ErrSting) Then
            If ErrSting <> "" Then
                Msg(ErrSting)
            End If
        End If

        Dim wy As wysRecord = SprInput(dto)

        If Trim(wy.Dcode) <> "" Then
            Dim wDto = New SprInputDto()

            wDto.ysCode = wy.Dcode
            wDto.row = -1
            wDto.orderChk = "Y"

            SprInput(wDto)
        End If

        LeaveRow(CurrentRecord)
        LastFocus(PrescriptionSpread.ActiveSheet)
    End Sub

    ''' <summary>
    ''' Copies the positional arguments into a new dto with row -1 and orderChk "Y", then delegates.
    ''' An empty weCode therefore still falls back to txt_Yewe in the dto overload.
    ''' </summary>
    Public Sub OrderInsert_Ys(
        ByVal Code As String,
        ByVal weCode As String,
        Optional ByVal Gu As String = "",
        Optional ByVal ilto As Double = 0,
        Optional ByVal Haesu As Integer = 0,
        Optional ByVal Chongto As Integer = 0,
        Optional ByVal Yongbup As String = "",
        Optional ByVal Chamgo As String = "",
        Optional ByVal JGubun As String = "",
        Optional ByVal ReRead As Boolean = False,
        Optional ByVal chim As String = "",
        Optional ByVal hyul1 As String = "",
        Optional ByVal hyul2 As String = "",
        Optional ByVal hyul3 As String = "",
        Optional ByVal oneDose As String = "",
        Optional ByVal interval As String = "",
        Optional ByVal maxHaesu As String = ""
        )

        Dim dto = New SprInputDto()

        dto.ysCode = Code
        dto.row = -1
        dto.orderChk = "Y"
        dto.chongto = Chongto
        dto.ilto = ilto
        dto.haesu = Haesu
        dto.yongbup = Yongbup
        dto.yewe = weCode
        dto.gu = Gu
        dto.ddChamgo = Chamgo
        dto.jGubun = JGubun
        dto.reRead = ReRead
        dto.chim = chim
        dto.hyul1 = hyul1
        dto.hyul2 = hyul2
        dto.hyul3 = hyul3
        dto.oneDose = oneDose
        dto.interval = interval
        dto.maxHaesu = maxHaesu

        OrderInsert_Ys(dto)
    End Sub

    ''' <summary>
    ''' 선택한 코드를 현재 시트에 처방으로 입력
    ''' </summary>
    ''' <param name="var"></param>
    Public Sub CodeRecord(ByVal var As cspModCommon.CallVariableModel)

        Dim Code As String
        Dim weCode As String
        Dim Ye As String

        Dim ilto As Double
        Dim Haesu As Integer
        Dim Chongto As Integer

        ' Only these three sheet names react; on any other active sheet the call does nothing.
        Select Case PrescriptionSpread.ActiveSheet.SheetName

            Case "진료내역", "PRN", "인슐린처방"
                Code = var.code
                '2021-09-24 지예위 변환
                weCode = Public_Main.txt_Yewe.text
                Ye = var.yewe

                ' A non-empty var.yewe overrides the form's default.
                If Ye <> "" Then
                    weCode = Ye
                End If

                ilto = 0
                ' Empty or non-numeric text leaves 0. Haesu and Chongto are Integers, so the
                ' Decimal from CDec is rounded on assignment: "2.5" becomes 2 and "3.5" becomes 4.
                If IsNumeric(var.ilto) Then ilto = CDec(var.ilto)

                Haesu = 0
                If IsNumeric(var.haesu) Then Haesu = CDec(var.haesu)

                Chongto = 0
                If IsNumeric(var.chongto) Then Chongto = CDec(var.chongto)

                PrescriptionSpread.Focus()
                With PrescriptionSpread.ActiveSheet
                    ' A blank code is treated as free text. The name goes into the 명칭 cell of the
                    ' row after the last filled row, and no SprInput or LeaveRow follows. On an
                    ' empty sheet GetLastNonEmptyRow gives -1, so this is row 0.
                    If Trim(Code) = "" Then
                        Dim nextRow As Integer
                        nextRow = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
                        .Cells(nextRow, .Columns("명칭").Index).Value = var.myung
                        If PrescriptionSpread.ActiveSheet.SheetName = "진료내역" Then
                            spreadSeqSet(PrescriptionSpread.Sheets("진료내역"), nextRow, CurrentRecord.Ymd, 0)
                        End If
                        SetPrnDate(PrescriptionSpread, nextRow)
                        LastFocus()
                    Else

                        Select Case PrescriptionSpread.ActiveSheet.SheetName
                            Case "PRN", "인슐린처방"
                                PRNInput(PrescriptionSpread.ActiveSheet.SheetName, Code, -1, ilto, Haesu, Chongto, var.yongbup, var.chamgo, var.oneDose, var.interval, var.maxHaesu)

                            Case Else
                                ' This dto also carries basis, seCode and mcChongtoFix, which the
                                ' positional overload does not set. var.chamgo is not copied here,
                                ' while the PRN branch passes it on.
                                Dim dto = New SprInputDto()

                                dto.ysCode = Code
                                dto.row = -1
                                dto.orderChk = "Y"
                                dto.chongto = Chongto
                                dto.ilto = ilto
                                dto.haesu = Haesu
                                dto.yongbup = var.yongbup
                                dto.yewe = weCode
                                dto.gu = var.gu
                                dto.basis = var.basis
                                dto.seCode = var.seCode
                                dto.chim = var.chim
                                dto.hyul1 = var.hyul1
                                dto.hyul2 = var.hyul2
                                dto.hyul3 = var.hyul3
                                dto.mcChongtoFix = var.mcChongtoFix
                                dto.jGubun = var.jGubun

                                Dim wy As wysRecord = SprInput(dto)

                                If Trim(wy.Dcode) <> "" Then
                                    Dim wDto = New SprInputDto()

                                    wDto.ysCode = wy.Dcode
                                    wDto.row = -1
                                    wDto.orderChk = "Y"

                                    SprInput(wDto)
                                End If

                                LeaveRow(CurrentRecord)
                                ' Passing True also gives the spreadsheet focus again.
                                LastFocus(PrescriptionSpread.ActiveSheet, True)

                        End Select
                    End If

                End With

        End Select

    End Sub

    ''' <summary>
    ''' When WSREC.Setup60 is "Y" (case and spaces ignored), the text goes to the 증상 box on a new
    ''' line. Otherwise it becomes a name-only row on "진료내역" with a sequence value set.
    ''' </summary>
    Public Sub OrderInsert_Symptom(ByVal Myung As String)

        Dim sRow As Integer
        Dim Jungsang As RichTextBox

        PrescriptionSpread.Focus()

        If UCase(Trim(WSREC.Setup60)) = "Y" Then
            Jungsang = Public_Main.txt_Jungsang
            If Trim(Jungsang.Text) = "" Then
                Jungsang.Text = Myung
            Else
                Jungsang.Text = Jungsang.Text & vbCrLf & Myung
            End If

        Else
            With PrescriptionSpread.Sheets("진료내역")

                sRow = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1

                .Cells(sRow, .Columns("명칭").Index).Value = Myung

                spreadSeqSet(PrescriptionSpread.Sheets("진료내역"), sRow, CurrentRecord.Ymd, 0)

                ' Focus goes to the active sheet, which may not be "진료내역" even though the row was
                ' written there.
                LastFocus(PrescriptionSpread.ActiveSheet)
            End With
        End If

    End Sub

    ''' <summary>
    ''' 마지막 입력행 다음 행의 코드 칸으로 포커스 이동
    ''' </summary>
    ''' <param name="Sv"></param>
    ''' <param name="SprFocus"></param>
    Public Sub LastFocus(Optional ByVal Sv As SheetView = Nothing, Optional ByVal SprFocus As Boolean = False)

        ' With no sheet given, the active sheet is used.
        If Sv Is Nothing Then Sv = PrescriptionSpread.ActiveSheet

        If SprFocus = True Then
            PrescriptionSpread.Focus()
        End If
        With Sv
            Dim JR_DataLastRow As Integer = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
            ' The target row is one past the last filled row. If it falls outside the sheet, 100
            ' rows are added so SetActiveCell has a row to land on.
            If JR_DataLastRow >= .RowCount Then
                '20230531 진료내역 증가 스프레드
                .RowCount += 100
            End If
            .SetActiveCell(JR_DataLastRow, .Columns("코드").Index)
            ' The viewport is scrolled so the target sits about 15 rows below the top: a target of
            ' row 40 gives top row 25.
            PrescriptionSpread.SetViewportTopRow(0, JR_DataLastRow - 15)
            PrescriptionSpread.SetViewportLeftColumn(0, 0)
        End With

    End Sub


    ''' <summary>
    ''' 입력된 처방을 읽어 진료 레코드에 반영
    ''' </summary>
    ''' <param name="NotGaesan"> 금액 재계산 안함의 default 값은 false</param>
    Public Sub LeaveRow(ByVal tjR As jrRecord, Optional ByVal NotGaesan As Boolean = False, Optional ByRef tewonYakTrue As Boolean = False)

        ' Rebuilds the visit's item list from "진료내역", recomputes Np and Etc14, publishes both
        ' through Public_Main, and may trigger a fee recalculation. It returns before any reset
        ' when PGNAME is "처방일괄입력".
        Dim Row As Integer

        Dim JrDate As String
        JrDate = Format(Public_Main.Schedule, "yyyyMMdd")

        If PGNAME = "처방일괄입력" Then Exit Sub

        frmSkCodes.skSpreadToType(Public_Main.JS)

        tjR.Np = 0
        tjR.Etc14 = 0

        Dim Chongto As Integer = 0

        ' Each call discards the previous array, so _jyRecords always mirrors the sheet as it is
        ' now.
        ReDim _jyRecords(0)
        Dim JyCnt As Integer = 0

        With PrescriptionSpread.Sheets("진료내역")
            Dim colNo As ColumnIndexLookup(Of String, Integer) = Function(colName As String) .Columns(colName).Index

            For Row = 0 To .GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                Dim pCode As String = Trim(.Cells(Row, colNo("코드")).Value)
                Dim pDC As String = Trim(.Cells(Row, colNo("DC")).Value)

                ' A row counts when its code is non-blank, unless it is both DC "1" and hidden. A
                ' DC row that is still visible is read.
                If Trim(pCode) <> "" And Not (pDC = "1" And (Not .Rows(Row).Visible)) Then

                    YsRead(_jyRecords, JyCnt, Row, JrDate, False)


                    '토혈약 처방 
                    If _jyRecords(JyCnt).hCode = "03" And _jyRecords(JyCnt).mCode = "22" Then
                        ' If several rows match 03/22, the last one's Chongto wins. Any positive
                        ' value sets tewonYakTrue below.
                        Chongto = _jyRecords(JyCnt).Chongto
                    End If

                    ' Only for non-Hanbang, unsaved (Auto 0) records with Weibgu "2". A row with
                    ' "M" in column G has its mc_etc4 looked up to set the 초재진 combo: "1" gives E,
                    ' "3" gives 7 and "4" gives 8, while "2" asks before switching to F.
                    Dim jEtc2_G = Not Hanbang AndAlso CurrentRecord.Auto = 0 And CurrentRecord.Weibgu = "2"
                    If jEtc2_G And UCase(.Cells(Row, .Columns("G").Index).Value) = "M" Then
                        Dim mc_etc4_q As String
                        mc_etc4_q = " SELECT mc_etc4 FROM mc "
                        mc_etc4_q = mc_etc4_q + " WHERE mc_code = '" & MySqlHelper.EscapeString(pCode & "") & "' "

                        Dim mc_etc4_dt As DataTable
                        mc_etc4_dt = My_SELECT(DbConnection, mc_etc4_q, WSREC.DBDir)

                        If mc_etc4_dt.Rows.Count > 0 Then
                            Dim mc_etc4 = Trim(mc_etc4_dt.Rows(0)(0) & "")
                            Select Case mc_etc4
                                Case "1"
                                    Public_Main.com_chojae.SelectedValue = "E"
                                Case "2"
                                    If Public_Main.com_chojae.SelectedValue <> "F" Then
                                        ' No prompt appears when the date is 20120401 or later and
                                        ' either kSetup10 is "M" or Yuhyung is not "04". For
                                        ' example, Ymd 20130105 with Yuhyung "04" and kSetup10 ""
                                        ' does prompt.
                                        If Not (Trim(CurrentRecord.Ymd) >= "20120401" And (UCase(Trim(PatientSetupRecords(CurrentRecord.Saup).kSetup10)) = "M" Or Trim(CurrentRecord.Yuhyung) <> "04")) Then
                                            If Msg("해당 묶음은 만성질환 코드로 설정되어있습니다." & vbCrLf & "환자의 초재진 구분을 만성질환으로 변경하겠습니까?", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                                                Public_Main.com_chojae.SelectedValue = "F"
                                            End If
                                        End If
                                    End If
                                Case "3"
                                    Public_Main.com_chojae.SelectedValue = "7"
                                Case "4"
                                    Public_Main.com_chojae.SelectedValue = "8"
                            End Select
                        End If
                    End If

                    '최초상병 일 경우 지원금 기재
                    If Trim(tjR.Weibgu) = "2" And Trim(tjR.Yuhyung) = "05" And Trim(tjR.Ymd) >= "20140901" Then
                        ' The yyyyMMdd strings compare correctly as text, so "20140901" and later
                        ' qualify. Only an 08/29 item sets Np to 2.
                        If Trim(_jyRecords(JyCnt).hCode) = "08" And Trim(_jyRecords(JyCnt).mCode) = "29" Then
                            tjR.Np = "2"
                        End If
                    End If

                    ' Each counted row's 전송 cell is updated from its item.
                    SetJiwon전송(_jyRecords(JyCnt), Row)

                End If

            Next Row

            'Etc14: 처방료 제외 키입력건수
            tjR.Etc14 = GetJrEtc14

            Public_Main.JR = tjR
            Public_Main.jy = _jyRecords

            ' The ByRef flag is only ever raised here, never cleared, so a caller must pass False
            ' in to get a fresh answer.
            If Chongto > 0 Then tewonYakTrue = True

            ' Fee recalculation runs only in these programs and only once a chart number exists.
            Select Case PGNAME
                Case ("진료실"), ("한방진료실"), ("수납등록"), ("한방수납등록"), ("처방등록"), ("한방처방등록")
                    If CurrentRecord.Chart <> "" Then
                        Public_Main.Read_JinryoGaesan()
                    End If
            End Select

        End With

    End Sub

    Private Sub SetJiwon전송(jy As jyRecord, row As Integer)
        ' Items that are neither yakguk nor jusa bu codes keep their 전송 value untouched. For the
        ' others, each destination counts only when its WSREC switch is on.
        If Not jy.IsYakgukBuCode AndAlso Not jy.IsJusaBuCode Then Exit Sub

        Dim sjRow = CellX(PrescriptionSpread.Sheets("진료내역"), row, "전송")

        '전송 대상이면 "Y", "R" 값은 그대로 두고 그 외에는 "Y"로, 대상이 아니면 "N"으로 설정한다.
        If (jy.CanSendToYakguk AndAlso WSREC.YakukYn) OrElse (jy.CanSendToJusasil AndAlso WSREC.JusasilYn) Then
            Dim val As String = Trim(sjRow.Value)
            If val <> "Y" And val <> "R" Then sjRow.Value = "Y"
        Else
            sjRow.Value = "N"
        End If
    End Sub

    ''' <summary>
    ''' Splits on GubunStr ("|" by default) and trims the first two pieces. "A | B|C" gives "A" and
    ''' "B"; a missing second piece gives "" and any extra pieces are ignored. Empty input leaves
    ''' both values "".
    ''' </summary>
    Friend Sub Get_Hyul(ByVal ValueText As String, ByRef Value1 As String, Optional ByRef Value2 As String = "", Optional GubunStr As String = "|")
        '20150709
        Dim Str As String()
        Str = Split(ValueText, GubunStr)
        Value1 = Trim(Str(0))
        If Str.Length > 1 Then
            Value2 = Trim(Str(1))
        Else
            Value2 = ""
        End If
    End Sub

End Class
