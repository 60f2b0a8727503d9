' Loads and saves the nursing record entries kept in the nsdrg table for the patient held in Gan,
' mapping the first letter of each row's nsd_code onto a group of controls on the form. The
' chk_Kibon checkbox switches between two modes. When checked, the form shows the second-group
' spread and the remarks box and reads the rows stored under the fixed ymd 99991231; when
' unchecked, it calls NsDRGLoadOnSelectTime instead. Each mode switch runs nsDrgClear first, so
' the loaders only set controls and rely on that reset for anything a row does not mention.
' GRecordSet builds save records from the second-group spread, and mSave picks KibonSave or
' nsDRGSave by the same checkbox.
Imports cspModCommon
Imports FarPoint.Win.Spread

Partial Public Class InspectionForm
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Escapes a value for a quoted SQL literal. Backslashes are doubled before quotes, so the
    ''' added quotes are not escaped again, and appending an empty string turns Nothing into an
    ''' empty string; for example O'Neil becomes O''Neil.
    ''' </summary>
    Private Shared Function SqlText(value As String) As String
        Return Replace(Replace(value & "", "\", "\\"), "'", "''")
    End Function

    ''' <summary>
    ''' Appends one record per data row of the second-group spread to ndR, growing the array by one
    ''' slot each time. On entry nInx is the index of the last filled slot; on return it is the
    ''' index of the last added record. Returns True when at least one row left text in Neyong, and
    ''' that text is collected into Message.
    ''' </summary>
    Private Function GRecordSet(ByRef ndR() As nsDRGRecord, ByRef nInx As Integer, nsAuto As Double, Ymd As String, ByRef Message As String) As Boolean
        Dim nLastRow As Integer
        With GroupTwoSpread.Sheets(0)
            nLastRow = .GetLastNonEmptyRow(NonEmptyItemFlag.Data)
        End With

        GRecordSet = False
        For i As Integer = 0 To nLastRow
            nInx = nInx + 1
            ReDim Preserve ndR(nInx)
            ndR(nInx) = New nsDRGRecord
            With ndR(nInx)
                .Auto = 0
                .nsAuto = nsAuto
                .Ymd = Trim(Ymd)
                .Chart = Gan.Chart
                .Suname = Gan.Suname
                .Sex = Gan.Sex
                .Nai = Gan.Nai
                .bsCode = Gan.bsCode
                .Neyong = ""
                ' Neyong is reset just before this call, so only what SpreadValue leaves in it
                ' decides Chk below; the spread is read between columns 1 and 3 of row i.
                .Value = SpreadValue(GroupTwoSpread, i, 0, 1, 3, .Neyong)
                ' Code is built from the two-digit row number starting at 01 plus the value. For
                ' example, row index 1 with value 2 gives G-02-2, which nsDrgLoad reads back as
                ' row 2, column 2.
                .Code = "G-" & Format(i + 1, "00") & "-" & .Value
                .Chk = 0

                If Trim(.Neyong) <> "" Then .Chk = 1
                ' When saving against an existing entry, nsAuto is above zero, and Auto is looked
                ' up from chart, date, entry and code instead of staying 0.
                If .nsAuto > 0 Then .Auto = nsDRGAutoSeek(.Chart, .Ymd, .nsAuto, .Code, True)

                If Trim(.Chk) = "1" Then
                    GRecordSet = True
                    ' The header line is added only when Message arrives blank, so text from
                    ' earlier groups keeps its own heading.
                    If Trim(Message) = "" Then
                        Message = "[건강상태] " & vbCrLf & .Neyong
                    Else
                        Message = Message & vbCrLf & .Neyong
                    End If
                End If
            End With
        Next
    End Function

    Private Sub chk_Kibon_CheckedChanged(sender As Object, e As EventArgs) Handles chk_Kibon.CheckedChanged
        ' Clears every control first so nothing from the other mode stays on screen.
        nsDrgClear()

        Dim bChk As Boolean = chk_Kibon.Checked

        ' The tab and the problem and activity boxes follow the reverse of bChk: they are hidden
        ' or disabled while basic information is shown.
        SuperTabItem4.Visible = IIf(bChk = True, False, True)


        GroupTwoLabel.Visible = bChk : GroupTwoSpread.Visible = bChk
        lblBigo.Visible = bChk : txt_Bigo.Visible = bChk


        txt_Problem.Enabled = IIf(bChk = True, False, True)
        txt_Activity.Enabled = IIf(bChk = True, False, True)

        If bChk Then
            ' Basic information lives under the fixed ymd 99991231, the same value mDRG queries.
            nsDrgLoad(Gan.chart, "99991231")
        Else
            '기본정보 사항이 선택해제된 경우 
            NsDRGLoadOnSelectTime()
        End If
    End Sub
    ''' <summary>
    ''' Fills the form from the nsdrg rows of one chart and date, leaving out rows with nsd_dc =
    ''' '1'. When nsdAuto is non-zero, only that entry's rows are kept. Rows arrive in nsd_auto
    ''' order, so when two rows target one control the later row wins. Controls are only set, never
    ''' reset.
    ''' </summary>
    Private Sub nsDrgLoad(Chart As String, Ymd As String, Optional nsdAuto As Double = 0)
        Dim dt As DataTable
        Dim sSql As String
        Dim sCode As String
        Dim sVal As String
        Dim nCol As Integer
        Dim nIts As Integer

        sSql = String.Format(vbCrLf & "SELECT * FROM nsdrg" & vbCrLf &
                                       "WHERE nsd_chart = '{0}' " & vbCrLf &
                                       "AND nsd_ymd = '{1}' " & vbCrLf &
                                       "AND nsd_dc <> '1' ", SqlText(Chart), SqlText(Ymd))

        ' nsdAuto is numeric, so it is added without quotes.
        If nsdAuto <> 0 Then sSql = sSql & String.Format(vbCrLf & "AND nsd_nsauto = {0} ", nsdAuto)
        sSql = sSql & vbCrLf & "ORDER BY nsd_auto "
        dt = My_SELECT(DbConnection, sSql, "")
        If dt.Rows.Count > 0 Then
            For Each r As DataRow In dt.Rows
                ' Rows whose code starts with any other letter are ignored.
                Select Case Strings.Left(Trim(r("nsd_code") & ""), 1)
                    Case "C" '열소견
                        sCode = Replace(Trim(r("nsd_code") & ""), "-", "")
                        ' After dashes are removed, the third character is a letter that
                        ' NumberOfAlpabet turns into the index of a checkbox and text box pair.
                        ' For example, C-5-A becomes C5A and is selected by A.
                        nCol = NumberOfAlpabet(Mid(sCode, 3, 1))
                        sVal = GetStr(Trim(r("nsd_value") & ""), 0)
                        GroupCCheck(nCol).Checked = True
                        GroupCText(nCol).Text = sVal

                    Case "D" '피부상태
                        sCode = Replace(Trim(r("nsd_code") & ""), "-", "")
                        sVal = Trim(r("nsd_value") & "")
                        ' Characters two and three give the 1-based row, and nsd_value gives the
                        ' 1-based column. D-03 with value 2 becomes D03, row 3, column 2, and
                        ' marks cell (2, 1). A non-numeric part yields 0 and skips the row, and
                        ' only nsd_chk = 1 ticks the cell.
                        nIts = Val(Mid(sCode, 2, 2))
                        nCol = Val(sVal)
                        With sprD.Sheets(0)
                            If nIts <> 0 And nCol <> 0 Then
                                If Trim(r("nsd_chk")) = "1" Then .Cells(nIts - 1, nCol - 1).Value = True
                            End If
                        End With

                    Case "E" '안정
                        sCode = Replace(Trim(r("nsd_code") & ""), "-", "")
                        ' The second character picks the option pair and the third picks which of
                        ' the two is checked; E-1-2 becomes E12 and checks optE1_1.
                        Select Case Mid(sCode, 2, 1)
                            Case "1"
                                Select Case Mid(sCode, 3, 1)
                                    Case "1"
                                        optE1_0.Checked = True
                                    Case "2"
                                        optE1_1.Checked = True
                                End Select
                            Case "2"
                                Select Case Mid(sCode, 3, 1)
                                    Case "1"
                                        optE2_0.Checked = True
                                    Case "2"
                                        optE2_1.Checked = True
                                End Select
                        End Select

                    Case "G"
                        sCode = Replace(Trim(r("nsd_code") & ""), "-", "")
                        sVal = Trim(r("nsd_value") & "")
                        nIts = Val(Mid(sCode, 2, 2))
                        nCol = Val(sVal)
                        With GroupTwoSpread.Sheets(0)
                            ' Same row and column decoding as the D group, but aimed at the
                            ' second-group spread: G-02-2 with value 2 marks cell (1, 1).
                            If nIts <> 0 And nCol <> 0 Then
                                If Trim(r("nsd_chk")) = "1" Then .Cells(nIts - 1, nCol - 1).Value = True
                            End If
                        End With

                    Case "M" '비고
                        sVal = GetStr(Trim(r("nsd_value") & ""), 0)
                        txt_Bigo.Text = sVal
                End Select
            Next
        End If
        dt = Nothing
    End Sub

    ''' <summary>
    ''' Reloads the basic information rows for Gan.Chart under ymd 99991231. Unlike nsDrgLoad, it
    ''' does not filter on nsd_dc and sets no order. It also copies the trimmed nsd_chk text into
    ''' the D and G cells rather than setting True only for 1.
    ''' </summary>
    Public Sub mDRG()
        Dim dt As New DataTable
        Dim ymd As String
        Dim sSql As String

        ymd = "99991231"

        sSql = ""
        sSql = sSql & vbLf & "SELECT * FROM nsdrg "
        sSql = sSql & vbLf & "WHERE nsd_ymd ='" & ymd & "' "
        sSql = sSql & vbLf & "  AND nsd_chart = '" & SqlText(Gan.Chart) & "'"

        ' Passes WSREC.DBDir where nsDrgLoad passes an empty string.
        dt = My_SELECT(DbConnection, sSql, WSREC.DBDir)
        If dt.Rows.Count > 0 Then
            Dim sCode As String
            Dim sVal As String
            Dim nCol As Integer
            Dim nIts As Integer

            For Each r As DataRow In dt.Rows
                Select Case Strings.Left(Trim(r("nsd_code") & ""), 1)
                    Case "C" '열소견
                        sCode = Replace(Trim(r("nsd_code") & ""), "-", "")
                        nCol = NumberOfAlpabet(Mid(sCode, 3, 1))
                        sVal = GetStr(Trim(r("nsd_value") & ""), 0)
                        GroupCCheck(nCol).Checked = True
                        GroupCText(nCol).Text = sVal

                    Case "D" '피부상태
                        sCode = Replace(Trim(r("nsd_code") & ""), "-", "")
                        sVal = Trim(r("nsd_value") & "")
                        nIts = Val(Mid(sCode, 2, 2))
                        nCol = Val(sVal)
                        With sprD.Sheets(0)
                            If nIts <> 0 And nCol <> 0 Then .Cells(nIts - 1, nCol - 1).Value = Trim(r("nsd_chk"))
                        End With

                    Case "E" '안정
                        sCode = Replace(Trim(r("nsd_code") & ""), "-", "")
                        Select Case Mid(sCode, 2, 1)
                            Case "1"
                                Select Case Mid(sCode, 3, 1)
                                    Case "1"
                                        optE1_0.Checked = True
                                    Case "2"
                                        optE1_1.Checked = True
                                End Select
                            Case "2"
                                Select Case Mid(sCode, 3, 1)
                                    Case "1"
                                        optE2_0.Checked = True
                                    Case "2"
                                        optE2_1.Checked = True
                                End Select
                        End Select

                    Case "G" '낙상
                        sCode = Replace(Trim(r("nsd_code") & ""), "-", "")
                        sVal = Trim(r("nsd_value") & "")
                        nIts = Val(Mid(sCode, 2, 2))
                        nCol = Val(sVal)
                        With GroupTwoSpread.Sheets(0)
                            If nIts <> 0 And nCol <> 0 Then .Cells(nIts - 1, nCol - 1).Value = Trim(r("nsd_chk") & "")
                        End With

                    Case "M" '비고
                        sVal = GetStr(Trim(r("nsd_value") & ""), 0)
                        txt_Bigo.Text = sVal
                End Select
            Next
        End If
        dt = Nothing
    End Sub

    ''' <summary>
    ''' Resets the form the same way a mode switch does.
    ''' </summary>
    Public Sub mCancel()
        nsDrgClear()
        txt_Bigo.Text = ""
    End Sub

    ''' <summary>
    ''' Returns the form to a blank entry. The time is set to now, the fourteen criterion checkboxes
    ''' and the option buttons are unchecked, and the fourteen C5 text boxes are emptied and
    ''' disabled. The check cells of both spreads are set to False; column 0 of each spread is left
    ''' untouched.
    ''' </summary>
    Private Sub nsDrgClear()
        Dim R As Integer
        Dim C As Integer

        dtiTime.Value = Date.Now

        CriterionACheckBox.Checked = False : CriterionBCheckBox.Checked = False : CriterionCCheckBox.Checked = False
        CriterionDCheckBox.Checked = False : CriterionECheckBox.Checked = False : CriterionFCheckBox.Checked = False
        CriterionGCheckBox.Checked = False : CriterionHCheckBox.Checked = False : CriterionICheckBox.Checked = False
        CriterionJCheckBox.Checked = False : CriterionKCheckBox.Checked = False : CriterionLCheckBox.Checked = False
        CriterionMCheckBox.Checked = False : CriterionNCheckBox.Checked = False

        optE1_0.Checked = False : optE1_1.Checked = False
        optE2_0.Checked = False : optE2_1.Checked = False

        txt_C5A.Text = "" : txt_C5B.Text = "" : txt_C5C.Text = ""
        txt_C5D.Text = "" : txt_C5E.Text = "" : txt_C5F.Text = ""
        txt_C5G.Text = "" : txt_C5H.Text = "" : txt_C5I.Text = ""
        txt_C5J.Text = "" : txt_C5K.Text = "" : txt_C5L.Text = ""
        txt_C5M.Text = "" : txt_C5N.Text = ""

        txt_C5A.Enabled = False : txt_C5B.Enabled = False : txt_C5C.Enabled = False
        txt_C5D.Enabled = False : txt_C5E.Enabled = False : txt_C5F.Enabled = False
        txt_C5G.Enabled = False : txt_C5H.Enabled = False : txt_C5I.Enabled = False
        txt_C5J.Enabled = False : txt_C5K.Enabled = False : txt_C5L.Enabled = False
        txt_C5M.Enabled = False : txt_C5N.Enabled = False


        txt_Problem.Text = ""
        txt_Activity.Text = ""

        txt_Bigo.Text = ""

        With sprD.Sheets(0)
            ' sprD is reset over rows 0 to 9 and columns 1 to 6, and the second-group spread over
            ' rows 0 to 2 and columns 1 to 3.
            For R = 0 To 9
                For C = 1 To 6
                    .Cells(R, C).Value = False
                Next
            Next
        End With

        With GroupTwoSpread.Sheets(0)
            For R = 0 To 2
                For C = 1 To 3
                    .Cells(R, C).Value = False
                Next
            Next
        End With
    End Sub

    ''' <summary>
    ''' Saves the form and returns whether anything was saved. It stops with a message when no
    ''' patient is selected or the user's aInsert flag is not 1, then asks for confirmation. Basic
    ''' information goes to KibonSave and counts as saved once confirmed.
    ''' </summary>
    Public Function mSave() As Boolean
        If String.IsNullOrWhiteSpace(Gan.Chart) Then
            Msg("환자를 먼저 선택하세요.!!", MessageBoxButtons.OK, 1, "") : Return False
        End If

        If Trim(mUsrR.aInsert) <> "1" Then
            Msg(mUsrR.Name & "님은 `입력`권한이 없습니다.!!" & vbCrLf & vbCrLf & "권한관리자에게 문의하세요.!!", MessageBoxButtons.OK, 1, "")
            Return False
        End If

        If chk_Kibon.Checked Then
            If Msg("환자기본정보를 저장하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = Windows.Forms.DialogResult.Yes Then
                KibonSave() : Return True
            Else
                Return False
            End If
        Else
            ' A nursing record goes to nsDRGSave with the patient date and the shift combo, and
            ' the form is cleared only when that call returns True.
            If Msg("간호기록지 저장하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = Windows.Forms.DialogResult.Yes Then
                Dim bMrk As Boolean = False
                If chk_Kibon.Checked = False Then
                    bMrk = nsDRGSave(Gan.Ymd, cmbNShift)
                End If

                If bMrk Then
                    nsDrgClear()
                End If
                Return bMrk
            Else
                Return False
            End If
        End If
    End Function
End Class
