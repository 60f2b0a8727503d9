' Drives the prescription spread. It shows tooltips for changed orders and consignment messages,
' and it saves the nursing checks on the "Acting" sheet into the md/hmd and jy tables, with
' optional ji tables as well. It also copies the selected rows from the "전체내역" sheet and the
' PRN/RI sheets into "진료내역" as new orders. ActingSave works row by row: it reads each row's
' jyRecord tag, builds an mdRecord, and then inserts or updates it. It then updates the jy row,
' and the ji row when that table applies, and calls JrActingSave once after the loop. The two send
' handlers first collect odrRecords and then pass each one through PRN_To_Order, which either
' writes a name-only row or calls SprInput.
#Region "Imports"
Imports ComPublic.Prescription.Models
Imports cspCalculateStructure
Imports cspCalculateStructure.clsCalculateStructure
Imports cspModCommon
Imports cspModComSpread
Imports FarPoint.Win.Spread
Imports MySql.Data.MySqlClient
#End Region

Partial Public Class frmPrescriptions
    Inherits UserControl
    Implements IByEntrySettingsObserver, IHCheop

    ''' <summary>
    ''' Fills in the tooltip for the hovered cell. It looks at the active sheet name and the column,
    ''' and a sheet or column that no case handles leaves e unchanged.
    ''' </summary>
    Private Sub sprCb_TextTipFetch(sender As Object, e As TextTipFetchEventArgs) Handles PrescriptionSpread.TextTipFetch
        e.View.TextTipAppearance.Font = New Font("돋움", 10)
        e.View.TextTipAppearance.BackColor = Color.White
        e.View.TextTipAppearance.ForeColor = Color.Black

        Dim ActiveSheet As SheetView = Me.PrescriptionSpread.ActiveSheet
        ' ShowTip uses the list from getListOfChangedOrderLists when that list has entries, and
        ' otherwise the list it was given. If both are Nothing, no tip text is set.
        Dim ShowTip As New Action(Of String, String, List(Of clsCalculateStructure.jyRecord.OrderlistRecord))(
        Sub(ysCode As String, Myung As String, ListolR As List(Of clsCalculateStructure.jyRecord.OrderlistRecord))
            If getListOfChangedOrderLists IsNot Nothing Then
                Dim list As List(Of clsCalculateStructure.jyRecord.OrderlistRecord) = getListOfChangedOrderLists(ysCode, False, Myung, "")
                If list.Count > 0 Then
                    ListolR = list
                End If
            End If
            If ListolR IsNot Nothing Then
                Dim strResult As String = ListolR.getChangedOrderString()
                e.TipText = strResult
                ' The tip appears only when the change summary is not empty.
                e.ShowTip = (strResult <> "")
            End If
        End Sub)


        Select Case Me.PrescriptionSpread.ActiveSheet.SheetName
            Case "전체내역"
                ' The trimmed Tag of the "기간" cell has two uses: it is the tip for that column,
                ' and it is a date test for the other columns.
                Dim sTip As String = Trim(ActiveSheet.Cells(e.Row, ActiveSheet.Columns("기간").Index).Tag)

                If e.Column = ActiveSheet.Columns("기간").Index Then
                    If sTip.Length > 0 Then
                        e.TipText = sTip
                        e.ShowTip = True
                    Else
                        e.ShowTip = False
                    End If
                ElseIf IsDate(sTip) AndAlso TypeOf (ActiveSheet.Cells(e.Row, ActiveSheet.Columns("명칭").Index).Tag) Is jyRecord Then
                    Dim jyRecord As jyRecord = ActiveSheet.Cells(e.Row, ActiveSheet.Columns("명칭").Index).Tag
                    ShowTip(jyRecord.ysCode, jyRecord.Myung, jyRecord.ListolR)
                End If

            Case "진료내역"
                Select Case e.Column
                    Case ActiveSheet.Columns("명칭").Index, ActiveSheet.Columns("참고사항").Index
                        ' The name and note columns show change tips only when PGNAME is "병동등록".
                        If PGNAME = "병동등록" Then
                            Dim ysCode As String = Trim(ActiveSheet.Cells(e.Row, ActiveSheet.Columns("코드.").Index).Value)
                            Dim Myung As String = Trim(ActiveSheet.Cells(e.Row, ActiveSheet.Columns("명칭").Index).Value)
                            ' This Tag may be Nothing. ShowTip then depends on the lookup result
                            ' alone.
                            Dim ListolR As List(Of jyRecord.OrderlistRecord) = ActiveSheet.Cells(e.Row, ActiveSheet.Columns("변경내용").Index).Tag
                            ShowTip(ysCode, Myung, ListolR)
                        End If

                    Case Else
                        Dim G As String = Trim(ActiveSheet.Cells(e.Row, ActiveSheet.Columns("G").Index).Value)
                        Dim Y As String = Trim(ActiveSheet.Cells(e.Row, ActiveSheet.Columns("예").Index).Value)
                        Dim H As String = Trim(ActiveSheet.Cells(e.Row, ActiveSheet.Columns("항").Index).Value)
                        Dim M As String = Trim(ActiveSheet.Cells(e.Row, ActiveSheet.Columns("목").Index).Value)
                        Dim Y10 As String = Trim(ActiveSheet.Cells(e.Row, ActiveSheet.Columns("약구").Index).Value)
                        Dim Wecode As String = Trim(ActiveSheet.Cells(e.Row, ActiveSheet.Columns("위탁구분").Index).Value)
                        Dim Wemun As String = Trim(ActiveSheet.Cells(e.Row, ActiveSheet.Columns("위탁코드").Index).Value)
                        Dim hospTypeCD As String = Trim(ActiveSheet.Cells(e.Row, ActiveSheet.Columns("위탁기관").Index).Value)
                        Dim ThanhToan As String = Trim(ActiveSheet.Cells(e.Row, ActiveSheet.Columns("위탁일자").Index).Value)

                        ' In Hanbang mode, a row whose 항 is "03" and whose 목 is "40" shows only
                        ' its 준용명칭 and returns early.
                        If (Hanbang AndAlso H = "03") And (M = "40") Then
                            e.TipText = "준용명칭: " + Trim(ActiveSheet.Cells(e.Row, ActiveSheet.Columns("준용명칭").Index).Value)
                            e.ShowTip = True
                            Return
                        ElseIf (Trim(Wecode) >= "01" And Trim(Wecode) <= "06") Then
                            e.TipText = clsCalcModule.dpMessageMaking(Wecode, Wemun, CurrentRecord.Ymd, CurrentRecord.Yuhyung, ThanhToan)
                            ' A blank message from dpMessageMaking hides the tip rather than
                            ' showing an empty one.
                            e.ShowTip = IIf(Trim(e.TipText) = "", False, True)
                        Else
                            e.ShowTip = False
                        End If
                End Select
            Case Else

        End Select

    End Sub
    ''' <summary>
    ''' Saves every row of the "Acting" sheet that carries a jyRecord tag. Each row goes to md (hmd
    ''' in Hanbang mode) and to the month's jy table, and then a per-visit summary is saved. Every
    ''' path that finishes returns True.
    ''' </summary>
    Public Function ActingSave(JR As jrRecord, It As ittRecord) As Boolean
        Dim sheet = PrescriptionSpread.Sheets("Acting")

        Dim Saup = JR.Saup
        Dim Hanbang = Me.Hanbang
        Dim Auto As Integer = JR.Auto
        Dim jySheet As String = ""
        ' jySheet starts empty and is handed to SaupSetting. Later it is passed to UpdateJy,
        ' JiAutoSeek, TableManagement.Exists and JrActingSave.
        SaupSetting(0, JR.Saup, Saup, jySheet, Hanbang) 'ji,jy년월

        ' The loop stops at the last row holding data. Rows whose "코드" tag is not a jyRecord are
        ' skipped.
        For i As Integer = 0 To sheet.GetLastNonEmptyRow(NonEmptyItemFlag.Data)
            If TypeOf (sheet.Cells(i, sheet.Columns("코드").Index).Tag) Is jyRecord Then
                Dim jyR As jyRecord = sheet.Cells(i, sheet.Columns("코드").Index).Tag

                Dim mdR As New ActingRecordChecker.mdRecord(True)

                mdR.Saup = JR.Saup
                mdR.Chart = JR.Chart
                mdR.IbYmd = It.It10
                mdR.Ymd = JR.Ymd
                ' A blank or non-numeric Dup cell becomes 0.
                mdR.Dup = CType(NumericV(sheet.Cells(i, sheet.Columns("Dup").Index), 0), Integer)
                mdR.Teymd = It.Teymd
                mdR.Yuhyung = JR.Yuhyung
                mdR.bsCode = It.Bscode
                mdR.Jinchal = JR.Jinchal
                mdR.Suname = JR.Suname
                mdR.ilto = jyR.Ilto
                mdR.Haesu = CInt(jyR.Haesu)
                mdR.hCode = jyR.hCode
                mdR.mCode = jyR.mCode
                mdR.Yongbup = jyR.Yongbup
                ' The dosage name is looked up in the database once per row, using the row's
                ' hCode, Yongbup and Wecode.
                mdR.YongbupName = cspModCommon.modCommon.YongbupNameSeek(cspModCommon.modCommon.DbConnection, mdR.hCode, mdR.Yongbup, jyR.Wecode, Hanbang)

                mdR.Chamgo = Trim(sheet.Cells(i, sheet.Columns("참고사항").Index).Value)
                mdR.ysCode = jyR.ysCode
                mdR.Username = Trim(sheet.Cells(i, sheet.Columns("User").Index).Value)
                mdR.jyAuto = CInt(jyR.Auto)
                mdR.Etc1 = Trim(sheet.Cells(i, sheet.Columns("명칭").Index).Value)
                mdR.Auto = NumericV(sheet.Cells(i, sheet.Columns("mdAuto").Index), 0)

                Dim tIlto As Integer = jyR.bIlto

                Dim tActingALL As Boolean = True
                Dim tActing As Boolean = False

                Dim jyTag(6) As TimeStampRecord ' 0 사용안함

                ' Checks the six slots C1..C6, each with a nurse and a time column.
                For k = 1 To 6
                    Dim Value3 As Object = sheet.Cells(i, sheet.Columns("C" & CStr(k)).Index).Value

                    ' A cell value of 1 or 2 keeps that state. Any other value, including empty,
                    ' is stored as "0".
                    If Value3 = 1 Then
                        mdR.Chk(k) = "1"
                    ElseIf Value3 = 2 Then
                        mdR.Chk(k) = "2"
                    Else
                        mdR.Chk(k) = "0"
                    End If
                    mdR.User(k) = Trim(sheet.Cells(i, sheet.Columns("간호사" & CStr(k)).Index).Value)
                    ' The time is stored without colons, so "09:30" becomes "0930".
                    mdR.Time(k) = Trim(Replace(sheet.Cells(i, sheet.Columns("시간" & CStr(k)).Index).Text, ":", ""))

                    ' A slot with no time counts as unchecked, whatever its check cell holds.
                    If Trim(mdR.Time(k)) = "" Then mdR.Chk(k) = 0

                    ' "1" and "2" both pass this string test. A checked slot with no nurse gets
                    ' the current user's Name, and an unchecked slot has its nurse cleared.
                    If Trim(mdR.Chk(k)) >= "1" Then
                        If Trim(mdR.User(k)) = "" Then
                            mdR.User(k) = _currentUser.Name
                        End If
                    Else
                        mdR.User(k) = ""
                    End If
                    ' Only slots that have a time count toward the totals. Any check state of 1 or
                    ' more sets tActing, any 0 clears tActingALL, and only state 1 adds to
                    ' actingHaesu.
                    If Trim(mdR.Time(k)) <> "" Then
                        If Val(mdR.Chk(k)) >= 1 Then
                            tActing = True
                        End If

                        If Val(mdR.Chk(k)) < 1 Then
                            tActingALL = False
                        End If

                        If Val(mdR.Chk(k)) = 1 Then
                            mdR.actingHaesu += 1
                        End If
                    End If
                    ' actingHaesu is capped at Haesu. For example, with Haesu 2 and three timed
                    ' slots all checked 1, the count stops at 2.
                    If mdR.actingHaesu > mdR.Haesu Then
                        mdR.actingHaesu = mdR.Haesu
                    End If
                Next
                ' If every timed slot is checked, the result is 1. If only some are, it is 2. If
                ' none are, tActing keeps its initial value. For example, timed slots checked 1,
                ' 1, 2, 0 give tActing 2 and actingHaesu 2.
                If tActingALL = True AndAlso tActing = True Then
                    mdR.tActing = 1
                ElseIf tActing = True Then
                    mdR.tActing = 2
                End If

                ' The existing jy user and time are kept when present. Otherwise they are stamped
                ' with the current user's ID and the current time, but only while the row is
                ' acted. A non-acted row clears both.
                Dim jyUser As String = jyR.Jy12
                Dim jyTime As String = jyR.Jy13

                If mdR.tActing >= 1 Then
                    If Trim(jyUser) = "" Then jyUser = _currentUser.ID
                    If Trim(jyTime) = "" Then jyTime = Format(Now, "yyyyMMddHHmmss")
                Else
                    jyUser = ""
                    jyTime = ""
                End If

                ' Username falls back to the user's ID, while the per-slot nurses fall back to the
                ' user's Name.
                If Trim(mdR.Username) = "" Then
                    mdR.Username = Trim(_currentUser.ID)
                End If

                ' Before inserting, it searches for an existing md row for this jy entry, so
                ' re-saving does not add a duplicate.
                If mdR.Auto = 0 Then
                    mdR.Auto = ActingRecordChecker.mdAutoSeek(mdR.Saup, mdR.Chart, mdR.Ymd, mdR.jyAuto, Hanbang)
                End If

                If mdR.Auto = 0 Then
                    ' Still 0 after the search means a new md row is inserted. Otherwise the found
                    ' row is updated.
                    ActingRecordChecker.InsertMd(IIf(Hanbang, "hmd", "md"), mdR, Hanbang, _currentUser.ID, _currentUser.Name, False, 0)
                Else
                    ActingRecordChecker.UpdateMd(If(Hanbang, "hmd", "md"), mdR, _currentUser.ID, False)
                End If
                ' The jy table name is "jy" followed by the first six characters of Ymd, which are
                ' its year and month.
                ActingRecordChecker.UpdateJy("jy" & Strings.Left(mdR.Ymd, 6), jySheet, mdR.actingHaesu, mdR.tActing, jyUser, jyTime, mdR.jyAuto, mdR.Ymd)
                ' Non-Hanbang sites with EmrInsuranceCode above 0 also copy the totals to the
                ' matching ji row. This happens only when the ji table exists and JiAutoSeek finds
                ' a positive key.
                If Hanbang = False And EmrInsuranceCode > 0 Then
                    Dim jiSheet As String = "ji" & Strings.Left(mdR.Ymd, 6)
                    If TableManagement.Instance.Exists(jySheet, jiSheet) Then
                        Dim tAuto As Integer = ActingRecordChecker.JiAutoSeek(jySheet, jiSheet, JR.Auto, mdR.Saup, mdR.Ymd, mdR.ysCode, mdR.jyAuto, "")
                        If tAuto > 0 Then
                            ActingRecordChecker.UpdateJy(jiSheet, jySheet, mdR.actingHaesu, mdR.tActing, jyUser, jyTime, tAuto, mdR.Ymd)
                        End If
                    End If

                End If
            End If
        Next
        ' Runs once after all rows, using the JR.Auto value captured before the loop.
        ActingRecordChecker.JrActingSave(Hanbang, jySheet, Auto, JR.Chart, JR.Ymd)
        Return True
    End Function


    ''' <summary>
    ''' Builds odrRecords from "전체내역". It takes the selected rows in the active column when the
    ''' spread is in block selection, and otherwise only the active row. An empty sheet yields an
    ''' empty list.
    ''' </summary>
    Private Function GetSelectedOdrsFromAllSheet() As List(Of odrRecord)
        Dim List As New List(Of odrRecord)
        Dim sheet = Me.PrescriptionSpread.Sheets("전체내역")
        If sheet.RowCount = 0 Then Return List

        Dim Add As New Action(Of Integer)(
        Sub(i As Integer)
            Dim jyR As New odrRecord
            With sheet
                jyR.Code = Trim(.Cells(i, .Columns("코드").Index).Value)
                jyR.MYung = Trim(.Cells(i, .Columns("명칭").Index).Value)

                Dim TmpStr As String = sheet.Cells(i, .Columns("일투").Index).Value

                ' Blank daily dose, D and total cells default to 1, not 0.
                jyR.Ilto = CDbl(NumericV(TmpStr, 1))

                jyR.Haesu = CInt(NumericV(sheet.Cells(i, sheet.Columns("D").Index).Value, 1))
                jyR.Chongto = CInt(NumericV(sheet.Cells(i, .Columns("총투").Index).Value, 1))
                jyR.Chamgo = Trim(sheet.Cells(i, .Columns("참고사항").Index).Value)

                jyR.Yongbup = Trim(sheet.Cells(i, .Columns("용법").Index).Value)
            End With
            List.Add(jyR)
        End Sub)

        ' The block-selection test reads the spread's active sheet index, not the index of "전체내역"
        ' itself.
        If IsBlockedSpread(Me.PrescriptionSpread, Me.PrescriptionSpread.ActiveSheetIndex) Then
            For i = 0 To sheet.RowCount - 1
                If CBool(sheet.IsSelected(i, sheet.ActiveColumnIndex)) Then
                    Add(i)
                End If
            Next
        Else
            If sheet.RowCount > 0 Then Add(sheet.ActiveRowIndex)
        End If
        Return List
    End Function

    ''' <summary>
    ''' Both menu items share this handler. IsNS is True only when the nursing item was clicked.
    ''' </summary>
    Private Sub 전체내역처방으로전송_Click(sender As Object, e As EventArgs) Handles 전체내역처방으로전송.Click, 전체처방으로전송간호.Click
        Dim List = GetSelectedOdrsFromAllSheet()
        Dim 작성일시 As String = Format(Public_Main.Schedule, "yyyyMMdd")
        Dim IsNS As Boolean = CBool(sender.Name = 전체처방으로전송간호.Name)

        ' Switches the main tab to the order page before the rows are added.
        Public_Main.sTab_Main.SelectedTab = Public_Main.sTab_Main.Tabs("stabi_Main_Order")

        For Each jyR In List
            ' orGubun is not set by GetSelectedOdrsFromAllSheet, so it carries whatever value
            ' odrRecord holds by default.
            PRN_To_Order(jyR.orGubun, 작성일시, jyR.MYung, New SprInputDto With {.ysCode = jyR.Code, .orderChk = "Y", .chongto = jyR.Chongto,
                 .ilto = jyR.Ilto, .haesu = jyR.Haesu, .yongbup = jyR.Yongbup, .ddChamgo = jyR.Chamgo, .inputNs = IsNS})
        Next
    End Sub

    ''' <summary>
    ''' Works like GetSelectedOdrsFromAllSheet but reads the active sheet. It marks each record
    ''' "PRN" on the PRN sheet and "RI" on any other, and skips rows with neither code nor name.
    ''' </summary>
    Private Function GetSelectedOdrsFromPRNSheet() As List(Of odrRecord)
        Dim List As New List(Of odrRecord)
        Dim sheet = Me.PrescriptionSpread.ActiveSheet
        If sheet.RowCount = 0 Then Return List

        If IsBlockedSpread(Me.PrescriptionSpread, Me.PrescriptionSpread.ActiveSheetIndex) Then
            For i = 0 To sheet.RowCount - 1
                Dim jyR As New odrRecord
                If CBool(sheet.IsSelected(i, sheet.ActiveColumnIndex)) Then
                    With Me.PrescriptionSpread.ActiveSheet
                        jyR.orGubun = IIf(.SheetName = "PRN", "PRN", "RI")
                        jyR.Code = CellX(sheet, i, "코드").Value
                        jyR.MYung = CellX(sheet, i, "명칭").Value
                        If jyR.Code = "" And jyR.MYung = "" Then
                            Continue For
                        End If
                        jyR.Ilto = CDbl(NumericV(CellX(sheet, i, "일투"), 1))
                        jyR.Haesu = CInt(NumericV(CellX(sheet, i, "D"), 1))
                        jyR.Chongto = CInt(NumericV(CellX(sheet, i, "총투"), 1))

                        jyR.Yongbup = Trim(CellX(sheet, i, "용법").Value)
                        jyR.Chamgo = Trim(CellX(sheet, i, "참고사항").Value)
                    End With
                    List.Add(jyR)
                End If
            Next
        Else
            Dim jyR As New odrRecord
            If sheet.RowCount > 0 Then
                Dim i As Integer = sheet.ActiveRowIndex
                With Me.PrescriptionSpread.ActiveSheet
                    jyR.orGubun = IIf(.SheetName = "PRN", "PRN", "RI")
                    jyR.Code = CellX(sheet, i, "코드").Value
                    jyR.MYung = CellX(sheet, i, "명칭").Value
                    ' In the single-row path, a blank active row returns an empty list instead of
                    ' adding an empty record.
                    If jyR.Code = "" And jyR.MYung = "" Then
                        Return List
                    End If
                    jyR.Ilto = CDbl(NumericV(CellX(sheet, i, "일투"), 1))
                    jyR.Haesu = CInt(NumericV(CellX(sheet, i, "D"), 1))
                    jyR.Chongto = CInt(NumericV(CellX(sheet, i, "총투"), 1))

                    jyR.Yongbup = Trim(CellX(sheet, i, "용법").Value)
                    jyR.Chamgo = Trim(CellX(sheet, i, "참고사항").Value)
                End With
            End If
            List.Add(jyR)
        End If
        Return List

    End Function

    ''' <summary>
    ''' Same as the "전체내역" sender, except that the main tab is not switched.
    ''' </summary>
    Private Sub PRN처방으로전송_Click(sender As Object, e As EventArgs) Handles PRN처방으로전송.Click, PRN처방으로전송_간호.Click
        Dim List = GetSelectedOdrsFromPRNSheet()
        Dim 작성일시 As String = Format(Public_Main.Schedule, "yyyyMMdd")
        Dim IsNS As Boolean = CBool(sender.Name = PRN처방으로전송_간호.Name)
        For Each jyR In List
            PRN_To_Order(jyR.orGubun, 작성일시, jyR.MYung, New SprInputDto With {.ysCode = jyR.Code, .orderChk = "Y", .chongto = jyR.Chongto,
                    .ilto = jyR.Ilto, .haesu = jyR.Haesu, .yongbup = jyR.Yongbup, .ddChamgo = jyR.Chamgo, .inputNs = IsNS})
        Next
    End Sub

    ''' <summary>
    ''' Adds one order to "진료내역". The order type is appended to the note, so an empty note becomes
    ''' "PRN" and a note "abc" becomes "abc,PRN".
    ''' </summary>
    Private Sub PRN_To_Order(orGubun As String, Ymd As String, ysMyung As String, dto As SprInputDto)
        If dto.ddChamgo = "" Then
            dto.ddChamgo = orGubun
        Else
            dto.ddChamgo = dto.ddChamgo & "," & orGubun
        End If

        Dim sheet = Me.PrescriptionSpread.Sheets("진료내역")
        ' The target row is the one just after the last data row in "진료내역".
        Dim Row As Integer = sheet.GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
        ' A row with a name but no code is written as free text and numbered by spreadSeqSet.
        ' Everything else goes through SprInput.
        If dto.ysCode = "" And ysMyung <> "" Then    '코드값없이 명칭이 존재하면
            Me.PrescriptionSpread.Sheets("진료내역").Cells(Row, sheet.Columns("명칭").Index).Value = ysMyung
            spreadSeqSet(Me.PrescriptionSpread.Sheets("진료내역"), Row, Ymd, 0)
        Else
            Dim wysR As wysRecord = SprInput(dto)
            ' When the entered code has a related Dcode, the user is asked whether to add it too.
            ' On Yes, it is added with row -1 and the same note.
            If Trim(wysR.Dcode) <> "" Then
                Dim dMyung = NameSeekForYsCode(wysR.Dcode)
                If Msg($"‘{ysMyung}′의 관련코드로 ‘{dMyung}′이 존재합니다.{vbCrLf}{vbCrLf}같이 처방하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.Yes Then
                    SprInput(New SprInputDto With {.ysCode = wysR.Dcode, .row = -1, .orderChk = "Y", .ddChamgo = dto.ddChamgo})
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the Korean name of a code from hyj or yj (hyj in Hanbang mode). It takes the newest
    ''' row effective today that is not stopped, meaning ys_jungji is blank or after today. It
    ''' returns "" when no row matches.
    ''' </summary>
    Private Function NameSeekForYsCode(ysCode As String) As String
        Dim to_day As String = Date.Now.ToString("yyyyMMdd")
        Dim sSql As String = ""
        Dim table As String = IIf(Hanbang = True, "hyj", "yj")
        Dim result As String = ""

        sSql = $" SELECT jk_kormyung FROM {table}
             WHERE ys_code = '{MySqlHelper.EscapeString(ysCode)}' 
             AND jk_ymd <= '{to_day}' 
             AND ( ys_jungji = '' Or ys_jungji > '{to_day}' )
             ORDER BY jk_ymd DESC "

        Dim DtYJ As DataTable = My_SELECT(DbConnection, sSql, WSREC.DBDir)
        If DtYJ.Rows.Count = 0 Then Return result
        result = DtYJ.Rows(0).Item("jk_kormyung")
        Return result
    End Function

    ''' <summary>
    ''' Inserts one blank row at Row when that row already has a code or a name, which pushes the
    ''' existing content down. An empty row is left as is.
    ''' </summary>
    Private Sub InsertCheck(Row As Integer)
        Dim sheet = Me.PrescriptionSpread.Sheets("진료내역")
        Dim Code1 As String = Trim(sheet.Cells(Row, sheet.Columns("코드").Index).Value)
        Dim MYung1 As String = Trim(sheet.Cells(Row, sheet.Columns("명칭").Index).Value)
        If Trim(Code1) <> "" Or Trim(MYung1) <> "" Then sheet.AddRows(Row, 1)
    End Sub

    ''' <summary>
    ''' Makes the sheet with the given name the active one, using the index from GetSheetIndex.
    ''' </summary>
    Public Sub ActiveSheetName(Sheetname As String)
        Dim SheetIndex As Integer = GetSheetIndex(Sheetname)
        Me.PrescriptionSpread.ActiveSheetIndex = SheetIndex
    End Sub

End Class
