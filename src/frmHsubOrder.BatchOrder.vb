' Lets the user pick several treatment codes at once from check boxes, text boxes and a selectable
' code list, then pushes them into the main order sheet in one step. batchOrderAdd walks the
' control groups in a fixed order and passes each chosen code, with its acupoint string and notes,
' to batchCodeAdd. batchCodeAdd splits the acupoint string with hyCodeToExtend and inserts a row
' through Public_Main.SprInputX. After a successful add, batchOrderClear resets every control and
' reloads the code list through selectCodeList. skBatchAdd reads diagnosis codes through a
' reflected lookup and hands them to Public_Main.CbSkX, while cbSpreadCount and chimCheckedCount
' tally entries in the order sheet and in the check boxes.
#Region "Imports"
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports DevComponents.DotNetBar
Imports DevExpress.XtraEditors
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.Editors
Imports cspModCommon
Imports cspModComSpread
Imports cspCalculateStructure

Imports ComPublic.Prescription
Imports ComPublic.Prescription.Models
#End Region

' ReSharper disable InconsistentNaming

Partial Public Class frmHsubOrder
    Inherits DevExpress.XtraEditors.XtraUserControl

    ''' <summary>
    ''' Puts the whole panel back to its start state. Both the Chuna check boxes and txt_JarakChamgo
    ''' are reset before VisibleTabPageOfChuna runs. The list is rebuilt last, so every check mark
    ''' in sprSelectOrder is dropped as well.
    ''' </summary>
    Public Sub batchOrderClear()
        Call group0Clear()
        Call group5Clear()

        CType(com_Hyul8, System.Windows.Forms.ComboBox).SelectedIndex = -1
        chk_Hyul8.Checked = False
        chk_Hyul9.Checked = False
        txt_Hyul9.Text = ""
        txt_Hyul9.Tag = ""

        tab.SelectedTabPageIndex = 0
        chk_Gusul0.Checked = False
        chk_Gusul1.Checked = False
        chk_Gusul2.Checked = False
        chk_Gusul3.Checked = False


        chkBuhang0.Checked = False
        chkBuhang1.Checked = False
        chkBuhang2.Checked = False
        chkBuhang3.Checked = False
        chkBuhang4.Checked = False
        txtBuhangCode.Text = ""
        sebuhangCount.Text = "1"
        ' The Jarak note box starts empty and disabled after a reset.
        CType(txt_JarakChamgo, System.Windows.Forms.TextBox).Text = ""
        CType(txt_JarakChamgo, System.Windows.Forms.TextBox).Enabled = False


        chk_Gumsa0.Checked = False
        chk_Gumsa1.Checked = False
        chk_Gumsa2.Checked = False
        chk_Gumsa3.Checked = False
        chk_Gumsa4.Checked = False


        chk_Sisul0.Checked = False

        chk_Warm0.Checked = False
        chk_Warm1.Checked = False
        chk_Warm2.Checked = False

        chk단순추나.Checked = False
        chk복잡추나.Checked = False
        chk복잡추나80.Checked = False
        chk특수추나.Checked = False

        Call VisibleTabPageOfChuna()
        Call selectCodeList()

    End Sub

    ''' <summary>
    ''' Resets the chk_Ghyul pair, the txt_Ghyul text and its Tag, and all eight chk_Gchim choices
    ''' that batchOrderAdd reads for that group.
    ''' </summary>
    Private Sub group0Clear()
        chk_Ghyul0.Checked = False
        chk_Ghyul1.Checked = False
        CType(txt_Ghyul, System.Windows.Forms.TextBox).Text = ""
        CType(txt_Ghyul, System.Windows.Forms.TextBox).Tag = ""

        chk_Gchim0.Checked = False
        chk_Gchim1.Checked = False
        chk_Gchim2.Checked = False
        chk_Gchim3.Checked = False
        chk_Gchim4.Checked = False
        chk_Gchim5.Checked = False
        chk_Gchim6.Checked = False
        chk_Gchim7.Checked = False

    End Sub

    ''' <summary>
    ''' Resets chk_Hyul0 to chk_Hyul7 and the Text and Tag of txt_Hyul0 to txt_Hyul5. chk_Hyul8,
    ''' chk_Hyul9 and txt_Hyul9 are cleared by batchOrderClear itself.
    ''' </summary>
    Private Sub group5Clear()

        chk_Hyul0.Checked = False
        CType(txt_Hyul0, System.Windows.Forms.TextBox).Text = ""
        CType(txt_Hyul0, System.Windows.Forms.TextBox).Tag = ""

        chk_Hyul1.Checked = False
        CType(txt_Hyul1, System.Windows.Forms.TextBox).Text = ""
        CType(txt_Hyul1, System.Windows.Forms.TextBox).Tag = ""

        chk_Hyul2.Checked = False
        CType(txt_Hyul2, System.Windows.Forms.TextBox).Text = ""
        CType(txt_Hyul2, System.Windows.Forms.TextBox).Tag = ""

        chk_Hyul3.Checked = False
        CType(txt_Hyul3, System.Windows.Forms.TextBox).Text = ""
        CType(txt_Hyul3, System.Windows.Forms.TextBox).Tag = ""

        chk_Hyul4.Checked = False
        CType(txt_Hyul4, System.Windows.Forms.TextBox).Text = ""
        CType(txt_Hyul4, System.Windows.Forms.TextBox).Tag = ""

        chk_Hyul5.Checked = False
        CType(txt_Hyul5, System.Windows.Forms.TextBox).Text = ""
        CType(txt_Hyul5, System.Windows.Forms.TextBox).Tag = ""

        chk_Hyul6.Checked = False
        chk_Hyul7.Checked = False

    End Sub

    ''' <summary>
    ''' Loads diagnosis codes through a late-bound skAdd call and adds each one to the main form.
    ''' The result is read back from Temp as one "/"-separated string.
    ''' </summary>
    Private Sub skBatchAdd()

        Dim Temp As String
        Dim skCode() As String
        Dim i As Integer


        Temp = ""
        ' A False return discards whatever skAdd put in Temp, so nothing is added.
        If modCommon.DllReflection("cspSeek.dll", "clsSeek").skAdd(WSREC, DbConnection, Temp) = False Then Temp = ""

        If Trim(Temp) = "" Then Exit Sub

        ' For example, "A01/ /B02" gives three parts. The blank middle part is skipped and A01 and
        ' B02 are each sent with Row -1 and DupChk True.
        skCode = Split(Temp, "/")
        For i = 0 To UBound(skCode)

            Temp = Trim(skCode(i))
            If Trim(Temp) <> "" Then
                Public_Main.CbSkX(New CBSKDto() With {
                                       .Code = Temp,
                                       .Row = -1,
                                       .DupChk = True
                                       })
            End If
        Next i

    End Sub


    ''' <summary>
    ''' Adds every checked item to the order sheet in this order: chk_Ghyul group, chk_Hyul0-9,
    ''' chk_Gusul0-3, AddBuhang, chk_Sisul0, chk_Warm0-2, chk_Gumsa0-4, checked list rows, then
    ''' AddChuna. It returns False only when a required acupoint Tag is empty. Codes already passed
    ''' to batchCodeAdd before that point are not undone here. In all other cases it ends with
    ''' LeaveRowX and returns True.
    ''' </summary>
    Private Function batchOrderAdd() As Boolean


        Dim hyulCode As String = ""
        Dim hyul1 As String = ""
        Dim hyul2 As String = ""

        Dim i As Long


        Dim jxChamgoCode As String = ""
        Dim ddChamgo As String = ""

        If chk_Ghyul0.Checked Or chk_Ghyul1.Checked Then


            ' If both boxes are checked, chk_Ghyul1 is assigned second, so its Tag is the code
            ' used.
            If chk_Ghyul0.Checked = True Then hyulCode = CStr(CType(chk_Ghyul0, System.Windows.Forms.Control).Tag)
            If chk_Ghyul1.Checked = True Then hyulCode = CStr(CType(chk_Ghyul1, System.Windows.Forms.Control).Tag)

            If Trim(hyulCode) <> "" Then

                ' The acupoint codes are read from the Tag of txt_Ghyul, not from its Text. The
                ' Tag holds a "/"-separated string that hyCodeToExtend later splits.
                hyul1 = CStr(CType(txt_Ghyul, System.Windows.Forms.Control).Tag)
                If Trim(hyul1) = "" Then
                    Msg("경혈침술에대한 혈자리를 선택하세요.!!", MessageBoxButtons.OK, 1, "")
                    Return False
                End If

                i = 0
                ' Takes the first checked chk_Gchim box from 0 to 7, using its Tag and its Text.
                ' If none is checked, both values stay empty.
                Do
                    If CType(FindControlByName("chk_Gchim" & i & "", Me), DevComponents.DotNetBar.Controls.CheckBoxX).Checked Then
                        ddChamgo = CStr(CType(FindControlByName("chk_Gchim" & i & "", Me), DevComponents.DotNetBar.Controls.CheckBoxX).Tag)
                        hyul2 = CType(FindControlByName("chk_Gchim" & i & "", Me), DevComponents.DotNetBar.Controls.CheckBoxX).Text
                        Exit Do
                    End If

                    i += 1
                Loop While i <= 7

                ' The arguments are positional: hyul2 becomes batchCodeAdd's Chamgo (ddChamgo),
                ' and ddChamgo becomes hyChim (chim).
                Call batchCodeAdd(hyulCode, hyul1, hyul2, ddChamgo, jxChamgoCode)
            End If
        End If


        ' The variables are reset on every pass so that values from the previous box do not carry
        ' over.
        For i = 0 To 9

            hyulCode = ""
            hyul1 = ""
            hyul2 = ""
            ddChamgo = ""
            jxChamgoCode = ""

            If CType(FindControlByName("chk_Hyul" & i & "", Me), DevComponents.DotNetBar.Controls.CheckBoxX).Checked Then

                hyulCode = CStr(CType(FindControlByName("chk_Hyul" & i & "", Me), DevComponents.DotNetBar.Controls.CheckBoxX).Tag)

                If hyulCode <> "" Then

                    Select Case i
                        ' Boxes 0 to 5 must have a selected acupoint Tag or the whole add stops
                        ' with a message. For box 9 the Tag is optional.
                        Case 0, 1, 2, 3, 4, 5, 9

                            hyul1 = CStr(CType(FindControlByName("txt_Hyul" & i & "", Me), DevComponents.DotNetBar.Controls.TextBoxX).Tag)
                            If i <> 9 Then

                                If Trim(hyul1) = "" Then
                                    Msg(CType(FindControlByName("chk_Hyul" & i & "", Me), DevComponents.DotNetBar.Controls.CheckBoxX).Text & "에대한 혈자리를 선택하세요.!!", MessageBoxButtons.OK, 1, "")
                                    Return False
                                End If

                            End If

                        Case 8
                            ' Box 8 sends the combo text as the note. From the date in the
                            ' comparison below onward, the combo's SelectedValue replaces the
                            ' box's Tag as the order code.
                            hyul2 = Trim(com_Hyul8.Text)
                            '2017-07-01
                            '호침 상수 코드 적용.....
                            If Trim(CurrentJr.Ymd) >= "20170701" Then
                                hyulCode = CStr(CType(com_Hyul8, System.Windows.Forms.ListControl).SelectedValue)
                            End If
                    End Select

                    Call batchCodeAdd(hyulCode, hyul1, hyul2, ddChamgo, jxChamgoCode)

                End If
            End If
        Next i

        For i = 0 To 3

            hyulCode = ""
            hyul1 = ""
            hyul2 = ""
            ddChamgo = ""
            jxChamgoCode = ""

            If CType(FindControlByName("chk_Gusul" & i & "", Me), DevComponents.DotNetBar.Controls.CheckBoxX).Checked Then
                hyulCode = CStr(CType(FindControlByName("chk_Gusul" & i & "", Me), DevComponents.DotNetBar.Controls.CheckBoxX).Tag)
                If Trim(hyulCode) <> "" Then Call batchCodeAdd(hyulCode, hyul1, hyul2, ddChamgo, jxChamgoCode)
            End If
        Next i
        Call AddBuhang()

        hyulCode = ""
        hyul1 = ""
        hyul2 = ""
        ddChamgo = ""
        jxChamgoCode = ""

        If chk_Sisul0.Checked = True Then

            hyulCode = CStr(CType(chk_Sisul0, System.Windows.Forms.Control).Tag)

            If Trim(hyulCode) <> "" Then Call batchCodeAdd(hyulCode, hyul1, hyul2, ddChamgo, jxChamgoCode)
        End If


        For i = 0 To 2

            hyulCode = ""
            hyul1 = ""
            hyul2 = ""
            ddChamgo = ""
            jxChamgoCode = ""

            If CType(FindControlByName("chk_Warm" & i & "", Me), DevComponents.DotNetBar.Controls.CheckBoxX).Checked Then
                hyulCode = CStr(CType(FindControlByName("chk_Warm" & i & "", Me), DevComponents.DotNetBar.Controls.CheckBoxX).Tag)

                If Trim(hyulCode) <> "" Then Call batchCodeAdd(hyulCode, hyul1, hyul2, ddChamgo, jxChamgoCode)
            End If
        Next i


        For i = 0 To 4

            hyulCode = ""
            hyul1 = ""
            hyul2 = ""
            ddChamgo = ""
            jxChamgoCode = ""

            If CType(FindControlByName("chk_Gumsa" & i & "", Me), DevComponents.DotNetBar.Controls.CheckBoxX).Checked Then
                hyulCode = CStr(CType(FindControlByName("chk_Gumsa" & i & "", Me), DevComponents.DotNetBar.Controls.CheckBoxX).Tag)

                If Trim(hyulCode) <> "" Then Call batchCodeAdd(hyulCode, hyul1, hyul2, ddChamgo, jxChamgoCode)
            End If

        Next i

        ' Rows whose "C" cell is ticked send their 코드 value, with the 참고사항 text as jxChamgo.
        Dim selSheet As SheetView = sprSelectOrder.Sheets(0)
        For r As Integer = 0 To selSheet.RowCount - 1
            hyulCode = ""
            jxChamgoCode = ""
            hyul1 = ""
            hyul2 = ""
            ddChamgo = ""

            If CellX(selSheet, r, "C").Value = True Then

                hyulCode = CStr(CellX(selSheet, r, "코드").Value)
                jxChamgoCode = CStr(CellX(selSheet, r, "참고사항").Value)

                Call batchCodeAdd(hyulCode, hyul1, hyul2, ddChamgo, jxChamgoCode)

            End If
        Next

        Call AddChuna()

        ' Runs once after all codes are added, not after each one.
        Public_Main.LeaveRowX(CurrentJr, False, False)


        Return True


    End Function

    ''' <summary>
    ''' Adds at most one base code. The first checked box in JarakChkBoxes wins; GunsikChkBoxes are
    ''' searched only when none is checked there. The txt_JarakChamgo note is attached only in the
    ''' Jarak case.
    ''' </summary>
    Private Sub AddBuhang()

        Dim row As DevExpress.XtraEditors.CheckEdit = Array.Find(JarakChkBoxes, Function(x) x.Checked)
        Dim isJarak As Boolean = True
        If row Is Nothing Then
            isJarak = False
            row = Array.Find(GunsikChkBoxes, Function(x) x.Checked)
        End If
        If row Is Nothing Then Return
        Dim hyulCode As String = row.Tag
        Dim jxChamgoCode As String = If(isJarak, txt_JarakChamgo.Text?.Trim(), "")

        Dim buhangCode As String = txtBuhangCode.Text?.Trim()
        Dim cnt As Integer = Convert.ToInt32(sebuhangCount.Value)
        ' A Buhang row is added only when the code is non-blank and the count is above zero. For
        ' example, code "X" with count 2 adds the base code and then X with ilto 2.
        Dim buhangExists = buhangCode <> "" AndAlso cnt > 0

        ' Passing buhangExists stops batchCodeAdd from also adding the base code's own Dcode row.
        ' The Buhang row takes its place.
        Call batchCodeAdd(hyulCode, Nothing, Nothing, Nothing, jxChamgoCode, buhangExists)

        If buhangExists Then Call batchCodeAdd(buhangCode, Nothing, Nothing, Nothing, Nothing, False, cnt)

    End Sub

    ''' <summary>
    ''' 추나 처방.
    ''' 추나는 단순추나 복잡추나 복잡추나(80%) 특수추나 둘중 하나만 처방에 넣을수 있어서 로직을 나눔.
    ''' </summary>
    Private Sub AddChuna()
        ' The list order decides which box wins when several are checked, because Find returns the
        ' first checked one.
        Dim cList As New List(Of DevExpress.XtraEditors.CheckEdit) From {
            chk단순추나,
            chk복잡추나,
            chk복잡추나80,
            chk특수추나
        }
        Dim row = cList.Find(Function(x) x.Checked)
        If row Is Nothing Then Return
        Dim chunaCode As String = row.Tag

        Call batchCodeAdd(chunaCode, Nothing, Nothing, Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Inserts one order row through SprInputX with row -1, orderChk "Y" and yewe "*". hyCodes may
    ''' be Nothing or blank, in which case no acupoint fields are set. ilto is passed as a Double
    ''' and defaults to 0.
    ''' </summary>
    Private Sub batchCodeAdd(ysCode As String, hyCodes As String, Chamgo As String,
                             Optional hyChim As String = "", Optional jxChamgo As String = "", Optional buhangExists As Boolean = False,
                             Optional ilto As Decimal = 0)

        Dim wysR As clsCalculateStructure.wysRecord
        Dim Hyul1 As String = ""
        Dim Hyul2 As String = ""
        Dim Hyul3 As String = ""

        Dim wExtend As String = ""

        ysCode = NumFormat(ysCode)

        If Trim(hyCodes) <> "" Then wExtend = hyCodeToExtend(hyCodes, Hyul1, Hyul2, Hyul3)

        wysR = Public_Main.SprInputX(New SprInputDto() With {
                                         .ysCode = ysCode,
                                         .row = -1,
                                         .orderChk = "Y",
                                         .yewe = "*",
                                         .ddChamgo = Chamgo,
                                         .chim = hyChim,
                                         .hyul1 = Hyul1,
                                         .hyul2 = Hyul2,
                                         .hyul3 = Hyul3,
                                         .exTend = wExtend,
                                         .jxChamgo = jxChamgo,
                                         .ilto = CDbl(ilto)
                                         })

        ' When the returned record carries a Dcode, that code is added as a second row with only
        ' the basic fields, unless a Buhang row replaces it.
        If Trim(wysR.Dcode) <> "" AndAlso Not buhangExists Then
            Public_Main.SprInputX(New SprInputDto() With {
                                   .ysCode = wysR.Dcode,
                                   .row = -1,
                                   .orderChk = "Y"
                                   })
        End If


    End Sub

    ''' <summary>
    ''' Splits a "/"-separated acupoint string. The first three parts go to Hyul1 to Hyul3 by
    ''' reference, and the function returns the rest. For example, "A/B/C/D//E" gives A, B and C,
    ''' and returns "D/E/": empty parts are dropped and every kept part ends with "/".
    ''' </summary>
    Private Function hyCodeToExtend(hyCodes As String, ByRef Hyul1 As String, ByRef Hyul2 As String, ByRef Hyul3 As String) As String

        Dim wTemp() As String
        Dim i As Long

        Dim wExtend As String = ""

        wTemp = Split(hyCodes, "/")

        i = UBound(wTemp)

        ' With fewer than three parts the array is padded to three. For "A" this leaves Hyul2 and
        ' Hyul3 as Nothing and the return value empty.
        If i < 2 Then ReDim Preserve wTemp(2)

        Hyul1 = wTemp(0)
        Hyul2 = wTemp(1)
        Hyul3 = wTemp(2)

        wExtend = ""
        If i > 2 Then
            For i = 3 To UBound(wTemp)
                If wTemp(i) <> "" Then
                    wExtend = wExtend & wTemp(i) & "/"

                End If
            Next i
        End If
        Return wExtend
    End Function

    ''' <summary>
    ''' 처방 조회 > 일괄처방 리스트 세팅
    ''' </summary>
    Sub selectCodeList()
        ' Setting RowCount to 0 first drops every old row and check mark before the reload.
        Dim SS As SheetView = sprSelectOrder.Sheets(0)
        SS.RowCount = 0

        ' MID is 1-based, so only codes whose fifth character of ys_etc3 is '1' are listed, sorted
        ' by name and then by code.
        Dim sql As String = " SELECT s.ys_code, j.jk_kormyung
             FROM hys s, hyj j
             WHERE s.ys_code = j.ys_code
             AND MID(s.ys_etc3, 5, 1) = '1'
             ORDER BY jk_kormyung ASC, s.ys_code ASC "

        Dim i As Integer
        ' i starts at 0, and each result fills the 명칭 and 코드 columns of one row.
        Dim lst = DpQuery(Of HYSJ)(DbConnection, sql, Nothing, "cs2002")
        With SS
            .RowCount = lst.Count
            For Each rc In lst
                .Rows(i).Font = New Font("맑은 고딕", 9)
                CellX(SS, i, "명칭").Value = rc.jkKorMyung
                CellX(SS, i, "코드").Value = rc.ysCode
                i += 1
            Next
        End With
    End Sub

    ''' <summary>
    ''' Tallies rows in the 진료내역 sheet of CbSpread up to its last data row, skipping rows with a
    ''' blank 코드. The first five characters of 전산코드 are compared without regard to case. seekIndex 0
    ''' counts matching rows. Indexes 1 to 4 add each row's ilto for their listed prefixes, and any
    ''' other index returns 0.
    ''' </summary>
    Private Function cbSpreadCount(seekIndex As Integer, Optional seekCode As String = "") As Integer


        Dim Chim As String
        Dim JunCode As String

        Dim Ilto As Double
        Dim sCount As Integer

        sCount = 0
        With Public_Main.CbSpread.Sheets("진료내역")

            Dim iFields = New ColumnIndexLookup(Of String, Integer)(AddressOf .GetColIndexByName)
            For R As Integer = 0 To .GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                If Trim(.Cells(R, iFields("코드")).Value) = "" Then Continue For
                Chim = Strings.Left(.Cells(R, iFields("침술")).Value, 1)

                Ilto = 0
                If IsNumeric(.Cells(R, iFields("일투")).Value) Then Ilto = CDbl(.Cells(R, iFields("일투")).Value)
                JunCode = Trim(.Cells(R, iFields("전산코드")).Value)

                ' A non-numeric or zero ilto counts as 1.
                If Ilto = 0 Then Ilto = 1

                Select Case seekIndex
                    Case 0
                        If UCase(Strings.Left(JunCode, 5)) <> UCase(seekCode) Then
                            GoTo nextRow
                        End If
                        sCount += 1


                    Case 1 '@ 경혈침술
                        Select Case UCase(Strings.Left(JunCode, 5))
                            Case "40011", "40012"


                                ' For prefixes 40011 and 40012, a 침술 value starting with "2"
                                ' counts double. Ilto 1.5 adds 3. Without the "2", CInt(0 + 1.5)
                                ' rounds to even, giving 2.
                                If Trim(Chim) = "2" Then


                                    sCount = CInt(sCount + (CDbl(Ilto) * 2))

                                Else


                                    sCount = CInt(sCount + (CDbl(Ilto)))


                                End If

                            Case "40030", "40040", "40050", "40060", "40070", "40080", "40092", "40100"


                                sCount = CInt(sCount + (CDbl(Ilto)))


                        End Select
                    Case 2 '@ 약침
                        Select Case UCase(Strings.Left(JunCode, 5))
                            Case "40304", "40305", "40306", "40307"
                                sCount = CInt(sCount + CDbl(Ilto))
                        End Select

                    Case 3 '@ 후침, 녹침
                        Select Case UCase(Strings.Left(JunCode, 5))
                            Case "40321", "40322", "40323", "40312", "40313"
                                sCount = CInt(sCount + CDbl(Ilto))
                        End Select
                    Case 4 '@ 사혈
                        Select Case UCase(Strings.Left(JunCode, 5))
                            Case "40700", "40701", "40702"
                                sCount = CInt(sCount + CDbl(Ilto))
                        End Select

                End Select
' Every case falls through to this label as well, so the GoTo only skips the count for case 0.
nextRow:
            Next

        End With

        Return sCount


    End Function

    Private Sub btn상병조회_Click(sender As Object, e As EventArgs) Handles btn상병조회.Click
        Call Me.skBatchAdd()
    End Sub

    ''' <summary>
    ''' Nothing is added when no chart is loaded. The panel is cleared only on success, so the
    ''' user's choices stay in place after a validation message.
    ''' </summary>
    Private Sub btn처방으로_Click(sender As Object, e As EventArgs) Handles btn처방으로.Click
        If CurrentJr.Chart = "" Then Exit Sub

        If Me.batchOrderAdd Then Me.batchOrderClear()
    End Sub

    Private Sub btn초기화_Click(sender As Object, e As EventArgs) Handles btn초기화.Click
        Call Me.batchOrderClear()
    End Sub


    ''' <summary>
    ''' Counts the checked needle items: chk_Ghyul0 adds 1, and chk_Ghyul1 adds 2 when chk_Gchim3, 4
    ''' or 5 is checked, otherwise 1. Each checked chk_Hyul0 to chk_Hyul7 adds 1. For example,
    ''' chk_Ghyul1 with chk_Gchim4 plus two chk_Hyul boxes gives 4.
    ''' </summary>
    Private Function chimCheckedCount() As Integer

        Dim chimCount As Integer
        Dim i As Integer

        chimCount = 0
        If chk_Ghyul0.Checked Then
            chimCount = chimCount + 1
        End If

        If chk_Ghyul1.Checked Then
            If chk_Gchim3.Checked Or chk_Gchim4.Checked Or chk_Gchim5.Checked Then
                chimCount = chimCount + 2
            Else
                chimCount = chimCount + 1
            End If
        End If


        For i = 0 To 7


            If CType(FindControlByName("chk_Hyul" & i & "", Me), DevComponents.DotNetBar.Controls.CheckBoxX).Checked Then
                chimCount = chimCount + 1
            End If
        Next i

        Return chimCount
    End Function


End Class
