' Drives the diagnosis spread's combo cells, bulk edits and row handling. Row-level combos for
' subject (과), special symbol (특정기호), injury cause (상) and result (결) are rebuilt from database
' queries or fixed lists. The 과목/결과/상해외인 menu items reuse the same lists through SetComboValue to
' fill one column across the selected rows. Codes are normalised by ConvertToOnlyCode, and FindRow
' and MoveSk use that form to locate and move rows through the up/down buttons. Sheet 1 holds test
' results: blood pressure can be sent to the reference notes, and kc columns are recoloured as
' values change.
Imports ComPublic.CsText
Imports ComPublic.MyConst
Imports cspAI.clsCodeCheck
Imports cspCalculateStructure.clsCalculateStructure
Imports cspCalculateStructure.clsCommon
Imports cspCalculateStructure.clsSk
Imports cspControls
Imports cspDrawPrint
Imports cspModCommon
Imports cspModCommon.clsCommon
Imports cspModCommon.clsSpread
Imports cspModCommon.CsText
Imports cspModCommon.LogData
Imports cspModCommon.clsSk
Imports cspModCommon.clsDialog
Imports cspModComSpread
Imports cspModComRecord
Imports cspModels
Imports cspModels.Models
Imports cspVarSetup
Imports cspVarSetup.Modules
Imports cspVarSetup.Modules.CommonVariables
Imports GrapeCity.Win
Imports System.Text.RegularExpressions
Imports cspModCommon.KcData
Imports DevExpress.XtraEditors

Partial Public Class frmSkCodes
    Inherits UserControl


    ''' <summary>
    ''' Outside batch-order mode, leaving a row is passed to the prescription form with the shared
    ''' JR record. In batch mode it does nothing.
    ''' </summary>
    Private Sub LeaveRow()
        If Not IsBatchOrder Then
            Public_Main.frmPrescription.LeaveRow(Public_Main.JR)
        End If
    End Sub


    Private Function GetKwamokList() As List(Of String)
        ' Codes are compared as strings, so only codes between "1600" and "1700" exclusive are
        ' returned. Mid(code, 3, 2) keeps the third and fourth characters: "1610" is shown as "10
        ' name".
        Dim database = KtData.GetList("kt_code, kt_myung", "AND  kt_code > '1600' AND kt_code < '1700' ORDER BY kt_code", False)
        Dim list = database.Select(Function(x) $"{Mid(x.code, 3, 2)}   {x.myung}").ToList()
        ' A single-space entry is put first so the user can choose a blank subject.
        If Not list.Contains(" ") Then
            list.Insert(0, " ")
        End If
        Return list
    End Function

    ''' <summary>
    ''' 과목 스프레드 콤보박스 기능추가
    ''' </summary>
    Public Sub SkKwamokComboSet(ByVal Row As Integer)
        Dim gcList = GetKwamokList()
        If gcList.Count > 0 Then
            Dim SkKwamokColumnArray As New GcComboCellController(250, 700, 0, 0)
            SkKwamokColumnArray.ColumnAdd("", 250)
            gcList.ForEach(Sub(x) SkKwamokColumnArray.ColumnInsert(0, x))
            SkSpread.Sheets(0).CellX(Row, "과").CellType = SkKwamokColumnArray.gcComboCellType
        End If
    End Sub


    Private Sub skSpecialComboSet(ByVal Row As Integer, ByVal skCode As String)
        ' Sets the general special-symbol list only when the code is blank or VcodeInSkComboSet
        ' found no code-specific list; a match there has already set the cell.
        If Trim(skCode) = "" OrElse Not VcodeInSkComboSet(Row, skCode) Then
            Dim specialList As New List(Of String)
            specialList.Add(" ")
            Dim GetColumnIndex As Func(Of String, Integer) = Function(ColHeaderTag) SkSpread.Sheets(0).Columns(ColHeaderTag).Index

            ' Selects br codes starting with "06" that are in use, that are not group headers
            ' (middle digits "00") and that do not have br_etc3 = "1". Display drops the prefix:
            ' "0612" becomes "12   name".
            Dim SQL As String = " SELECT br_code, br_myung FROM br "
            SQL += " WHERE LEFT(br_code,2) = '06' " & vbCrLf &
                           "             AND br_notused <> '1' "
            SQL += " AND MID(br_code, 3, 2) <> '00' "
            SQL += " AND br_etc3 <> '1' "
            SQL += " ORDER BY br_code ASC "

            Dim RsSc As DataTable = My_SELECT(DbConnection, SQL, WSREC.DBDir)

            If RsSc.Rows.Count > 0 Then
                Dim comboCellTypeArray As GcComboCellController

                Dim totalRowCount As Integer = RsSc.Rows.Count
                comboCellTypeArray = New GcComboCellController(800, 700, 0, 0)
                comboCellTypeArray.ColumnAdd("", 800)
                Dim sheet = SkSpread.Sheets(0)

                For Each dr As DataRow In RsSc.Rows
                    specialList.Add(Mid(Trim(dr("br_code") & ""), 3) & "   " & Trim(dr("br_myung") & ""))
                Next

                specialList.ForEach(Sub(x) comboCellTypeArray.ColumnInsert(0, x))

                ' When the query returns no rows, the cell keeps its previous cell type.
                sheet.Cells(Row, GetColumnIndex("특정기호")).CellType = comboCellTypeArray.gcComboCellType

                sheet = Nothing
            End If
            RsSc = Nothing
        End If
    End Sub

    Private Function VcodeInSkComboSet(ByVal Row As Long, ByVal skCode As String) As Boolean

        Dim RsSc As DataTable
        Dim SQL As String
        Dim specialList As New List(Of String)
        specialList.Add("")
        Dim GetColumnIndex As Func(Of String, Integer) = Function(ColHeaderTag) SkSpread.Sheets(0).Columns(ColHeaderTag).Index

        ' Tries the dotted-free code and then ever-shorter prefixes, down to three characters.
        ' "A01.23" queries "A0123", "A012", then "A01", and stops at the first prefix that has
        ' gubun-0 rows.
        Dim trimedSkCode = Replace(skCode, ".", "")
        While Len(trimedSkCode) >= 3

            SQL = " SELECT vis_vcode, vis_vmyung FROM vcodeinsk "
            SQL += " WHERE vis_skcode = '" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Replace(trimedSkCode, ".", "")) & "' "
            SQL += " AND vis_gubun = '0' "
            SQL += " ORDER BY vis_vcode ASC "

            RsSc = My_SELECT(DbConnection, SQL, WSREC.DBDir)
            ' A non-zero row count converts to True and ends the search with RsSc still holding
            ' the rows.
            If RsSc.Rows.Count Then
                Exit While
            End If

            RsSc = Nothing

            trimedSkCode = Microsoft.VisualBasic.Left(trimedSkCode, Len(trimedSkCode) - 1)
        End While
        ' Only a failed search shortens the code below three characters, so this means no prefix
        ' matched and the caller falls back to the general list.
        If Len(trimedSkCode) < 3 Then
            Return False
        End If

        With SkSpread.Sheets(0)
            Dim comboCellTypeArray As New GcComboCellController(800, 700, 0, 0)
            comboCellTypeArray.ColumnAdd("", 800)
            For Each dr As DataRow In RsSc.Rows
                specialList.Add(Trim(dr("vis_vcode") & "") & "   " & Trim(dr("vis_vmyung") & ""))
            Next

            specialList.ForEach(Sub(x) comboCellTypeArray.ColumnInsert(0, x))
            .Cells(Row, GetColumnIndex("특정기호")).CellType = comboCellTypeArray.gcComboCellType
        End With
        RsSc = Nothing
        Return True
    End Function


    Public Sub skSanghaeComboSet(ByVal Row As Integer, ByVal Col As Integer)
        Dim cellTypeArray = New GcComboCellController(300, 700, 0, 0)
        cellTypeArray.ColumnAdd("", 300)

        ' The injury-cause choices depend on the current record's weibgu and yuhyung.
        GetSanghaeList(CurrentJrRecord.Weibgu, CurrentJrRecord.Yuhyung).ForEach(Sub(x) cellTypeArray.ColumnInsert(0, x))

        SkSpread.Sheets(0).Cells(Row, Col).CellType = cellTypeArray.gcComboCellType
    End Sub

    Public Sub skKyulkwaComboSet(ByVal Row As Integer)
        Dim cellTypeArray = New GcComboCellController(120, 600, 0, 0)
        ' The result list depends on the shared JR record's yuhyung.
        cellTypeArray.ColumnAdd("결", 120)

        Array.ForEach(GetResultArray, Sub(x) cellTypeArray.ColumnInsert(0, x))

        With SkSpread.Sheets(0)
            Dim kyeolCol As Integer = .Columns("결").Index
            .Cells(Row, kyeolCol).CellType = cellTypeArray.gcComboCellType
        End With
    End Sub

    Private Function GetResultArray() As String()
        Dim jr As jrRecord = Public_Main.JR
        Dim gc() As String
        ' Type "08" uses its own meanings for the same digits: "2" is 사망 here but 이송 otherwise.
        ' SetComboValue reads only the text before the first space, so the differing spacing has
        ' no effect.
        If jr.Yuhyung = "08" Then
            gc = {" ", "1   치유", "2   사망", "3   전원", "5   계속", "6   요양중사망"}
        Else
            gc = {" ", "1    계속", "2    이송", "3    회송", "4    사망", "9    퇴원(종결)"}
        End If
        Return gc
    End Function


    Private Sub sprCBSk_TextTipFetch(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.TextTipFetchEventArgs) Handles SkSpread.TextTipFetch
        With SkSpread
            ' Tooltips appear only on sheet 0's 명칭 and 특정기호 data cells, never on column headers.
            If (.ActiveSheetIndex = 0 AndAlso (e.Column = .Sheets(0).Columns("명칭").Index Or e.Column = .Sheets(0).Columns("특정기호").Index)) And Not e.ColumnHeader Then
                e.ShowTip = True
            Else
                e.ShowTip = False
            End If
        End With
    End Sub

    Private Sub HangulSet()
        With SkSpread.Sheets(0)
            ' Korean input is enabled only on the 명칭 column and only when Setup84 is not "Y";
            ' every other cell gets alphabetic input.
            If Not WSREC.Setup84 = "Y" AndAlso .ActiveColumnIndex = .Columns("명칭").Index Then
                SkSpread.ImeMode = ImeMode.Hangul
                HanOn(SkSpread)
            Else
                SkSpread.ImeMode = ImeMode.Alpha
                HanOff(SkSpread)
            End If
        End With
    End Sub

    Private Sub sprCBSk_ComboDropDown(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles SkSpread.ComboDropDown
        HangulSet()
    End Sub

    Private Sub sprCBSk_EnterCell(sender As Object, e As FarPoint.Win.Spread.EnterCellEventArgs) Handles SkSpread.EnterCell
        HangulSet()
    End Sub

    Private Sub sprCBSk_EditModeOn(sender As Object, e As EventArgs) Handles SkSpread.EditModeOn
        ' Unlike the drop-down and enter-cell handlers, this one switches input mode only on sheet
        ' 0.
        If SkSpread.ActiveSheetIndex = 0 Then
            HangulSet()
        End If
    End Sub

    Private Sub sprCBSk_DragDropBlock(sender As Object, e As FarPoint.Win.Spread.DragDropBlockEventArgs) Handles SkSpread.DragDropBlock
        ' The built-in block drag is always cancelled; only the 상병내역 sheet gets the custom
        ' SpreadDragDrop handling.
        e.Cancel = True
        If SkSpread.ActiveSheet.SheetName = "상병내역" Then

            SpreadDragDrop(SkSpread.Sheets(0), e)
        End If
    End Sub

    Private Sub 위로이동_Click(sender As Object, e As EventArgs) Handles 위로이동.Click, 아래로이동.Click
        Dim sheet = SkSpread.Sheets("상병내역")
        ' Both buttons share this handler, and the direction comes from comparing the sender's
        ' name with the up button's name.
        Dim up As Boolean = sender.Name = 위로이동.Name
        SpreadRow_UPandDown(sheet, up)
    End Sub


    Private Sub SetComboValue(kind As String, dataList As List(Of String))
        With SkSpread.ActiveSheet
            Dim myDialogTitle As String = Nothing
            ' The column name is the first character of the kind: 과목→과, 결과→결, 상해외인→상, matching the
            ' combo columns.
            Dim fieldName = Microsoft.VisualBasic.Left(kind, 1)
            Select Case kind
                Case "과목"
                    myDialogTitle = "과목을 선택하세요."
                Case "결과"
                    myDialogTitle = "결과을 선택하세요."
                Case "상해외인"
                    myDialogTitle = "상해외인을 선택하세요."
            End Select
            Dim answer = myDialog.ShowList(myDialogTitle, dataList, New Size(500, 500))
            ' A cancelled dialog returns Nothing. An empty string also compares equal to Nothing
            ' here, so it ends the edit too.
            If answer = Nothing Then Return
            ' The code is the text before the first space: "2    이송" gives "2". The blank entry "
            ' " gives "", which clears the field.
            Dim answerCode = Trim(Split(answer, " ")(0))
            For Each row In GetSelectionRowList(SkSpread.ActiveSheet)
                ' Rows without a diagnosis code are left unchanged.
                If .CellX(row, "코드").Value <> "" Then
                    .CellX(row, fieldName).Value = answerCode
                End If
            Next
        End With
    End Sub

    Private Sub 과목수정_Click(sender As Object, e As EventArgs) Handles 과목수정.Click
        Dim dataList = GetKwamokList()
        SetComboValue("과목", dataList)
    End Sub

    Private Sub 결과수정_Click(sender As Object, e As EventArgs) Handles 결과수정.Click
        Dim dataList = GetResultArray.ToList
        SetComboValue("결과", dataList)
    End Sub

    Private Sub 상해외인수정_Click(sender As Object, e As EventArgs) Handles 상해외인수정.Click
        Dim dataList = GetSanghaeList(CurrentJrRecord.Weibgu, CurrentJrRecord.Yuhyung)
        SetComboValue("상해외인", dataList)
    End Sub


    Friend Function GetDictOfSanghaeOfOther() As Dictionary(Of String, String)
        With SkSpread.Sheets("상병내역")
            Dim dic As New Dictionary(Of String, String)
            ' Keys are the first character of each coded row's 상 value. Only the first occurrence
            ' is kept, codes without text from GetSanghaeText are skipped, and values look like "1
            ' text".
            For Row As Integer = 0 To .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data)
                If Trim(.CellX(Row, "코드").Value) <> "" Then
                    Dim sang = Trim(Microsoft.VisualBasic.Left(.CellX(Row, "상").Value, 1))
                    If Not sang = "" Then
                        Dim sanghae = GetSanghaeText(sang)
                        If Not sanghae = "" Then
                            If Not dic.ContainsKey(sang) Then
                                dic.Add(sang, $"{sang} {sanghae}")
                            End If
                        End If
                    End If
                End If
            Next
            Return dic
        End With
    End Function


    Private Function ConvertToOnlyCode(skCode As String) As String
        If skCode = "" Then
            Return Nothing
        Else
            ' Removes every character other than ASCII letters and digits and uppercases the rest:
            ' "a01.2" becomes "A012". An empty or Nothing input returns Nothing.
            Return Regex.Replace(skCode, "[^a-zA-Z0-9]", "").ToUpper()
        End If
    End Function

    Private Function GetSkcode(row As Integer) As String
        With SkSpread.Sheets(0)
            ' A blank code cell returns "", whereas the overload taking skGubun returns Nothing
            ' when the record's code is blank.
            Dim skCode As String = Trim(.Cells(row, .Columns("코드").Index).Value)
            If skCode <> "" Then
                Return ConvertToOnlyCode(skCode)
            End If
        End With
        Return ""
    End Function

    Public Function GetSkcode(skGubun As String) As String
        Dim js = GetJsRecord(skGubun)
        If js.skCode <> "" Then
            Return ConvertToOnlyCode(js.skCode)
        Else
            Return Nothing
        End If
    End Function
    Public Function GetJsRecord(index As Integer) As jsRecord
        Dim jsArr As jsRecord() = Nothing
        ' skSpreadToType fills the array from the spread; GetJsRecords below drops its first
        ' element and keeps the rest.
        skSpreadToType(jsArr)
        Return [get](jsArr, index)
    End Function

    Public Function GetJsRecords() As List(Of jsRecord)
        Dim jsArr As jsRecord() = Nothing
        skSpreadToType(jsArr)
        Return jsArr.Skip(1).ToList()
    End Function


    Public Function FindRow(ByVal skCode As String) As Integer
        With SkSpread.Sheets(0)
            For Row As Integer = 0 To .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data)
                ' Both sides are normalised, so "a01.2" finds a row holding "A012". -1 means no
                ' row matched.
                skCode = ConvertToOnlyCode(skCode)
                Dim spreadSkCode = ConvertToOnlyCode(.CellX(Row, "코드").Value)
                If skCode = spreadSkCode Then
                    Return Row
                End If
            Next
            Return -1
        End With
    End Function

    Public Function MoveSk(ByVal skCode As String, toRow As Integer) As Boolean
        With SkSpread.Sheets(0)
            Dim frRow As Integer = FindRow(skCode)
            If frRow = -1 Then
                Return False
            ElseIf frRow = toRow Then
                Return True
            Else
                ' The source row is made active, and then the up or down button is clicked once
                ' per step. From row 5 to row 2, rowDiff is -3, giving three up clicks.
                .SetActiveCell(frRow, 0)
                Dim rowDiff = toRow - frRow
                While rowDiff <> 0
                    If rowDiff < 0 Then
                        rowDiff += 1
                        위로이동.PerformClick()
                    Else
                        rowDiff -= 1
                        아래로이동.PerformClick()
                    End If
                End While
                Return True
            End If
        End With
    End Function

    Friend Function CheckDuplicate(jsArr As jsRecord()) As Boolean
        Dim pgName = Public_Main.PGNAME
        ' The pairwise check runs only in these six programs; everywhere else the result is always
        ' True.
        If Not (pgName = "진료실" _
         OrElse pgName = "한방진료실" _
         OrElse pgName = "수납등록" _
         OrElse pgName = "한방수납등록" _
         OrElse pgName = "처방등록" _
         OrElse pgName = "한방처방등록") Then
            Return True
        End If

        Dim jsList = jsArr.ToList().FindAll(Function(x) x.skCode <> "")
        RemoveDuplicatedCodes()

        ' Each unordered pair of non-blank codes is tested once for gubun "2" and "4". Pairs with
        ' the same code, ignoring case, are skipped. The first hit returns False: 3 codes give 3
        ' pairs and at most 6 skDuplicateSeek calls.
        For i = 0 To jsList.Count - 1
            Dim js1 = jsList(i)
            For k = i + 1 To jsList.Count - 1
                Dim js2 = jsList(k)
                For Each skGubun In {"2", "4"}
                    If js1.skCode?.ToUpper() <> js2.skCode?.ToUpper() Then
                        If skDuplicateSeek(js1.skCode, js2.skCode, skGubun) Then
                            Return False
                        End If
                    End If
                Next
            Next
        Next
        Return True
    End Function

    Private Sub tsmi참고사항등록_Click(sender As Object, e As EventArgs) Handles tsmi참고사항등록.Click
        testToChamgo()
    End Sub

    Private Sub 열위치변경ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 열위치변경ToolStripMenuItem.Click
        ' After the column editor closes, the saved "기초검사" column layout is applied again.
        cls스프레드칼럼수정.FormLoad(SkSpread, Nothing)
        SpreadColumnSetting()
    End Sub

    Private Sub SpreadColumnSetting()
        cls스프레드칼럼수정.SettingLoad(SkSpread, "기초검사", "")
    End Sub
    Private Sub testToChamgo()
        Dim SNGP As String = ""
        With SkSpread.Sheets(1)
            Dim row = .ActiveRowIndex
            Dim col = .ActiveColumnIndex
            ' Works on the active row of sheet 1, which requires a test date (dashes ignored)
            ' before any value is read.
            If Trim(Replace(.Cells(row, .Columns("검사일자").Index).Value, "-", "")) = "" Then
                Msg("검사일자가 없습니다.!!", MessageBoxButtons.OK, 1, "")
                Exit Sub
            End If
            ' The configured positions pick the kc columns: values "120" and "80" give "120/80".
            ' Only the first value is required, and with position 1 unset the result starts with
            ' "/".
            If BaseListR.고혈압당뇨병.혈압위치1 > 0 Then
                SNGP = Trim(.Cells(row, .Columns("kc" & BaseListR.고혈압당뇨병.혈압위치1).Index).Value)
                If Trim(SNGP) = "" Then
                    Msg("검사결과가 없습니다.!!", MessageBoxButtons.OK, 1, "")
                    Exit Sub
                End If
            End If
            If BaseListR.고혈압당뇨병.혈압위치2 > 0 Then
                SNGP = SNGP & "/" & Trim(.Cells(row, .Columns("kc" & BaseListR.고혈압당뇨병.혈압위치2).Index).Value)
            End If


        End With


        ' The combined reading is stored as a reference note through frmChamgo.
        frmChamgo.chamgoInsert("1", "MT056", SNGP, "", 0)
    End Sub

    Private Sub sprCBSk_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles SkSpread.Change
        ' Recolouring runs only on sheet 1.
        If SkSpread.ActiveSheetIndex <> 1 Then Return
        With SkSpread.ActiveSheet
            Dim row = .ActiveRowIndex
            Dim col = .ActiveColumnIndex
            Dim columnName = .ColumnHeader.Columns(col).Label
            Dim inputValue = Trim(.Cells(row, col).Value & "")

            ' Columns whose header tag lacks "kc", and blank values, are left uncoloured.
            If .ColumnHeader.Columns(col).Tag.Contains("kc") = False Or inputValue = "" Then Return

            View.SetDisplayFontColorAsOption(SkSpread.ActiveSheet, row, col, columnName, inputValue)


        End With
    End Sub
End Class
