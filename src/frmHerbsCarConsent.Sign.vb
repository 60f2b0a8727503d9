' Fills a printable consent sheet from a consent record, collects consent choices, guardian
' details and a signature, then saves or voids the record in the database. spreadDisplay pushes
' record fields into sheet cells found by tag through setValueFromCellTag. A signature comes
' either from an external pad component loaded by reflection (signType "1"), from a
' mouse-signature dialog that leaves a JPEG under BasePath\tmp (signType "2"), or is absent ("0").
' btnOk_Click validates input into the shared hccR record, derives Status, writes the
' herbscarconsent row and, for signed consents, a herbscarconsentsign row keyed by hccR.Auto.
' btnCancel_Click marks that row voided and deletes its signature row.
Imports System.IO
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports cspModCommon
Partial Public Class frmHerbsCarConsent
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each agree/disagree tag pair receives opposite check values, so exactly one of a pair is
    ''' ticked; any field other than "1" after trimming, including empty, shows as not agreed.
    ''' 미성년자성명 and 환자성명 both receive Suname.
    ''' </summary>
    Private Sub spreadDisplay(ByVal ohccR As cspModCommon.clsHerbsCarStructure.herbsCarConsentRecord)

        setValueFromCellTag("환자성명", ohccR.Suname)
        ' Val reads the leading digits and Format inserts dashes, e.g. "12345678" becomes
        ' "1234-56-78"; an empty or non-numeric birthDay gives 0 and shows as "0000-00-00".
        setValueFromCellTag("생년월일", Format(Val(ohccR.birthDay), "0000-00-00"))
        setValueFromCellTag("전화번호", ohccR.Tel)

        setValueFromCellTag("개인정보동의", If(Trim(ohccR.개인정보동의) = "1", "1", "0"), "CHECK")
        setValueFromCellTag("개인정보동의않음", If(Trim(ohccR.개인정보동의) = "1", "0", "1"), "CHECK")

        setValueFromCellTag("민감정보동의", If(Trim(ohccR.민감정보동의) = "1", "1", "0"), "CHECK")
        setValueFromCellTag("민감정보동의않음", If(Trim(ohccR.민감정보동의) = "1", "0", "1"), "CHECK")

        setValueFromCellTag("개인정보제3자제공동의", If(Trim(ohccR.개인정보제3자제공동의) = "1", "1", "0"), "CHECK")
        setValueFromCellTag("개인정보제3자제공동의않음", If(Trim(ohccR.개인정보제3자제공동의) = "1", "0", "1"), "CHECK")

        setValueFromCellTag("민감정보제3자제공동의", If(Trim(ohccR.민감정보제3자제공동의) = "1", "1", "0"), "CHECK")
        setValueFromCellTag("민감정보제3자제공동의않음", If(Trim(ohccR.민감정보제3자제공동의) = "1", "0", "1"), "CHECK")

        setValueFromCellTag("미성년자성명", ohccR.Suname)
        setValueFromCellTag("법정대리인성명", ohccR.guardName)
        setValueFromCellTag("법정대리인전화번호", ohccR.guardTel)

        setValueFromCellTag("법정대리인동의", If(Trim(ohccR.법정대리인동의) = "1", "1", "0"), "CHECK")
        setValueFromCellTag("법정대리인동의않음", If(Trim(ohccR.법정대리인동의) = "1", "0", "1"), "CHECK")

        ' Image cells pass empty text; an image is placed only when guardSign is not Nothing,
        ' otherwise the cell keeps what it already held.
        setValueFromCellTag("법정대리인사인", "", "IMAGE", ohccR.hccsR.guardSign)

        ' Ymd is split by position into characters 1–4, 5–6 and 7–8; a shorter string yields
        ' shorter or empty parts rather than an error.
        setValueFromCellTag("동의년도", Strings.Left(ohccR.Ymd, 4))
        setValueFromCellTag("동의월", Mid(ohccR.Ymd, 5, 2))
        setValueFromCellTag("동의일", Mid(ohccR.Ymd, 7, 2))

        setValueFromCellTag("관계", ohccR.Relation)
        setValueFromCellTag("성명", ohccR.Name)
        setValueFromCellTag("사인", "", "IMAGE", ohccR.hccsR.Sign)

    End Sub
    ''' <summary>
    ''' Writes one value into the sheet 0 cell whose Tag equals cellTag; cellTypeName is matched
    ''' case-insensitively, and an empty or unknown name writes plain text.
    ''' </summary>
    Private Sub setValueFromCellTag(ByVal cellTag As String, ByVal cellValue As String, Optional ByVal cellTypeName As String = "", Optional ByVal cellImage As Image = Nothing)

        With sprForm.Sheets(0)

            ' Callers rely on every tag they pass being present on sheet 0, since xCell's row and
            ' column are used directly below.
            Dim xCell As FarPoint.Win.Spread.Cell = .GetCellFromTag(Nothing, cellTag)

            Select Case UCase(cellTypeName)
                Case "CHECK"
                    ' Check cells get a Boolean, so only a trimmed "1" ticks the box.
                    .Cells(xCell.Row.Index, xCell.Column.Index).Value =
                            Trim(cellValue) = "1"
                Case "IMAGE"
                    If cellImage IsNot Nothing Then
                        ' The cell is switched to an image type with Stretch so the signature
                        ' fills the cell whatever its size.
                        Dim picCellType As New FarPoint.Win.Spread.CellType.ImageCellType
                        With picCellType
                            .Style = FarPoint.Win.RenderStyle.Stretch
                        End With
                        .Cells(xCell.Row.Index, xCell.Column.Index).CellType = picCellType
                        .Cells(xCell.Row.Index, xCell.Column.Index).Value = cellImage
                    End If

                Case Else
                    .Cells(xCell.Row.Index, xCell.Column.Index).Value = cellValue
            End Select
        End With

    End Sub
    ''' <summary>
    ''' One handler serves all three signature radio buttons; the sender's Tag picks the mode. Both
    ''' controls are hidden first, then "1" shows pad setup, "2" shows the mouse-signature group,
    ''' and any other tag leaves both hidden.
    ''' </summary>
    Private Sub optSign0_CheckedChanged(sender As Object, e As EventArgs) Handles optSign2.CheckedChanged, optSign1.CheckedChanged, optSign0.CheckedChanged
        Dim Index As String = Trim(sender.tag)
        grpSign.Visible = False
        btnPadSetup.Visible = False

        Select Case Trim(Index)
            Case "1"
                btnPadSetup.Visible = True
                Exit Sub
            Case "2"
                grpSign.Visible = True
        End Select

    End Sub


    Private Sub btnPadSetup_Click(sender As Object, e As EventArgs) Handles btnPadSetup.Click

        signPadSetup()

    End Sub
    Private Sub signPadSetup()

        ' The class is created by reflection and called late-bound, so EMRSignPadSetup's name and
        ' signature are checked only at run time.
        Dim cspEMRAuth As Object = DllReflection("cspEMRAuth.dll", "clsEMRAuth")
        cspEMRAuth.EMRSignPadSetup(APPPATH)

    End Sub
    Private Sub btnSignClear_Click(sender As Object, e As EventArgs) Handles btnSignClear.Click
        Call pictureClear()
    End Sub
    ''' <summary>
    ''' Disposes the shown image before dropping it, clears Tag (which btnOk_Click reads as the
    ''' signature path) and deletes the temp file so a later signFormShow cannot load a stale
    ''' signature.
    ''' </summary>
    Private Sub pictureClear()
        Dim signFile As String
        If imgSign.Image IsNot Nothing Then
            imgSign.Image.Dispose()
        End If
        imgSign.Image = Nothing
        imgSign.Tag = ""

        signFile = BasePath & "\tmp\hiesign.jpg"
        If File.Exists(signFile) Then
            File.Delete(signFile)
        End If

    End Sub
    Private Sub btnSign_Click(sender As Object, e As EventArgs) Handles btnSign.Click

        ' Clearing first means that if the dialog closes without writing a new file, no old
        ' signature remains on screen or in Tag.
        If imgSign.Image IsNot Nothing Then
            Call pictureClear()
        End If

        Call signFormShow()

    End Sub
    ''' <summary>
    ''' Shows the signature dialog modally and then expects it to have written hiesign.jpg; if the
    ''' file is missing, imgSign stays empty.
    ''' </summary>
    Private Sub signFormShow()
        Dim nSignForm As New frmHIESignForm
        nSignForm.ShowDialog()
        Dim signFile As String

        signFile = BasePath & "\tmp\hiesign.jpg"
        If Not File.Exists(signFile) Then
            Exit Sub
        End If
        Dim fs As New System.IO.FileStream(signFile, IO.FileMode.Open, IO.FileAccess.Read)

        ' Copying into a new Bitmap detaches the displayed image from the stream, so the source
        ' can be disposed and the file later deleted by pictureClear.
        Using srcImage As Image = System.Drawing.Image.FromStream(fs)
            imgSign.Image = New System.Drawing.Bitmap(srcImage)
        End Using
        ' btnOk_Click compresses the file at this path for signType "2".
        imgSign.Tag = signFile

        fs.Close()

    End Sub
    ''' <summary>
    ''' Nothing becomes an empty string, and the result is escaped for use inside single-quoted SQL
    ''' literals.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return MySql.Data.MySqlClient.MySqlHelper.EscapeString(If(value, ""))
    End Function
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Dim SilsaStr As String
        With hccR

            ' Auto 0 means the record was never saved, so there is nothing to void.
            If .Auto = 0 Then
                Exit Sub
            End If

            ' DefaultButton2 makes No the default, so pressing Enter does not delete.
            If MsgBox("자동차보험 첩약 동의서를 삭제하시겠습니까?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "샘 플 회 사 (주)") = MsgBoxResult.No Then
                Exit Sub
            End If

            ' The row is kept and flagged hcc_dc = '1' with the user and a 14-digit yyyyMMddHHmmss
            ' timestamp; only the signature row is physically removed below.
            SilsaStr = " UPDATE herbscarconsent SET" & vbCrLf &
                       "        hcc_dc = '1', " & vbCrLf &
                       "        hcc_dcuser = '" & SqlText(musrR.ID) & "'," & vbCrLf &
                       "        hcc_dcdate = DATE_FORMAT(now(),'%Y%m%d%H%i%s')" & vbCrLf &
                       "        WHERE hcc_auto = " & .Auto & " "
            My_EXECUTE(DbConnection, SilsaStr, WSREC.DBDir)

            SilsaStr = " DELETE FROM herbscarconsentsign" & vbCrLf &
                       "        WHERE hccs_hccauto = " & .Auto & " "
            My_EXECUTE(DbConnection, SilsaStr, WSREC.DBDir)

            ' addConsent is not set here, so the caller cannot distinguish a void from a plain
            ' exit by that flag.
            Me.Close()

        End With

    End Sub
    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click

        Me.Close()

    End Sub
    Private Sub frmHerbsCarConsent_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Disposing on close means a closed instance cannot be shown again.
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Asks the pad component for a signature written to APPPATH\tmp\emrsign.jpg, returning the
    ''' path through the ByRef argument and the component's Boolean result.
    ''' </summary>
    Private Function EMRSignRequests(ByRef signFile As String) As Boolean

        signFile = APPPATH & "\tmp\emrsign.jpg"
        ' Removing the old file ensures the caller never compresses a previous signature if the
        ' new request does not produce one.
        If File.Exists(signFile) Then
            File.Delete(signFile)
        End If

        Dim cspEMRAuth As Object = DllReflection("cspEMRAuth.dll", "clsEMRAuth")
        Return cspEMRAuth.EMRSignRequest(signFile, APPPATH)

    End Function
    ''' <summary>
    ''' Validation runs in a fixed order: guardian name and phone (only when Under14 is "1"),
    ''' relation, then signer name; each failure shows a message and leaves without saving.
    ''' </summary>
    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click

        With hccR
            .개인정보동의 = If(opt개인정보_동의.Checked = False, "0", "1")
            .민감정보동의 = If(opt민감정보_동의.Checked = False, "0", "1")
            .개인정보제3자제공동의 = If(opt개인정보제3자제공_동의.Checked = False, "0", "1")
            .민감정보제3자제공동의 = If(opt민감정보제3자제공_동의.Checked = False, "0", "1")

            ' Reset first so a record that is not for a minor never keeps a stale guardian consent
            ' of "1".
            .법정대리인동의 = "0"

            If Trim(.Under14) = "1" Then
                .guardName = Trim(txtGuardName.Text)
                If Trim(.guardName) = "" Then
                    Msg("미성년자(만 14세미만)인 경우 법정대리인 성명을 입력해야 합니다.!!", MessageBoxButtons.OK, 1, "")
                    Exit Sub
                End If

                .guardTel = Trim(txtGuardTel.Text)
                If Trim(.guardTel) = "" Then
                    Msg("미성년자(만 14세미만)인 경우 법정대리인 전화번호를 입력해야 합니다.!!", MessageBoxButtons.OK, 1, "")
                    Exit Sub
                End If

                .법정대리인동의 = If(opt법정대리인_동의.Checked = False, "0", "1")

            End If

            .Relation = Trim(txtRelation.Text)
            If Trim(.Relation) = "" Then
                Msg("환자와의 관계를 입력해야 합니다.!!", MessageBoxButtons.OK, 1, "")
                Exit Sub
            End If

            .Name = Trim(txtName.Text)
            If Trim(.Name) = "" Then
                Msg("동의자 성명을 입력해야 합니다.!!", MessageBoxButtons.OK, 1, "")
                Exit Sub
            End If

            ' signType is "1" for the pad, "2" for the mouse signature, otherwise "0".
            .signType = If(optSign1.Checked, "1", If(optSign2.Checked, "2", "0"))

            Dim signFile As String = ""
            Select Case .signType
                Case "1"
                    If EMRSignRequests(signFile) = False Then
                        Exit Sub
                    End If

                    ' For signType "0" signBuf is left untouched, but no signature row is written
                    ' later in that case.
                    .hccsR.signBuf = CompressByte(signFile)
                Case "2"
                    If imgSign.Image Is Nothing Then
                        Msg("마우스 서명을 하여야 합니다.!!", MessageBoxButtons.OK, 1, "")
                        Exit Sub
                    End If

                    signFile = imgSign.Tag
                    .hccsR.signBuf = CompressByte(signFile)

            End Select

            ' Status becomes "1" only when all four consents are "1" and, for under-14 patients,
            ' the guardian also agreed. Example: Under14 "0" with 민감정보동의 "0" prompts, defaults to
            ' No, and saves Status "0" only if the user confirms.
            If (
                    Trim(.개인정보동의) <> "1" Or
                    Trim(.민감정보동의) <> "1" Or
                    Trim(.개인정보제3자제공동의) <> "1" Or
                    Trim(.민감정보제3자제공동의) <> "1"
             ) Or
                (
                    Trim(.Under14) = "1" And
                    Trim(.법정대리인동의) <> "1"
                ) Then

                If MsgBox("모든 항목에 대하여 동의를 하지 않으면, 첩약진료에 제한을 받을 수 있습니다.!!" & vbCrLf &
                          "그래도, 계속하시겠습니까?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "샘 플 회 사 (주)") = MsgBoxResult.No Then
                    Exit Sub
                End If
                .Status = "0"
            Else
                .Status = "1"
            End If

            Dim SilsaStr As String

            With hccR
                ' A positive Auto updates the existing row in place; otherwise a new row is
                ' inserted with NULL hcc_auto so the database assigns the key.
                If .Auto > 0 Then
                    SilsaStr = " UPDATE herbscarconsent SET" & vbCrLf &
                               "          hcc_suname = '" & SqlText(.Suname) & "'," & vbCrLf &
                               "          hcc_birthday = '" & SqlText(.birthDay) & "'," & vbCrLf &
                               "          hcc_tel = '" & SqlText(.Tel) & "'," & vbCrLf &
                               "          hcc_개인정보동의 = '" & .개인정보동의 & "'," & vbCrLf &
                               "          hcc_민감정보동의 = '" & .민감정보동의 & "'," & vbCrLf &
                               "          hcc_개인정보제3자제공동의 = '" & .개인정보제3자제공동의 & "'," & vbCrLf &
                               "          hcc_민감정보제3자제공동의 = '" & .민감정보제3자제공동의 & "'," & vbCrLf &
                               "          hcc_under14 = '" & SqlText(.Under14) & "'," & vbCrLf &
                               "          hcc_guardname = '" & SqlText(.guardName) & "'," & vbCrLf &
                               "          hcc_guardtel = '" & SqlText(.guardTel) & "'," & vbCrLf &
                               "          hcc_법정대리인동의 = '" & .법정대리인동의 & "'," & vbCrLf &
                               "          hcc_relation = '" & SqlText(.Relation) & "'," & vbCrLf &
                               "          hcc_name = '" & SqlText(.Name) & "'," & vbCrLf &
                               "          hcc_status = '" & .Status & "'," & vbCrLf &
                               "          hcc_signtype = '" & .signType & "'," & vbCrLf &
                               "          hcc_upuser = '" & SqlText(musrR.ID) & "'," & vbCrLf &
                               "          hcc_update = DATE_FORMAT(now(),'%Y%m%d%H%i%s')" & vbCrLf &
                               "          WHERE hcc_auto = " & .Auto & " "

                    My_EXECUTE(DbConnection, SilsaStr, WSREC.DBDir, .Auto)
                Else
                    ' New rows start active (hcc_dc '0'), stamped with the insert time and user,
                    ' with update, void and spare fields empty.
                    SilsaStr = " REPLACE INTO herbscarconsent " & vbCrLf &
                               "        ( hcc_auto, hcc_ymd, hcc_chart, hcc_suname, hcc_birthday, hcc_tel, hcc_개인정보동의, hcc_민감정보동의, hcc_개인정보제3자제공동의, hcc_민감정보제3자제공동의, hcc_under14, " & vbCrLf &
                               "          hcc_guardname, hcc_guardtel, hcc_법정대리인동의, hcc_relation, hcc_name, hcc_status, hcc_signtype, hcc_dc, hcc_indate, hcc_update, hcc_dcdate, hcc_inuser, hcc_upuser, " & vbCrLf &
                               "          hcc_dcuser, hcc_etc1, hcc_etc2, hcc_etc3, hcc_etc4, hcc_etc5 )" & vbCrLf &
                               "        VALUES " & vbCrLf &
                               "        ( NULL, '" & SqlText(.Ymd) & "', '" & SqlText(.Chart) & "', '" & SqlText(.Suname) & "', '" & SqlText(.birthDay) & "', '" & SqlText(.Tel) & "', '" & .개인정보동의 & "', '" & .민감정보동의 & "', " & vbCrLf &
                               "          '" & .개인정보제3자제공동의 & "', '" & .민감정보제3자제공동의 & "', '" & SqlText(.Under14) & "', '" & SqlText(.guardName) & "', '" & SqlText(.guardTel) & "', '" & .법정대리인동의 & "', " & vbCrLf &
                               "          '" & SqlText(.Relation) & "', '" & SqlText(.Name) & "', '" & .Status & "', '" & .signType & "', '0', DATE_FORMAT(now(),'%Y%m%d%H%i%s'), '', '', '" & SqlText(musrR.ID) & "', '', '', '', '', '', '', '' ) "

                    My_EXECUTE(DbConnection, SilsaStr, WSREC.DBDir, .Auto)
                End If

                ' Only signed consents get a signature row, keyed by hccR.Auto, so that value must
                ' hold the row's key by this point. guardSignBuf is written as the record holds
                ' it, since nothing in this form fills it.
                With .hccsR
                    Select Case Trim(hccR.signType)
                        Case "1", "2"
                            SilsaStr = " REPLACE INTO herbscarconsentsign " & vbCrLf &
                                       "              ( hccs_hccauto, hccs_guardsign, hccs_sign )" & vbCrLf &
                                       "              VALUES " & vbCrLf &
                                       "              ( " & hccR.Auto & ", " & Blob_To_Str(.guardSignBuf) & ", " & Blob_To_Str(.signBuf) & " ) "

                            My_EXECUTE(DbConnection, SilsaStr, WSREC.DBDir)

                    End Select
                End With

            End With

            ' Lets the caller know a consent was saved once the form closes.
            Me.addConsent = True

            Me.Close()

        End With

    End Sub
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click

        ' Borders and headers are hidden so the printout shows only the form layout.
        sprForm.Sheets(0).PrintInfo.ShowBorder = False

        Call cspModComSpread.clsSpreadPrint.SpreadEasyPrint(sprForm, 0, "", "", "", "", False, FarPoint.Win.Spread.PrintHeader.Hide, FarPoint.Win.Spread.PrintHeader.Hide, False)

    End Sub
    Private Sub chkCheckAll_CheckedChanged(sender As Object, e As EventArgs) Handles chkCheckAll.CheckedChanged
        Call allConsent(chkCheckAll.Checked)
    End Sub
    ''' <summary>
    ''' Checking ticks every agree option and unchecking ticks every disagree option, with the
    ''' guardian option touched only for under-14 patients. The consent groups are disabled while
    ''' checked so individual choices cannot diverge from the bulk choice, and re-enabled when it is
    ''' unchecked.
    ''' </summary>
    Private Sub allConsent(ByVal nChecked As Boolean)

        If nChecked Then
            opt개인정보_동의.Checked = True
            opt민감정보_동의.Checked = True
            opt개인정보제3자제공_동의.Checked = True
            opt민감정보제3자제공_동의.Checked = True
            If Trim(hccR.Under14) = "1" Then
                opt법정대리인_동의.Checked = True
            End If

        Else
            opt개인정보_동의않음.Checked = True
            opt민감정보_동의않음.Checked = True
            opt개인정보제3자제공_동의않음.Checked = True
            opt민감정보제3자제공_동의않음.Checked = True
            If Trim(hccR.Under14) = "1" Then
                opt법정대리인_동의않음.Checked = True
            End If
        End If

        grpConsent1.Enabled = Not nChecked
        grpConsent2.Enabled = Not nChecked
        grpConsent3.Enabled = Not nChecked
        grpConsent4.Enabled = Not nChecked

    End Sub

End Class
