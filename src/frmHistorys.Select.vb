' Routes clicks on the history spreadsheet to image viewing, context menus and the main form,
' using the ddRecord stored in each data row's column 1 Tag. Single clicks branch on the record's
' Gubun and CellGubun: image rows resize or open a viewer, and other rows open a menu. Double
' clicks send one record through HisDataRead, or send a run of related rows to MultiSelectAddRows.
' Menu items that act on a block selection collect the selected visible rows and pass them on with
' a letter code. Repeat buttons write a code and name into the next empty row of the prescription
' spread.
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports pelnodexModCommon
Imports pelnodexModComSpread

Partial Public Class frmHistorys
    Inherits System.Windows.Forms.UserControl

    '//Main 폼을 포인팅 할 변수

#Region "Spr_screenShot 클릭이벤트"
    ''' <summary>
    ''' Shared by the left- and right-click paths of sprHis_CellClick, and ignores header clicks; it
    ''' acts only on rows whose record Gubun is the tablet, screen-shot or capture code.
    ''' </summary>
    Private Sub sprHisScreenShot_ClickEvent(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs)
        With sprHistory.Sheets(0)
            ' A row without a ddRecord in its column 1 Tag yields Nothing here.
            Dim ddR As ddRecord = If(TypeOf .Cells(e.Row, 1).Tag Is ddRecord, .Cells(e.Row, 1).Tag, Nothing)
            Select Case ddR.Gubun
                Case code_tablet_pc, code_screen_shot, code_capture
                    If e.ColumnHeader = False Then
                        Select Case e.Button
                            Case MouseButtons.Left
                                '//태블릿알피시 처리
                                If ddR.CellGubun = "2" AndAlso TypeOf .Cells(e.Row, e.Column).Value Is Image Then
                                    Dim RowHeight As Integer = CInt(.Rows(e.Row).Height)
                                    ' Toggles the row height: a 20-pixel row grows to 80 to show
                                    ' the image, and a row of any other height, such as 80, goes
                                    ' back to 20.
                                    Dim NewHeight As Integer = If(RowHeight = 20, 80, 20)
                                    .Rows(e.Row).Height = NewHeight
                                End If
                            Case MouseButtons.Right
                                '//우측마우스 단일선택
                                SetActiveCell_RClick(sprHistory, e)

                                ' The viewer opens only when at least one image was found for the
                                ' selection.
                                Dim imgList = GetSelectedOriginImages(ddR)
                                If imgList.Count > 0 Then ImageViewerShow(imgList, ddR)
                        End Select
                    End If
            End Select
        End With
    End Sub

    ''' <summary>
    ''' 현재 스프레드에서 선택된 화면캡쳐 이미지 리스트를 반환한다.
    ''' </summary>
    ''' <param name="ddR"></param>
    ''' <returns></returns>
    Private Function GetSelectedOriginImages(ByVal ddR As ddRecord) As IEnumerable(Of Image)
        ' Each selected record is looked up by its Ymd and Dup through a view model loaded by
        ' reflection, and only the first capture returned for each record is kept.
        With sprHistory.Sheets(0)
            Dim imgList As New List(Of Image)
            ' imgController is typed Object, so GetModelsCap and the image member are resolved
            ' late, at run time.
            Dim imgController As Object = DllReflection("pelnodexImage.exe", "CaViewModel")
            Dim tmpPics As Object
            If IsBlockedSpread(sprHistory, 0) = True Then
                '//블럭지정 또는 Row전체 선택인경우 각각의 셀정보를 가져온다.
                For RowNo As Integer = 0 To .RowCount - 1
                    ' With a block selection, each row selected in the active column is read from
                    ' its own Tag, so the ddR passed in is overwritten.
                    If .IsSelected(RowNo, .ActiveColumnIndex) Then
                        ddR = CellX(sprHistory.Sheets(0), RowNo, 1).Tag
                        tmpPics = imgController.GetModelsCap(Ymd:=ddR.Ymd, capAuto:=ddR.Dup, SelectColumnGubun:=1)
                        If tmpPics IsNot Nothing AndAlso tmpPics.Count > 0 Then
                            imgList.Add(tmpPics(0).image)
                        End If
                    End If
                Next
            Else
                ' Without a block selection, a record with CellGubun "1" yields no image;
                ' otherwise the active row's record is used, not the one passed in.
                If ddR.CellGubun <> "1" Then
                    ddR = CellX(sprHistory.Sheets(0), .ActiveRowIndex, 1).Tag
                    tmpPics = imgController.GetModelsCap(Ymd:=ddR.Ymd, capAuto:=ddR.Dup, SelectColumnGubun:=1)
                    If tmpPics IsNot Nothing AndAlso tmpPics.Count > 0 Then
                        imgList.Add(tmpPics(0).image)
                    End If
                End If
            End If
            ' The list can be empty, and the caller checks Count before showing the viewer.
            Return imgList
        End With
    End Function
#End Region

    Private Sub sprHis_CellClick(sender As Object, e As CellClickEventArgs) Handles sprHistory.CellClick
        With sprHistory.Sheets(0)
            ' Leaves an empty sheet before any Tag is read.
            If .RowCount = 0 Then Exit Sub
            Dim ddR As ddRecord = If(TypeOf .Cells(e.Row, 1).Tag Is ddRecord, .Cells(e.Row, 1).Tag, Nothing)
            Dim bScreenBoxDD As Boolean = (ddR.Gubun = code_tablet_pc OrElse ddR.Gubun = code_screen_shot OrElse ddR.Gubun = code_capture)

            If e.ColumnHeader Then Exit Sub
            Select Case e.Button
                Case MouseButtons.Left
                    ' A click on column 0 switches to row selection and a click on any other
                    ' column to extended selection, before the image handling runs.
                    .OperationMode = If(e.Column = 0, OperationMode.RowMode, OperationMode.ExtendedSelect)
                    sprHisScreenShot_ClickEvent(sender, e)
                Case MouseButtons.Right
                    '우측마우스 단일선택
                    SetActiveCell_RClick(sprHistory, e)
                    ' With a block selection, image rows open the viewer for the whole selection,
                    ' and other rows show the multi-row menu at the cursor.
                    If IsBlockedSpread(sprHistory, 0) = True Then
                        '블럭지정 또는 Row전체 선택인경우 각각의 셀이 한번에 변경된다.
                        If bScreenBoxDD = True Then
                            sprHisScreenShot_ClickEvent(sender, e)
                        Else
                            ctmsMulti.Show(Cursor.Position)
                        End If
                    Else
                        ' For a single cell, CellGubun "1" gets ShowContextMenu, image rows get
                        ' the viewer, and all other rows get the color menu.
                        Select Case ddR.CellGubun
                            Case "1"
                                ShowContextMenu(ddR)
                            Case Else
                                If bScreenBoxDD = True Then
                                    sprHisScreenShot_ClickEvent(sender, e)
                                Else
                                    ShowContextMenu_Color(ddR)
                                End If
                        End Select
                    End If
            End Select
        End With
    End Sub

    Private Sub Repeat_Click(ByVal sender As Object, ByVal e As EventArgs) Handles _
        Repeat1.Click, Repeat2.Click, Repeat3.Click, Repeat4.Click, Repeat5.Click, Repeat6.Click
        ' The Tag must hold exactly three comma-separated parts, for example "A,B,C", which
        ' becomes RePeatPoP("A","B","C"); any other count is ignored.
        Dim tmp() As String = Split(Trim(sender.Tag), ",")
        If tmp.Length = 3 Then RePeatPoP(tmp(0), tmp(1), tmp(2))
    End Sub

    Private Sub RePeatPoP(ByVal Repeat As String, ByVal reMyung As String, ByVal ddYmd As String)
        With CType(Public_Main.frmPrescription.PrescriptionSpread, FarPoint.Win.Spread.FpSpread)
            ' Repeating is refused while the PRN sheet is active.
            If .ActiveSheet.SheetName = "PRN" Then
                Msg("PRN상태에서 처방으로 반복할수 없습니다.!!", MessageBoxButtons.OK, 1, "")
                Exit Sub
            End If

            With .Sheets("진료내역")
                ' Writes below the last row holding data; if that is row 4, the new entry goes in
                ' row 5.
                Dim nExistRow As Integer = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
                ' The code cell gets the repeat code and the date joined together, and the active
                ' cell then moves to the 총 column so the next entry starts there.
                .Cells(nExistRow, .Columns("코드").Index).Value = Repeat & ddYmd
                .Cells(nExistRow, .Columns("명칭").Index).Value = reMyung
                .SetActiveCell(nExistRow, .Columns("총").Index)
            End With
            .Focus()
        End With
    End Sub

    Private Sub 주요증상지정_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 주요증상지정.Click
        If Me.Public_Main Is Nothing Then Exit Sub
        ' Expects the record in ctmsColor.Tag, and acts only on records with an empty Code and a
        ' non-empty Myung.
        If TypeOf ctmsColor.Tag Is ddRecord = True Then
            Dim ddR As ddRecord = ctmsColor.Tag
            If ddR.Code = "" AndAlso ddR.Myung <> "" Then
                ' An empty box gets the name alone, so no blank first line appears; otherwise the
                ' name is appended on a new line.
                If Trim(Public_Main.txt_FirstCC.Text) = "" Then
                    Public_Main.txt_FirstCC.Text = ddR.Myung
                Else
                    Public_Main.txt_FirstCC.Text = Public_Main.txt_FirstCC.Text & vbNewLine & ddR.Myung
                End If
            End If
        End If
    End Sub

    Private Sub 현진료실색지정_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 현진료실색지정.Click
    End Sub

    Private Sub 색지정_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 색지정.Click
        If TypeOf Me.ctmsColor.Tag Is ddRecord = True Then
            Dim ddR As ddRecord = Me.ctmsColor.Tag
            If ddR.Code <> "" Then
                Dim tmpColor As Color
                ' The tmpColor passed to ColorSave is the color later applied to the matching
                ' rows.
                Dim clsCPub As New clsComPublic : clsCPub.ColorSave("00", ddR.Code, Hanbang, tmpColor)
                ' Rows are recolored when a color is set and 진료실색지정 is off, or whenever PGNAME
                ' does not end in 진료실.
                If ((tmpColor <> Nothing AndAlso BaseListR.진료실색지정 = False) Or (Microsoft.VisualBasic.Right(PGNAME, 3) <> "진료실")) Then
                    With Me.sprHistory.Sheets(0)
                        For i As Integer = 0 To .RowCount - 1
                            If TypeOf .Cells(i, 1).Tag Is ddRecord = True Then
                                Dim tmp As ddRecord = .Cells(i, 1).Tag
                                If tmp.CellGubun <> "1" AndAlso tmp.Code = ddR.Code Then
                                    ' Colors columns 1 through the last one, leaving column 0 as
                                    ' it is, on every non-"1" row with the same Code.
                                    .Cells(i, 1, i, .ColumnCount - 1).BackColor = tmpColor
                                End If
                            End If
                        Next
                    End With
                End If
            End If
        End If
    End Sub

    Private Sub 전체추가_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 전체추가.Click, _
        묶음추가.Click, 약수가추가.Click, 상병추가.Click, _
        참고사항추가.Click, 증상추가.Click
        Dim Gubun As String = ""
        ' sender is late bound, and the item's Name picks the letter; 전체추가 matches no case and
        ' keeps the empty string.
        Select Case sender.Name
            Case 묶음추가.Name : Gubun = "M"
            Case 약수가추가.Name : Gubun = "B"
            Case 상병추가.Name : Gubun = "C"
            Case 참고사항추가.Name : Gubun = "A"
            Case 증상추가.Name : Gubun = "D"
        End Select
        MultiSelectAdd(Gubun)
    End Sub

    Private Sub sprHis_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprHistory.CellDoubleClick
        '//Spread 더블클릭시 해당셀의 내용을 가져온다.
        If e.ColumnHeader Or e.Row < 0 Then Exit Sub
        Dim spr As FarPoint.Win.Spread.SheetView = sprHistory.ActiveSheet
        ' A double click on a checkbox cell in column 0 does nothing, so ticking the box never
        ' loads a record.
        If e.Column = 0 AndAlso Not spr.Cells(e.Row, 0).CellType Is Nothing _
            AndAlso TypeOf spr.Cells(e.Row, 0).CellType Is FarPoint.Win.Spread.CellType.CheckBoxCellType Then
        Else
            If TypeOf spr.Cells(e.Row, 1).Tag Is ddRecord = True Then
                Dim ddR As ddRecord = spr.Cells(e.Row, 1).Tag
                With ddR
                    ' When 과거력_명칭그대로 is on, a "1" row pulls in its following "2" rows, and a "2"
                    ' row with Gubun B and Gupyeo M pulls in the rows that share its mcSeq; every
                    ' other case reads the single record.
                    If BaseListR.진료실.과거력_명칭그대로 = True Then
                        Select Case .CellGubun
                            Case "1" '상병
                                If Not IsValidRepeat(ddR) Then Exit Sub
                                MultiSelect(e.Row, .CellGubun)
                            Case "2"
                                If .Gubun?.ToUpper() = "B" AndAlso .Gupyeo?.ToUpper() = "M" Then
                                    Dim mcSeq As Integer = .mcSeq
                                    MultiSelect(e.Row, .CellGubun, mcSeq)
                                Else
                                    HisDataRead(ddR)
                                End If
                            Case Else
                                HisDataRead(ddR)
                        End Select
                    Else
                        HisDataRead(ddR)
                    End If
                End With
                ' Cancels the spread's default double-click handling once the record has been
                ' processed.
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Scans downward from sRow and skips rows without a ddRecord. For "1", it collects "2" rows
    ''' until the next "1" row; for example, rows 3("1"), 4("2"), 5("2"), 6("1") give {4,5}. For
    ''' "2", it collects the start row and the rows after it while CellGubun is "2" and mcSeq
    ''' matches, stopping at the first mismatch.
    ''' </summary>
    Private Sub MultiSelect(ByVal sRow As Integer, ByVal CellGubun As String, Optional mcSeq As Integer = 0)
        With sprHistory.Sheets(0)
            Dim list As New List(Of Integer)
            For nRow As Integer = sRow To .RowCount - 1
                If TypeOf .Cells(nRow, 1).Tag Is ddRecord = False Then Continue For
                Dim ddr As ddRecord = DirectCast(.Cells(nRow, 1).Tag, ddRecord)
                Select Case CellGubun
                    Case "1"
                        If nRow = sRow Then Continue For
                        If ddr.CellGubun = "2" Then list.Add(nRow) : Continue For
                        If ddr.CellGubun = "1" Then Exit For
                    Case "2"

                        If ddr.CellGubun = "2" AndAlso ddr.mcSeq = mcSeq Then
                            list.Add(nRow)
                        Else
                            Exit For
                        End If
                End Select
            Next
            MultiSelectAddRows(list, "")
        End With
    End Sub

    Private Function ConvertDdRecordToCallVariableModel(ByVal ddR As ddRecord) As CallVariableModel
        ' Copies the six fields that Read_Mc needs out of the record.
        Dim model As New CallVariableModel
        With model
            .code = ddR.code
            .myung = ddR.myung
            .yongbup = ddR.yongbup
            .yewe = ddR.yewe
            .tag = ddR.tag
            .mcSeq = ddR.mcSeq
        End With
        Return model
    End Function

    Private Function IsValidRepeat(ByVal ddR As ddRecord) As Boolean
        ' A differing Weibgu only asks Yes/No and returns the answer, skipping the same-day check;
        ' with the same Weibgu, a record dated JR.Ymd is refused.
        If ddR.Weibgu <> JR.Weibgu Then
            Return (Msg("반복하려는 과거력의 외래 입원 구분이 서로 다릅니다. 그래도 반복하시겠습니까?", MessageBoxButtons.YesNo, 2, "") = Windows.Forms.DialogResult.Yes)
        Else
            If ddR.Ymd = JR.Ymd Then
                Msg("금일 처방내역은 반복할수 없습니다.!!", MessageBoxButtons.OK, 1, "")
                Return False
            End If
        End If
        Return True
    End Function

    Private Sub HisDataRead(ByVal ddR As ddRecord, Optional ByRef AllCancel As Boolean = False, Optional ByVal dd As Boolean = False, Optional ByRef AllYes As Boolean = False)
        '//Advfrm에 상태Load하기
        If Not Public_Main Is Nothing Then
            With sprHistory.ActiveSheet
                ' On 병동등록, the nurse reader gets the record first, and a True result ends the
                ' method.
                If Me.PGNAME = "병동등록" Then
                    If CType(Public_Main, IPublicMainBy).Read_HistoryToNurse(ddR) = True Then Exit Sub
                End If

                If ddR.CellGubun = "1" Then
                    If IsValidRepeat(ddR) Then
                        ' SkTabSelected is True only when the history combo shows 상병.
                        ddR.SkTabSelected = IIf(cmbHistory.Text = "상병", True, False)
                        Public_Main.Read_History(ddR, AllCancel, dd)
                    End If
                Else
                    ' While chkHanbang is checked, only records with Gubun "C" get through.
                    If Not (chkHanbang.Checked And ddR.Gubun <> "C") Then
                        If ddR.Gubun = "B" AndAlso UCase(ddR.Gupyeo) = "M" Then
                            ' A B/M record goes to Read_Mc unless its ObjectData is a
                            ' DuplicateHelper that reports its Code as duplicated.
                            If Not (TypeOf ddR.ObjectData Is DuplicateHelper) OrElse Not DirectCast(ddR.ObjectData, DuplicateHelper).IsDuplicated(ddR.Code) Then
                                Dim CallModel As CallVariableModel = ConvertDdRecordToCallVariableModel(ddR)
                                Me.IPublicMain.Read_Mc(CallModel)
                            End If
                        Else
                            ddR.junyongMyung = GetJunyongMyung(Hanbang, ddR)
                            Public_Main.Read_History(ddR, AllCancel, dd, AllYes)
                        End If
                    End If
                End If
            End With
        End If
    End Sub

    Private Sub MultiSelectAdd(Optional ByVal Gubun As String = "")
        ' Does nothing without a block selection; it takes rows that are selected in the active
        ' column, visible and carry a ddRecord, so hidden rows are never added.
        If IsBlockedSpread(sprHistory, 0) Then
            With sprHistory.Sheets(0)
                Dim list As New List(Of Integer)
                For nRow As Integer = 0 To .RowCount - 1
                    If Not (.IsSelected(nRow, .ActiveColumnIndex) AndAlso .Rows(nRow).Visible AndAlso TypeOf .Cells(nRow, 1).Tag Is ddRecord = True) Then Continue For
                    list.Add(nRow)
                Next
                MultiSelectAddRows(list, Gubun)
            End With
        End If
    End Sub
End Class
