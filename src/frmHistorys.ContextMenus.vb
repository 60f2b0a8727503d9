' Handles the history form's selection and menu actions. Selected history rows are turned into
' ddRecords and fed one by one to HisDataRead, which writes them into the prescription sheet, and
' consecutive rows of one mcSeq group are regrouped there. Thumbnails are loaded lazily, only for
' capture, screenshot and tablet rows in the visible viewport. The repeat and colour context menus
' are prepared from the clicked record. Their Tag values carry the record or the lookup data to
' the menu item handlers.
Imports ComPublic.CapRepository
Imports cspCalculateStructure.clsCalculateStructure
Imports cspModCommon.modCommon
Imports ComPublic.modCommonSQL
Imports ComPublic.modPublic
Imports ComPublic.modSpreadSort
Imports ConvenientLib.Common.Extensions
Imports cspModCommon
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Runtime.InteropServices

Partial Public Class frmHistorys
    Inherits UserControl

    ''' <summary>
    ''' The ddRecord is read from the Tag of column 1. Every record read is tagged "BLOCKED" before
    ''' filtering. Rows with CellGubun "1" are always skipped. An empty gubun takes every other row.
    ''' Otherwise a row is taken when its Gubun matches, or, for "M", when its Gupyeo is "M": gubun
    ''' "M" with Gubun "B" and Gupyeo "M" is included.
    ''' </summary>
    Private Function GetMultiDdRecordList(rows As List(Of Integer), gubun As String) As List(Of ddRecord)
        Dim resultList As New List(Of ddRecord)
        With sprHistory.Sheets(0)
            For Each row In rows
                Dim ddR = CType(.Cells(row, 1).Tag, ddRecord)
                ddR.Tag = "BLOCKED"
                If ddR.CellGubun <> "1" AndAlso
                    (gubun = "" _
                    Or (ddR.Gubun = gubun) _
                    Or (gubun = "M" And gubun = ddR.Gupyeo)) Then
                    resultList.Add(ddR)
                End If
            Next
        End With
        Return resultList
    End Function
    Private Sub MultiSelectAddRows(Rows As List(Of Integer), Optional Gubun As String = "")
        If Public_Main Is Nothing Then Exit Sub
        If Rows.Count = 0 Then Exit Sub
        Dim preMcSeq As Integer = 0
        Dim ddRecordList As List(Of ddRecord) = GetMultiDdRecordList(Rows, Gubun)
        Dim pts As frmPrescriptions = Public_Main.frmPrescription
        ' 중복체크창: the chosen codes already on today's order sheet are listed once; each line then asks the helper.
        Dim dupHelper As DuplicateHelper = Nothing
        If WSREC.cs20_2_중복체크 Then
            dupHelper = New DuplicateHelper(pts.PrescriptionSpread, ddRecordList.Select(Function(x) x.Code), JR.Ymd)
            dupHelper.ShowChecking()
        End If
        Dim ptExecuted = False
        For Each ddR In ddRecordList
            Dim eMsg As Boolean
            ddR.ObjectData = dupHelper
            HisDataRead(ddR, eMsg, True, ptExecuted)
            ' The first record that reports a message stops the whole batch, and the records after
            ' it are not added.
            If eMsg Then Exit Sub
            ' (preMcSeq > 0) And mcSeq is a bitwise And of True (-1) with the integer, so it is
            ' true when the previous mcSeq is positive and the current one is nonzero.
            If ((preMcSeq > 0) And ddR.mcSeq) Then
                If preMcSeq = ddR.mcSeq Then
                    Dim sheet As SheetView = pts.PrescriptionSpread.Sheets("진료내역")
                    With sheet
                        Dim LastRow As Integer = .GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                        Dim PreRow As Integer = 0
                        ' The sheet's last non-empty row is only regrouped when it holds this
                        ' record's code, compared without regard to case. This checks that
                        ' HisDataRead actually appended the line.
                        If UCase(Trim(.Cells(LastRow, .Columns("코드").Index).Value)) = UCase(ddR.Code) Then
                            If LastRow > 0 Then
                                PreRow = LastRow - 1
                                Dim preMcSeq_str = Trim(.Cells(PreRow, .Columns("mcSeq").Index).Value)
                                ' The row just added takes the mcSeq shown on the row above and is
                                ' put into that row's group. For example, two records with mcSeq 5
                                ' end up in one group.
                                .Cells(LastRow, .Columns("mcSeq").Index).Value = preMcSeq_str
                                modPublic.spreadGroupSetting(SETUPGROUPTREE, sheet, LastRow, 0, "",
                                                          preMcSeq_str, "", False)
                            End If
                        End If
                    End With
                End If
            End If
            ' This is updated for every record, including ones that were not regrouped, so only
            ' adjacent records of equal mcSeq are grouped.
            preMcSeq = ddR.mcSeq
        Next
    End Sub
    Private Function HyulHMyungSetting(ByVal hyCode As String) As String
        ' A blank code gives ""; otherwise the result is the name and the code separated by "
        ' |     ".
        If Trim(hyCode) = "" Then
            HyulHMyungSetting = ""
        Else
            Dim HyNm = modDataSeek.hyulNameSeek(hyCode)
            HyulHMyungSetting = HyNm & "     |     " & hyCode
        End If
    End Function
    Private Sub btnStrip_Click(sender As Object, e As EventArgs) Handles btnStrip6.Click, btnStrip5.Click, btnStrip4.Click, btnStrip3.Click, btnStrip2.Click, btnStrip1.Click, btnStrip0.Click
        ' Each strip button's Tag holds the combo index it selects.
        cmbHistory.SelectedIndex = Val(CType(sender, DevComponents.DotNetBar.ButtonX).Tag)
    End Sub
    Private Sub btnStripCheck(Idx As Integer)
        Dim BtnArray As DevComponents.DotNetBar.ButtonX() = {btnStrip0, btnStrip1, btnStrip2, btnStrip3, btnStrip4, btnStrip5, btnStrip6}
        For i As Integer = 0 To UBound(BtnArray)
            ' Exactly the button whose Tag equals Idx is checked, so the strip behaves like radio
            ' buttons.
            BtnArray(i).Checked = IIf(Idx = Val(BtnArray(i).Tag), True, False)
        Next
    End Sub
    Private Sub ImagesDisplay()
        Dim top As Integer = sprHistory.GetViewportTopRow(0)
        Dim bottom As Integer = sprHistory.GetViewportBottomRow(0)
        Dim imgCellType As New ImageCellType With {.Style = RenderStyle.Stretch}
        ' bottom is clamped to the last row, because the viewport may extend past the data.
        bottom = If(bottom >= sprHistory.ActiveSheet.RowCount, sprHistory.ActiveSheet.RowCount - 1, bottom)
        With sprHistory.ActiveSheet
            If .RowCount = 0 Then Exit Sub
            sprHistory.SuspendLayout()
            For i As Integer = top To bottom
                If Not .Rows(i).Visible Then Continue For
                If Not TypeOf .Cells(i, 1).Tag Is ddRecord Then Continue For
                Dim ddR = CType(.Cells(i, 1).Tag, ddRecord)
                If ddR.CellGubun <> "2" Then Continue For
                ' Rows that already hold an image are skipped, so scrolling back does not reload
                ' them.
                If TypeOf .Cells(i, .Columns("명칭").Index).Value Is Image Then Continue For
                Select Case ddR.Gubun
                    Case code_capture
                        ' Capture images come from the cap table of the record's year, keyed by
                        ' Dup, and are decompressed and resized to fit 200×200.
                        Dim capModel = CapData.GetModel($"cap{Strings.Left(ddR.Ymd, 4)}", "cap_image", $"AND cap_auto = {ddR.Dup}")
                        If capModel.image Is Nothing Then Continue For
                        .Cells(i, .Columns("명칭").Index).CellType = imgCellType
                        Dim img1 As Image = ConvenientLib.Utils.ImageUtils.Resize(modCommon.DecompressByte_FromByte(capModel.image).ToBitmap, 200, 200, True, True)

                        .Cells(i, .Columns("명칭").Index).Value = img1
                    Case code_screen_shot
                        ' Screenshots are read through a view model loaded by reflection from
                        ' cspImage.exe, and only the first returned image is shown.
                        Dim cvm = modCommon.DllReflection("cspImage.exe", "CaViewModel")
                        Dim cvm_capList = cvm.GetModelsCap(Ymd:=ddR.Ymd, capAuto:=ddR.Dup, SelectColumnGubun:=1)
                        If cvm_capList Is Nothing OrElse cvm_capList.Count <= 0 Then Continue For
                        .Cells(i, .Columns("명칭").Index).CellType = imgCellType
                        Dim img1 As Image = ConvenientLib.Utils.ImageUtils.Resize(cvm_capList(0).image, 200, 200, True, True)
                        .Cells(i, .Columns("명칭").Index).Value = img1
                    Case code_tablet_pc
                        ' Tablet rows look up the image by the tablet record id held in Dup.
                        Dim tb = TabletImageData.GetModel("*", $"AND ti_tpauto = {ddR.Dup}")
                        If tb Is Nothing Then Continue For
                        .Cells(i, .Columns("명칭").Index).CellType = imgCellType
                        .Cells(i, .Columns("명칭").Index).Value = modCommon.ImgLoad(modCommon.DecompressByte_FromByte(tb.Image))
                End Select
            Next
            ' Continue For never leaves the With block, so layout is always resumed once RowCount
            ' is not zero.
            sprHistory.ResumeLayout()
        End With
    End Sub
    Private Function GetTupleOf의약품정보조회(ysCode As String) _
            As Tuple(Of String, String, String)
        Dim resultTuple As Tuple(Of String, String, String) = Nothing
        ' The subquery takes the latest jk_ycode dated on or before JR.Ymd.
        Dim strQuery As String = $"
SELECT ys_hmcode, ys_yakgu, 
  (SELECT jk_ycode 
    FROM jk 
    WHERE jk_code = ys_code AND jk_ymd <= '{MySql.Data.MySqlClient.MySqlHelper.EscapeString(JR.Ymd & "")}' 
    ORDER BY jk_ymd DESC LIMIT 1) ycode 
FROM ys 
WHERE ys_code = '{MySql.Data.MySqlClient.MySqlHelper.EscapeString(ysCode & "")}' "
        Dim ysTbl = My_SELECT(DbConnection, strQuery, WSREC.DBDir)
        If ysTbl.Rows.Count > 0 Then
            With ysTbl.Rows(0)
                Dim yCode = Trim(.Item("ycode") & "")
                Dim hmCode = Strings.Left(.Item("ys_hmcode") & "", 2)
                Dim yakgu = Trim(.Item("ys_yakgu") & "")
                ' yakgu is compared as a string, so "3", "4" or "30" pass but "10" fails. The
                ' tuple is returned only for codes with a ycode and an hmcode of "03" or "04";
                ' otherwise the result is Nothing.
                If Trim(yCode) <> "" And
                   (Trim(hmCode) = "03" Or Trim(hmCode) = "04") _
                       And Trim(yakgu) >= "3" Then
                    resultTuple = Tuple.Create(yCode, hmCode, yakgu)
                End If
            End With
        End If
        ysTbl.Dispose()
        Return resultTuple
    End Function
    Private Sub ShowContextMenu_Color(ByVal ddR As ddRecord)
        Dim doShowCtms As Boolean = False
        의약품정보조회.Visible = False
        ' Only "D" rows, and "B" rows whose Gupyeo is not "M", open the menu; other records show
        ' nothing.
        If ddR.Gubun = "D" Then
            주요증상지정.Visible = True
            현진료실색지정.Visible = False
            색지정.Visible = False
            doShowCtms = True
        ElseIf ddR.Gubun = "B" And UCase(ddR.Gupyeo) <> "M" Then
            주요증상지정.Visible = False
            현진료실색지정.Visible = False
            색지정.Visible = True
            doShowCtms = True
            ' The drug information item is offered only outside hanbang mode. It appears only when
            ' the lookup succeeds, with the tuple kept in its Tag.
            If Not Hanbang Then
                Dim YsTuple = GetTupleOf의약품정보조회(ddR.Code)
                If YsTuple IsNot Nothing Then
                    의약품정보조회.Tag = YsTuple
                    의약품정보조회.Visible = True
                End If
            End If
        End If
        If PGNAME = "병동등록" Then
            주요증상지정.Visible = False
            현진료실색지정.Visible = False
        End If
        If doShowCtms Then
            ' The menu's Tag keeps the clicked record for the item handlers.
            ctmsColor.Tag = ddR
            ctmsColor.Show(Cursor.Position)
        End If
    End Sub
    Private Sub ShowContextMenu(ByVal ddR As ddRecord)
        If Hanbang Then
            Repeat1.Text = "(★1) 투약 반복"
            ' Each Tag has the form "*n,label," followed by the record's Ymd and Jinchal run
            ' together. Hanbang mode offers four choices and hides items 5 and 6.
            Repeat1.Tag = "*1,투약 반복," + ddR.Ymd + ddR.Jinchal
            Repeat2.Text = "(★2) 시술 반복"
            Repeat2.Tag = "*2,시술 반복," + ddR.Ymd + ddR.Jinchal
            Repeat3.Text = "(★3) 투약+시술 반복"
            Repeat3.Tag = "*3,투약+시술 반복," + ddR.Ymd + ddR.Jinchal
            Repeat4.Text = "(★4) 전체 반복"
            Repeat4.Tag = "*4,전체 반복," + ddR.Ymd + ddR.Jinchal
            Repeat5.Visible = False
            Repeat6.Visible = False
        Else
            Repeat1.Text = "(★1) 내복 반복"
            Repeat1.Tag = "*1,내복 반복," + ddR.Ymd + ddR.Jinchal
            Repeat2.Text = "(★2) 주사 반복"
            Repeat2.Tag = "*2,주사 반복," + ddR.Ymd + ddR.Jinchal
            Repeat3.Text = "(★3) 내복+주사 반복"
            Repeat3.Tag = "*3,내복+주사 반복," + ddR.Ymd + ddR.Jinchal
            Repeat4.Text = "(★4) PT 반복"
            Repeat4.Tag = "*4,PT 반복," + ddR.Ymd + ddR.Jinchal
            Repeat5.Text = "(★5) 주사+PT 반복"
            Repeat5.Tag = "*5,주사+PT 반복," + ddR.Ymd + ddR.Jinchal
            Repeat6.Text = "(★6) 전체 반복"
            Repeat6.Tag = "*6,전체 반복," + ddR.Ymd + ddR.Jinchal
            Repeat5.Visible = True
            Repeat6.Visible = True
        End If
        ctmsRepeat.Show(Cursor.Position)
    End Sub
    Private Sub cmbHisYmd_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbHisYmd.KeyDown
        If e.KeyCode = Keys.Enter Then
            If JR.Chart = "" Then
                Msg("차트번호를 확인하세요.!!!", MessageBoxButtons.OK, 1, "")
                If Public_Main Is Nothing Then Exit Sub
                Public_Main.txt_Chart.Focus()
            Else
                ' A typed yyyy-mm-dd value becomes yyyymmdd. An empty combo falls back to dtYmd.
                Dim ymd = If(cmbHisYmd.Text <> "", Replace(cmbHisYmd.Text, "-", ""), dtYmd)
                ' The search keeps the loaded data and the form contents, and marks the date as
                ' chosen from the history combo.
                Dim arg = New ComPublicMSearchArgs With {.Ymd = ymd, .ReLoad = False, .HisYmdSelected = True, .FormClear = False, .DdText = DdText}
                mSearch(arg)
            End If
        End If
    End Sub

End Class
