' Builds a herbal prescription in the editable grid `spr`, then validates it and packs it into an
' `hCheopDataRecord`. Rows come from two grids: double-clicking a `sprList` row adds one herb or
' loads a whole prescription, and double-clicking a `sprYakjae` row adds one herb with zero
' volume. Every insert goes through `YakjeADD` and is followed by `GetAmount`. OK and the
' user-code button both call `DataToStructure`, which reads the header controls and every
' non-empty `spr` row. OK keeps the result in `CheopRecord` and closes the form, while the
' user-code button passes it to `CheopDataSave`. Key and drag handlers on `spr` insert, delete and
' reorder herb rows.
Imports DevComponents.DotNetBar
Imports FarPoint.Win.Spread
Imports cspModCommon
Imports cspModComRecord
Imports cspVarSetup
Imports cspControls
Imports cspCalculateStructure
Imports FarPoint.Win
Imports MySql.Data.MySqlClient
Imports cspModComSpread
Imports cspAI
Imports cspCalculateStructure.clsCalculateStructure
Imports Newtonsoft.Json
Imports cspDrawPrint
Imports ConvenientLib

Partial Public Class frmCheopData
    Inherits OfficeForm

    ''' <summary>
    ''' The `Header` column decides the action. "0" adds that single herb, and "1" clears `spr` and
    ''' loads a prescription header plus its herb rows. Any other value adds nothing, and only
    ''' `GetAmount` runs.
    ''' </summary>
    Private Sub sprList_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprList.CellDoubleClick
        ' Clicks on the column header or outside the data rows are ignored.
        If e.ColumnHeader Or e.Row < 0 Then
            Exit Sub
        End If

        With sprList.Sheets(0)
            Dim sType As String = Trim(.Cells(e.Row, .Columns("Header").Index).Value)
            Select Case sType
                Case "0"
                    Dim tYakje As String = Trim(.Cells(e.Row, .Columns("약제").Index).Value)
                    Dim tVolumn As String = Trim(.Cells(e.Row, .Columns("Volumn").Index).Value)
                    Dim tYakjeCode As String = Trim(.Cells(e.Row, .Columns("약제코드").Index).Value)

                    ' The ingredient code is looked up from the herb code, because the list row
                    ' does not carry one.
                    Dim Sungbun As String = clsCalcModule.hyakjaeSungbunSeek(tYakjeCode, "0")

                    ' `CodeCheck` is True here, so the user is asked before a herb code already in
                    ' `spr` is added again.
                    Call YakjeADD(tYakje, tYakjeCode, CDbl(tVolumn), True, Sungbun)

                Case "1"
                    ' The grid is reset to 20 empty rows before the code check, so a header row
                    ' with an empty `chCode` leaves `spr` cleared and skips `GetAmount`.
                    With spr.Sheets(0)
                        .RowCount = 0
                        .RowCount = 20
                    End With

                    Dim tchCode As String = Trim(.Cells(e.Row, .Columns("chCode").Index).Value)
                    If tchCode = "" Then
                        Exit Sub
                    End If
                    Dim tGubun As String = Trim(.Cells(e.Row, .Columns("Gubun").Index).Value)
                    Dim tBunryu1 As String = Trim(.Cells(e.Row, .Columns("분류1").Index).Value)
                    Dim tChamgo As String = Trim(.Cells(e.Row, .Columns("참고사항").Index).Value)

                    Dim tMyung As String = Trim(.Cells(e.Row, .Columns("약제").Index).Value)
                    Dim tHanja As String = Trim(.Cells(e.Row, .Columns("한자").Index).Value)

                    txtChCode.Text = tchCode
                    txtChMyung.Text = tMyung
                    txtHanja.Text = tHanja

                    txtGubun.Text = tGubun
                    txtBunryu1.Text = tBunryu1

                    txtChamgo.Text = tChamgo

                    ' These three combos are blanked so that selections from a previously loaded
                    ' prescription are not carried into this one.
                    cmb변증코드.Text = ""
                    cmb처방방제분류.Text = ""
                    cmbSkCodes.Text = ""

                    ' The accident number and the consent flag are looked up from the current
                    ' patient's chart, type and date in `JrData`.
                    txtAcceptNO.Text = clsCalcModule.aceeptNOSeek(JrData.Chart, JrData.Yuhyung, JrData.Ymd)
                    chk환자동의여부.Checked = clsCalcModule.herbsCarConsentCheck(JrData.Chart, JrData.Ymd)

                    ysCodeSetting()
                    ' The quantity fields are reset to their defaults of 1 and the amount to 0 for
                    ' the new prescription.
                    YakjaeAmountSet()

                    ' A prescription's herb rows must directly follow its header row with the same
                    ' `chCode` and `Gubun`, because the scan stops at the first mismatch.
                    ' `CodeCheck` is False so loading raises no duplicate prompts, and `CDbl`
                    ' throws on an empty or non-numeric volume.
                    For i As Integer = e.Row + 1 To .RowCount - 1
                        If tchCode = Trim(.Cells(i, .Columns("chCode").Index).Value) And
                            tGubun = Trim(.Cells(i, .Columns("Gubun").Index).Value) Then
                            Dim tYakje As String = Trim(.Cells(i, .Columns("약제").Index).Value)
                            Dim tVolumn As String = Trim(.Cells(i, .Columns("Volumn").Index).Value)
                            Dim tYakjeCode As String = Trim(.Cells(i, .Columns("약제코드").Index).Value)

                            Dim Sungbun As String = clsCalcModule.hyakjaeSungbunSeek(tYakjeCode, "0")
                            Call YakjeADD(tYakje, tYakjeCode, CDbl(tVolumn), False, Sungbun)
                        Else
                            Exit For
                        End If
                    Next
            End Select

            ' The total is recalculated after every case, including when nothing was added.
            GetAmount()
        End With
    End Sub

    ''' <summary>
    ''' A herb picked here always enters with volume 0, so `DataToStructure` will reject the row
    ''' until the user types a volume.
    ''' </summary>
    Private Sub sprYakjae_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprYakjae.CellDoubleClick
        If e.ColumnHeader Or e.Row < 0 Then Exit Sub
        With sprYakjae.Sheets(0)
            Dim Yakje As String = Trim(CellX(sprYakjae.Sheets(0), e.Row, "약제").Value)
            Dim YakjeCode As String = Trim(CellX(sprYakjae.Sheets(0), e.Row, "코드").Value)
            Dim Sungbun As String = Trim(CellX(sprYakjae.Sheets(0), e.Row, "성분코드").Value)
            Dim Volumn As Double = 0d  '클릭해서 넘어온건 용량 0

            ' The ingredient code is looked up only when the grid row has none of its own.
            If Trim(Sungbun) = "" Then
                Sungbun = clsCalcModule.hyakjaeSungbunSeek(YakjeCode, "0")
            End If

            Call YakjeADD(Yakje, YakjeCode, Volumn, True, Sungbun)
            Call GetAmount()
        End With
    End Sub

    ''' <summary>
    ''' When `CodeCheck` is True, the herb codes are scanned up to the last data row. The user is
    ''' asked once, at the first match, and answering No aborts the add. The new row always goes
    ''' after the last non-empty row rather than into a gap, and the unit is fixed at "g".
    ''' </summary>
    Private Sub YakjeADD(Yakje As String, YakjeCode As String, Optional ByVal Volumn As Double = 0, Optional ByVal CodeCheck As Boolean = True, Optional ByVal Sungbun As String = "")
        Dim msg As String

        With spr.Sheets(0)

            Dim nRow As Integer
            If CodeCheck Then
                Dim lastRow As Integer = .GetLastNonEmptyRow(NonEmptyItemFlag.Data)

                For nRow = 0 To lastRow
                    If Trim(.Cells(nRow, .Columns("약제코드").Index).Value) = YakjeCode Then
                        msg = "현재 입력하려는 약제코드(" + YakjeCode + ")가 이미 존재합니다. 그래도 추가하겠습니까?"
                        If cspModCommon.modCommon.Msg(msg, MessageBoxButtons.YesNo, 1, "") = Windows.Forms.DialogResult.No Then Exit Sub
                        Exit For
                    End If
                Next
            End If

            nRow = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
            ' The sheet grows in blocks of 20 when the target row is past the end. For example,
            ' with the last data row at 19 and `RowCount` 20, the target row is 20 and `RowCount`
            ' becomes 40.
            If .RowCount <= nRow Then .RowCount += 20
            CellX(spr.Sheets(0), nRow, "약제명").Value = Yakje
            CellX(spr.Sheets(0), nRow, "용량").Value = Volumn
            CellX(spr.Sheets(0), nRow, "단위").Value = "g"
            CellX(spr.Sheets(0), nRow, "약제코드").Value = YakjeCode
            CellX(spr.Sheets(0), nRow, "성분코드").Value = Sungbun
        End With
    End Sub

    ''' <summary>
    ''' Defaults for a freshly loaded prescription: 1 for each quantity field, and 0 for the volume
    ''' control and the amount.
    ''' </summary>
    Private Sub YakjaeAmountSet()
        iiHaesu.Value = 1
        iiCheop.Value = 1
        iiChongto.Value = 1
        iiPack.Value = 1
        iiCC.Value = 0
        txtKumak.Text = 0
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click

        Me.Close()
    End Sub

    ''' <summary>
    ''' `CheopRecord` is filled in place through `ByRef`. On failure the form stays open and, on
    ''' some paths, `CheopRecord` holds a partly filled record.
    ''' </summary>
    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click

        If DataToStructure(CheopRecord) = True Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Parses text of the form "code|name|gubun". If there are fewer than three parts or the first
    ''' part is blank, the `ByRef` arguments are left untouched. For example, "A01.2|x|1" gives the
    ''' code "A01.2", which the caller later reduces to "A012".
    ''' </summary>
    Private Sub skCodeSlice(skText As String, ByRef skCode As String, ByRef skName As String, ByRef skGubun As String)
        Dim tCode() As String
        tCode = Split(skText, "|")
        If UBound(tCode) >= 2 Then
            If Trim(tCode(0)) = "" Then Exit Sub
            skCode = tCode(0)
            skName = tCode(1)
            skGubun = tCode(2)
        End If
    End Sub

    ''' <summary>
    ''' Hard failures (missing name, missing code, a volume of 0 or less, an empty list, declining
    ''' missing herb codes, duplicates) replace `cdR` with an empty record and return False. The
    ''' day-count and insurance prompts return False without clearing it. `isBase` True builds a
    ''' reusable template and skips all patient and insurance data.
    ''' </summary>
    Private Function DataToStructure(ByRef cdR As clsCalculateStructure.hCheopDataRecord, Optional ByVal isBase As Boolean = False) As Boolean
        With cdR
            cdR = New clsCalculateStructure.hCheopDataRecord

            '첩약-탕제실, 첩약-병동
            '-------------------------------------------------------------------------------------
            .YsCode = "첩약-탕제실"
            ' The ward code is set only when its checkbox is ticked, and the other optional codes
            ' are read only while their text boxes are visible.
            .aYsCode = If(chkWardCode.Checked, "첩약-병동", "")
            .jYsCode = If(txtjYsCode.Visible, Trim(txtjYsCode.Text), "")

            .bYsCode = Trim(txtbYsCode.Text)
            .tysCode = If(txtTYsCode.Visible, Trim(txtTYsCode.Text), "")
            .Myung = Trim(txtChMyung.Text)

            ' The prescription name and code are the only header fields that block saving
            ' outright.
            If .Myung = "" Then
                Call cspModCommon.modCommon.Msg("처방명칭을 입력해주세요.", MessageBoxButtons.OK, 1, "")
                cdR = New clsCalculateStructure.hCheopDataRecord
                Return False
            End If

            .chCode = Trim(txtChCode.Text)
            If .chCode = "" Then
                Call cspModCommon.modCommon.Msg("첩약코드를 입력해주세요.", MessageBoxButtons.OK, 1, "")
                cdR = New clsCalculateStructure.hCheopDataRecord
                Return False
            End If
            .Gubun = Trim(txtGubun.Text)
            .Bunryu1 = Trim(txtBunryu1.Text)
            .Hanja = Trim(txtHanja.Text)
            .Chamgo = Trim(txtChamgo.Text)
            .OrderChamgo = Trim(txtOrderChamgo.Text)
            .Haesu = iiHaesu.Value
            .Chongto = iiChongto.Value
            .CC = iiCC.Value
            .Cheop = iiCheop.Value
            .Pack = iiPack.Value
            ' `Seq` and `bSeq` are form-level values carried into the record unchanged.
            .Seq = Seq
            .bSeq = bSeq

            ' `daysHerb` is `Cheop` divided by `Chongto`. For example, 3 and 2 give 1.5, which is
            ' not whole, so the user is warned and No is the default button.
            .daysHerb = .Cheop / .Chongto
            If .daysHerb <> CInt(.daysHerb) Then
                If MsgBox("하루당 첩수가 정수가아닙니다.!!" & vbCrLf & "첩수를 확인하세요.!!" & vbCrLf & "그래도, 계속하시겠습니까?", vbYesNo + vbDefaultButton2, "한 결 메 디 (주)") = vbNo Then
                    Return False
                End If
            End If

            If Trim(cmb변증코드.Text) <> "" Then
                ' Only column 0 of the selected combo item is stored.
                .변증코드 = csCombo.SelectedValue(cmb변증코드, 0)
            End If

            If Trim(cmb처방방제분류.Text) <> "" Then
                .처방방제분류 = csCombo.SelectedValue(cmb처방방제분류, 0)
            End If


            If isBase = False Then
                .환자동의여부 = If(chk환자동의여부.Checked, "1", "0")
                .acceptNO = Trim(txtAcceptNO.Text)
                .Reason = Trim(txtReason.Text)

                .탕전유형 = csCombo.SelectedValue(cmb탕전유형, 0)
                Dim org탕전유형 As String = Trim(.탕전유형)
                ' `탕전유형` is normalised: "02" and "03" are kept, and anything else, including an
                ' empty selection, becomes "01".
                Select Case org탕전유형
                    Case "02", "03"
                    Case Else
                        .탕전유형 = "01"
                End Select

                If Trim(cmbSkCodes.Text) <> "" Then
                    .skCode = csCombo.SelectedValue(Me.cmbSkCodes, 0)
                    .skName = csCombo.SelectedValue(Me.cmbSkCodes, 1)
                    .skGubun = csCombo.SelectedValue(Me.cmbSkCodes, 2)
                End If

                ' When the combo's selected item yields no code, the typed combo text is parsed as
                ' "code|name|gubun" instead.
                If Trim(.skCode) = "" AndAlso Trim(cmbSkCodes.Text) <> "" Then
                    skCodeSlice(cmbSkCodes.Text, .skCode, .skName, .skGubun)
                End If


                ' Dots are stripped from the code, so "A01.2" is stored as "A012".
                .skCode = Replace(.skCode, ".", "")

                .notSubmit = If(chkNotSubmit.Checked, "1", "0")
                ' For new-style prescriptions that are not flagged as not-submitted, each missing
                ' submission field gets its own prompt, and answering No at any prompt cancels the
                ' save.
                If isNewHerbs AndAlso Trim(cdR.notSubmit) <> "1" Then
                    If Trim(.acceptNO) = "" Then
                        If MsgBox("자동차보험 한방첩약 심평원제출시 `사고접수번호`는 필수 입력입니다.!!" & vbCrLf & "그래도, 계속하시겠습니까?", vbYesNo + vbDefaultButton2, "한 결 메 디 (주)") = vbNo Then
                            Return False
                        End If
                    End If

                    If Trim(.탕전유형) = "" Then
                        If MsgBox("자동차보험 한방첩약 심평원제출시 `탕전유형`은 필수 입력입니다.!!" & vbCrLf & "그래도, 계속하시겠습니까?", vbYesNo + vbDefaultButton2, "한 결 메 디 (주)") = vbNo Then
                            Return False
                        End If
                    End If

                    If Trim(.처방방제분류) = "" Then
                        If MsgBox("자동차보험 한방첩약 심평원제출시 `처방방제분류`는 필수 입력입니다.!!" & vbCrLf & "그래도, 계속하시겠습니까?", vbYesNo + vbDefaultButton2, "한 결 메 디 (주)") = vbNo Then
                            Return False
                        End If
                    End If

                    If Trim(.변증코드) = "" Then
                        If MsgBox("자동차보험 한방첩약 심평원제출시 `변증코드`는 필수 입력입니다.!!" & vbCrLf & "그래도, 계속하시겠습니까?", vbYesNo + vbDefaultButton2, "한 결 메 디 (주)") = vbNo Then
                            Return False
                        End If
                    End If

                    If Trim(.skCode) = "" Then
                        If MsgBox("자동차보험 한방첩약 심평원제출시 `상병코드`는 필수 입력입니다.!!" & vbCrLf & "그래도, 계속하시겠습니까?", vbYesNo + vbDefaultButton2, "한 결 메 디 (주)") = vbNo Then
                            Return False
                        End If
                    End If
                End If

                ' `herbsChongto` mirrors `Chongto` only for patient records, not templates.
                .herbsChongto = .Chongto

            End If
            '-------------------------------------------------------------------------------------
            If IsNumeric(txtKumak.Text) Then
                ' A non-numeric amount is stored as 0 rather than rejected.
                .Kumak = CDec(txtKumak.Text)
            Else
                .Kumak = 0
            End If
            'CheopList
            '-------------------------------------------------------------------------------------
            Dim isYakjaeItemNohan As Boolean = False

            ' The list is rebuilt from the grid on every call, so rows deleted in the grid never
            ' survive.
            .cheopList = New List(Of clsCalculateStructure.hCheopDataListRecord)
            With spr.Sheets(0)
                Dim Dup As Integer = 0

                ' Rows with a blank herb name are skipped. A non-numeric volume is not assigned
                ' and must still pass the check below.
                For i As Integer = 0 To .GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                    Dim dR As New clsCalculateStructure.hCheopDataListRecord

                    dR.Yakjae = Trim(.Cells(i, .Columns("약제명").Index).Value)
                    If dR.Yakjae = "" Then
                        Continue For
                    End If

                    If IsNumeric(CellX(spr.Sheets(0), i, "용량").Value) Then
                        dR.Volumn = CDec(CellX(spr.Sheets(0), i, "용량").Value)
                    End If

                    dR.Code = Trim(CellX(spr.Sheets(0), i, "약제코드").Value)

                    If dR.Volumn <= 0 Then
                        ' The row number shown is the 1-based grid row, counting skipped blank
                        ' rows.
                        Call cspModCommon.modCommon.Msg((i + 1) & "번째 줄 용량을 확인해주세요.!", MessageBoxButtons.OK, 1, "")
                        cdR = New clsCalculateStructure.hCheopDataRecord
                        Return False
                    End If

                    dR.Danwi = Trim(CellX(spr.Sheets(0), i, "단위").Value)

                    ' A herb without a code does not stop the loop. It sets a flag so the user is
                    ' asked only once after all rows are read.
                    If dR.Code = "" And dR.Yakjae <> "" Then
                        isYakjaeItemNohan = True
                    End If

                    dR.Sungbun = Trim(CellX(spr.Sheets(0), i, "성분코드").Value)

                    Dup += 1
                    ' `Dup` is a 1-based sequence over the rows actually kept. For example, filled
                    ' rows 0 and 2 around a blank row 1 get 1 and 2.
                    dR.Dup = Dup
                    cdR.cheopList.Add(dR)
                Next

                ' An empty list is always rejected, while missing codes only need confirmation.
                If cdR.cheopList.Count = 0 Then
                    Call cspModCommon.modCommon.Msg("약제를 등록해주세요", MessageBoxButtons.OK, 1, "")
                    cdR = New clsCalculateStructure.hCheopDataRecord
                    Return False
                ElseIf isYakjaeItemNohan = True Then
                    If cspModCommon.modCommon.Msg("약제리스트 중 코드가 누락된 건이 존재합니다. 계속 진행하시겠습니까?", MessageBoxButtons.YesNo, 2, "") = Windows.Forms.DialogResult.No Then
                        cdR = New clsCalculateStructure.hCheopDataRecord
                        Return False
                    End If
                End If

            End With
            '-------------------------------------------------------------------------------------

            If isBase = False Then
                ' When no consent is recorded, the user may open the consent form. Only a
                ' completed form sets the flag to "1", and declining does not cancel the save.
                If isNewHerbs Then
                    If clsCalcModule.herbsCarConsentCheck(JrData.Chart, JrData.Ymd) = False Then
                        If MsgBox("자동차보험 한방첩약 동의서가 작성되지 않은 환자입니다.!!" & vbCrLf & "동의서를 작성하시겠습니까?", vbYesNo, "한 결 메 디 (주)") = vbYes Then
                            If herbsCarContentShow(JrData.Chart, JrData.Ymd, _currentUser) Then
                                .환자동의여부 = "1"
                            End If
                        End If
                    End If


                    ' The duplicate check runs last, only for new-style patient prescriptions.
                    If herbsDuplicateCheck(cdR) Then
                        cdR = New clsCalculateStructure.hCheopDataRecord
                        Return False
                    End If
                End If
            End If

        End With
        Return True
    End Function

    ''' <summary>
    ''' Every pair of rows is compared once, as herb name joined to ingredient code, ignoring case.
    ''' The first match is reported and returns True. Because the two strings are joined, "AB"+"C"
    ''' matches "A"+"BC" as well as "ab"+"c".
    ''' </summary>
    Private Function herbsDuplicateCheck(cdR As clsCalculateStructure.hCheopDataRecord) As Boolean
        Dim oStr, nStr As String
        For List1 As Integer = 0 To cdR.cheopList.Count - 2
            oStr = cdR.cheopList(List1).Yakjae + cdR.cheopList(List1).Sungbun
            For List2 As Integer = List1 + 1 To cdR.cheopList.Count - 1
                nStr = cdR.cheopList(List2).Yakjae + cdR.cheopList(List2).Sungbun
                If UCase(oStr) = UCase(nStr) Then
                    Call modCommon.Msg("`" & cdR.cheopList(List1).Yakjae & "` 는(은) 중복으로 입력되어있습니다.!!" & vbCrLf & "자동차보험 한방첩약 제출시 오류가 발생합니다.!!", MessageBoxButtons.OK, 1, "")
                    Return True
                End If
            Next
        Next

        Return False
    End Function

    ''' <summary>
    ''' Opens the consent form modally and returns its `addConsent`. That flag starts as False, so
    ''' closing without saving reports False, and `Using` disposes the form afterwards.
    ''' </summary>
    Public Shared Function herbsCarContentShow(Chart As String, Ymd As String, ousrR As clsVarSetup.userRecord) As Boolean
        Using nForm As New frmHerbsCarConsent
            With nForm
                .Chart = Chart
                .Ymd = Ymd
                .addConsent = False
                .musrR = ousrR
                .firstSetting()
                .ShowDialog()

                Return .addConsent
            End With
        End Using
    End Function

    ''' <summary>
    ''' Shows the consent list modelessly and returns at once. `Nothing` converts to False, and the
    ''' form is not disposed here because it stays open.
    ''' </summary>
    Public Shared Function herbsCarContentListShow(ousrR As clsVarSetup.userRecord) As Boolean
        Dim nForm As New frmHerbsCarConsentList
        With nForm
            .musrR = ousrR
            .firstSetting()
            .Show()

            Return Nothing
        End With
    End Function

    ''' <summary>
    ''' Builds a template (`isBase` True), so no patient, consent or insurance fields are filled,
    ''' and saves it only if validation passes.
    ''' </summary>
    Private Sub btnUserCode_Click(sender As Object, e As EventArgs) Handles btnUserCode.Click

        Dim cd As New clsCalculateStructure.hCheopDataRecord
        If DataToStructure(cd, True) = True Then
            Call CheopDataSave(cd)
        End If
    End Sub

    ''' <summary>
    ''' Finds this user's record with `cd_index` 0 for the given code and deletes it along with its
    ''' herb rows. Only the first match is removed. `cdAuto` returns its key, or 0 when nothing
    ''' matched.
    ''' </summary>
    Private Sub CheopDataDelete(ByVal chCode As String, Optional ByRef cdAuto As Integer = 0)
        cdAuto = 0
        Dim sQuery As String = " Select cd_auto From hcheopdata "
        sQuery = sQuery & " Where cd_index = 0 "
        sQuery = sQuery & " AND cd_chcode = '" & MySqlHelper.EscapeString(chCode) & "' "
        sQuery = sQuery & " AND cd_user = '" & MySqlHelper.EscapeString(_currentUser.ID) & "' "

        ' Both string values are escaped with `MySqlHelper.EscapeString` before being placed in
        ' the query text.
        Dim dt As DataTable = modCommon.My_SELECT(DbConnection, sQuery, WSREC.DBDir)

        If dt.Rows.Count > 0 Then
            cdAuto = dt.Rows(0).Item("cd_auto")
            sQuery = " DELETE FROM hcheopdata WHERE cd_auto = " & cdAuto
            modCommon.My_EXECUTE(DbConnection, sQuery, WSREC.DBDir)
            sQuery = " DELETE FROM hcheopdatalist WHERE cdl_cdauto = " & cdAuto
            modCommon.My_EXECUTE(DbConnection, sQuery, WSREC.DBDir)
        End If
    End Sub

    ''' <summary>
    ''' Insert adds a blank row above the active row, or at row 0 when none is active. Delete
    ''' removes the active row and appends one at the end, so `RowCount` stays the same.
    ''' </summary>
    Private Sub spr_KeyDown(sender As Object, e As KeyEventArgs) Handles spr.KeyDown
        Dim nRow As Integer = spr.Sheets(0).ActiveRowIndex

        With spr.Sheets(0)
            Select Case e.KeyCode
                Case Keys.Insert
                    If nRow < 0 Then nRow = 0
                    .AddRows(nRow, 1)

                Case Keys.Delete
                    If nRow < 0 Then Exit Sub

                    .RemoveRows(nRow, 1)
                    .RowCount += 1
            End Select
        End With
    End Sub

    Private Sub spr_DragDropBlock(sender As Object, e As DragDropBlockEventArgs) Handles spr.DragDropBlock
        ' The built-in drag is cancelled so that `SprRowMove` performs the move instead.
        e.Cancel = True
        SprRowMove(spr.Sheets(0), e)
    End Sub

    ''' <summary>
    ''' Moves a block by inserting empty rows, copying the block into them and removing the
    ''' original. Moving up, the insert pushes the source down by the block size, so rows 5–6
    ''' dropped on 2 are copied from 7–8. Moving down, rows 1–2 dropped on 4 are copied to 6–7, then
    ''' removing 1–2 leaves them at 4–5.
    ''' </summary>
    Private Sub SprRowMove(ByVal Sv As SheetView, ByVal e As DragDropBlockEventArgs)
        With Sv
            Dim DropRowCnt = e.RowEnd - e.RowBegin + 1

            ' A drop onto its own start row, or with either start outside the sheet, does nothing.
            If e.RowBegin = e.DestinationRowBegin Then Exit Sub
            If e.RowBegin < 0 Or e.DestinationRowBegin < 0 Or e.RowBegin > .RowCount - 1 Or e.DestinationRowBegin > .RowCount - 1 Then Exit Sub

            If e.RowBegin > e.DestinationRowBegin Then
                .AddRows(e.DestinationRowBegin, DropRowCnt)
                .CopyRange(e.RowBegin + DropRowCnt, 0, e.DestinationRowBegin, 0, DropRowCnt, .ColumnCount, False)
                .RemoveRows(e.RowBegin + DropRowCnt, DropRowCnt)
            Else
                .AddRows(e.DestinationRowBegin + DropRowCnt, DropRowCnt)
                .CopyRange(e.RowBegin, 0, e.DestinationRowBegin + DropRowCnt, 0, DropRowCnt, .ColumnCount, False)
                .RemoveRows(e.RowBegin, DropRowCnt)
            End If
        End With
    End Sub

End Class
