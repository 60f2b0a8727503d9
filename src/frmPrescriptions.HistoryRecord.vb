' Re-enters an item picked from history into the current visit's prescription spread.
' HistoryRecord first closes the row being edited, then routes the record: on the PRN sheet it
' goes to PRNInput, cell kind "1" reloads a past visit through HisYsRead, code-less lines become
' free text, and coded items go through SprInput, with any follow-up code entered as a second
' order. PulvCheck and SetTextOnJungsangTextBox are helpers on that path, and the method ends by
' closing the row again and returning focus to the "진료내역" sheet.
Imports cspModCommon

Partial Public Class frmPrescriptions
    Inherits System.Windows.Forms.UserControl
    Implements IByEntrySettingsObserver, IHCheop

    ''' <summary>
    ''' Allcancel is set from the AllCancel value that SprInput returns, so a caller can stop adding
    ''' further entries; dd and AllYes are passed unchanged to SprInput.
    ''' </summary>
    Public Sub HistoryRecord(ByVal ddR As cspCalculateStructure.clsCalculateStructure.ddRecord, Optional ByRef Allcancel As Boolean = False,
                             Optional ByVal dd As Boolean = False, Optional ByRef AllYes As Boolean = False)

        Dim YEWE1 As String
        Dim SheetView As FarPoint.Win.Spread.SheetView
        Dim Row As Integer
        Dim WRec As cspCalculateStructure.clsCalculateStructure.wysRecord
        Dim Passed As Boolean
        Dim ysCode As String

        PrescriptionSpread.Focus()

        ' The row being edited is finished through LeaveRowEvent before any new entry is added to
        ' the spread.
        LeaveRowEvent(PrescriptionSpread, PrescriptionSpread.ActiveSheet.SheetName)

        ' On the PRN sheet the record goes only to PRNInput, with row -1 and zero or empty
        ' defaults, and the method returns without the closing LeaveRow and LastFocus calls.
        If PrescriptionSpread.ActiveSheet.SheetName = "PRN" Then
            PRNInput(PrescriptionSpread.ActiveSheet.SheetName, ddR.Code, -1, 0.0, 0, 0, "", "", "", "", "")
            Exit Sub
        End If

        ' CellGubun "1" reloads the past visit given by the record's visit keys and date through
        ' HisYsRead, rather than adding a single item.
        If ddR.CellGubun = "1" Then

            HisYsRead(CurrentRecord.Chart, ddR.Jinchal, ddR.Weibgu, ddR.Yuhyung, ddR.Saup, ddR.Chojae, ddR.Ymd, "", 0, "", False, False, "", "00", True)

        Else

            YEWE1 = Trim(Public_Main.txt_Yewe.Text)

            ' This applies only when the current record's Weibgu is "2". A non-numeric Yewe takes
            ' the main form's Yewe text if that text is numeric, and is cleared otherwise: "A"
            ' with "3" in the box becomes "3". The method then exits early, skipping the final
            ' LeaveRow and LastFocus, if IsJichamExists finds the code.
            If Trim(CurrentRecord.Weibgu) = "2" Then

                If Not IsNumeric(ddR.Yewe) Then
                    If IsNumeric(YEWE1) Then
                        ddR.Yewe = YEWE1
                    Else
                        ddR.Yewe = ""
                    End If
                End If

                If CurrentRecord.Weibgu = "2" Then
                    If YsRepository.IsJichamExists(ddR.Code) Then
                        Exit Sub
                    End If
                End If

            End If

            SheetView = PrescriptionSpread.Sheets("진료내역")

            ' Gubun "A" records are not entered as orders. Only code "MX999" does anything: it
            ' opens the consultation form on tab 0 with the record's name as the note text.
            If ddR.Gubun = "A" Then
                If ddR.Code = "MX999" Then


                    With frmConsultation
                        .tab_Main.SelectedTabIndex = 0
                        .Tab_Display(0)
                        .mTxt_chamgo.Text = ddR.Myung
                        .Visible = True
                    End With

                End If
            Else
                ' An empty code is treated as a text line. With Setup60 "Y" it is appended to the
                ' symptom box. Otherwise it goes into the 명칭 column of the row after the last data
                ' row (last data in row 4 gives row 5), and spreadSeqSet stamps that row with the
                ' current date.
                If ddR.Code = "" Then
                    If modCommon.WSREC.Setup60 = "Y" Then
                        SetTextOnJungsangTextBox(ddR.Myung)
                    Else
                        Row = SheetView.GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data) + 1
                        SheetView.Cells(Row, SheetView.Columns("명칭").Index).Value = ddR.Myung
                        spreadSeqSet(PrescriptionSpread.Sheets("진료내역"), Row, CurrentRecord.Ymd, 0)
                    End If
                Else

                    Passed = False
                    WRec = New cspCalculateStructure.clsCalculateStructure.wysRecord()

                    ' Both branches build the same DTO, with row -1, orderChk "Y" and hisYes True.
                    ' Only the non-Hanbang branch also sets pojang from GetPojang, and jGubun
                    ' carries Etc3 only when 투석오더사용여부 is set.
                    If Hanbang Then
                        Dim param = New Prescription.Models.SprInputDto With {
                            .ysCode = ddR.Code,
                            .row = -1,
                            .orderChk = "Y",
                            .chongto = Val(ddR.Chongto),
                            .ilto = Val(ddR.Ilto),
                            .haesu = Val(ddR.Haesu),
                            .yongbup = ddR.Yongbup,
                            .yewe = ddR.Yewe,
                            .gu = ddR.Gupyeo,
                            .hisYes = True,
                            .ddChamgo = ddR.Chamgo,
                            .basis = ddR.Basis,
                            .chim = ddR.Chim,
                            .hyul1 = ddR.Hyul1,
                            .hyul2 = ddR.Hyul2,
                            .hyul3 = ddR.Hyul3,
                            .korMyung = ddR.Myung,
                            .pulv = ddR.Etc2,
                            .gubun = ddR.Etc4
                        }
                        param.jGubun = If(투석오더사용여부, ddR.Etc3, "")
                        param.junyongMyung = ddR.junyongMyung
                        param.DuplicateHelper = ddR.ObjectData

                        WRec = SprInput(param, False, Passed, dd, AllYes)
                    Else
                        Dim param = New Prescription.Models.SprInputDto With {
                            .ysCode = ddR.Code,
                            .row = -1,
                            .orderChk = "Y",
                            .chongto = Val(ddR.Chongto),
                            .ilto = Val(ddR.Ilto),
                            .haesu = Val(ddR.Haesu),
                            .yongbup = ddR.Yongbup,
                            .yewe = ddR.Yewe,
                            .gu = ddR.Gupyeo,
                            .hisYes = True,
                            .ddChamgo = ddR.Chamgo,
                            .basis = ddR.Basis,
                            .chim = ddR.Chim,
                            .hyul1 = ddR.Hyul1,
                            .hyul2 = ddR.Hyul2,
                            .hyul3 = ddR.Hyul3,
                            .korMyung = ddR.Myung,
                            .pulv = ddR.Etc2,
                            .gubun = ddR.Etc4
                        }
                        param.jGubun = If(투석오더사용여부, ddR.Etc3, "")
                        param.junyongMyung = ddR.junyongMyung
                        param.DuplicateHelper = ddR.ObjectData
                        param.pojang = GetPojang(ddR)

                        WRec = SprInput(param, False, Passed, dd, AllYes)
                    End If

                    ' The powder prompt is offered only when ReadResult is not "D" and hCode is
                    ' "03". Etc2 is the same value that was passed as pulv.
                    If WRec.ReadResult <> "D" And WRec.hCode = "03" Then
                        ' 가루약 처리
                        PulvCheck(ddR.Etc2)
                    End If

                    ' A non-blank Dcode on the result is entered as a second order carrying only
                    ' the code, row -1 and orderChk "Y", unless the record's Tag is "BLOCKED".
                    If Trim(WRec.Dcode) <> "" And ddR.Tag <> "BLOCKED" Then

                        ysCode = WRec.Dcode

                        SprInput(New Prescription.Models.SprInputDto With {
                                .ysCode = ysCode,
                                .row = -1,
                                .orderChk = "Y"
                        })

                    End If

                    ' Allcancel is changed only on this coded-item path; every other path leaves
                    ' the caller's value as it was passed in.
                    Allcancel = WRec.AllCancel

                End If

            End If

            SheetView = Nothing

        End If

        LeaveRow(CurrentRecord, False, False)

        LastFocus(PrescriptionSpread.Sheets("진료내역"), False)

    End Sub

    ''' <summary>
    ''' Appends the text to the symptom box, adding a newline first only when the box already holds
    ''' non-blank text, and then selects that tab. If the box is Nothing, nothing changes.
    ''' </summary>
    Private Sub SetTextOnJungsangTextBox(ByVal text As String)
        Dim rtb = PublicMain.TxtJungsang

        If rtb Is Nothing Then Return
        Dim currentText As String = rtb.Text?.Trim()
        rtb.Text = $"{rtb.Text}{If(currentText = "", "", Environment.NewLine)}{text}"

        PublicMain.SetSelectedTab_당일증상()
    End Sub

    ''' <summary>
    ''' The prompt appears only in the "진료실" program, only for pulv "1", and only while ChkPulvState
    ''' is False. A Yes answer sets the flag, so later items skip the question.
    ''' </summary>
    Private Sub PulvCheck(Pulv As String)
        If PGNAME <> "진료실" Then Exit Sub
        If Pulv <> "1" Then Exit Sub
        If Public_Main.ChkPulvState <> False Then Exit Sub

        If Msg("가루약 처방이 존재합니다. 가루약으로 처리하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.Yes Then
            Public_Main.ChkPulvState = True
        End If
    End Sub


End Class
