' Shows a grid of patients with their previous-month and current-month statement reference notes,
' and passes user actions on as IBatchChamgo events. Buttons, the search box and the statement
' combo only raise events. A listener reads the filter properties and the checked rows, then sends
' results back through DisplayList, Clear and OnProgress. DisplayList stores a BatchChamgoRowData
' in the Tag of each row's first cell it fills, and GetSelectedRowDatas and the double-click
' handler read it back. Double-clicking a row shows the ChamgoAdd1 panel together with the cancel
' button, and cancel hides and clears the panel again.
Option Explicit On

Imports cspModCommon
Imports cspModComSpread
Imports DevExpressLib.ComboBoxEditL.Extensions
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Public Class frmBatchChamgo
    Implements IBatchChamgo

    ''' <summary>
    ''' These events carry no data, so a handler must read the current values through the form's
    ''' properties, such as SearchDate, MyungseCode and SearchText.
    ''' </summary>
    Public Event OnSearched() Implements IBatchChamgo.OnSearched
    Public Event OnMyungseCodeChanged() Implements IBatchChamgo.OnMyungseCodeChanged
    Public Event OnRepeatClicked() Implements IBatchChamgo.OnRepeatClicked
    ''' <summary>
    ''' 일괄 참고 입력 화면에서 ROW데이터 더블클릭하여, 해당 단건 데이터가 선택된 경우 발생한다.
    ''' </summary>
    Public Event OnOneChartSelected(bc As BatchChamgoRowData) Implements IBatchChamgo.OnOneChartSelected

    Public Event OnSearchTextChanged() Implements IBatchChamgo.OnSearchTextChanged

    Public Event OnInputClicked() Implements IBatchChamgo.OnInputClicked

    ''' <summary>
    ''' The cancel button and the add panel are always shown or hidden as a pair; the constructor
    ''' starts with both hidden.
    ''' </summary>
    Private Sub SetChartSelected(value As Boolean)
        btnCancel.Visible = value
        ChamgoAdd1.Visible = value
    End Sub

    ''' <summary>
    ''' Created on first use and then shared by every extra note row's check cell in DisplayList;
    ''' the Disposed handler releases it.
    ''' </summary>
    Private _emptyCellType As EmptyCellType
    Private ReadOnly Property EmptyCellType As EmptyCellType
        Get
            If _emptyCellType Is Nothing Then
                _emptyCellType = New EmptyCellType
            End If
            Return _emptyCellType
        End Get
    End Property

    ''' <summary>
    ''' All grid code works on the first sheet only.
    ''' </summary>
    Private ReadOnly Property Sv As SheetView
        Get
            Return spr.Sheets(0)
        End Get
    End Property
    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        RaiseEvent OnSearched()
    End Sub
    Private Sub txtSearch_EditValueChanged(sender As Object, e As EventArgs) Handles txtSearch.EditValueChanged
        RaiseEvent OnSearchTextChanged()
    End Sub
    Private Sub cmbMyungse_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbMyungse.SelectedIndexChanged
        RaiseEvent OnMyungseCodeChanged()
    End Sub

    Private Sub btnInput_Click(sender As Object, e As EventArgs) Handles btnInput.Click
        RaiseEvent OnInputClicked()
    End Sub
    Private Sub btnRepeat_Click(sender As Object, e As EventArgs) Handles btnRepeat.Click
        RaiseEvent OnRepeatClicked()
    End Sub

    ''' <summary>
    ''' Returns the form to the list-only state until another row is double-clicked.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        SetChartSelected(False)
        ChamgoAdd1.Clear()
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        ' Prints and exports the grid exactly as displayed, including blanked repeat cells and the
        ' group borders.
        clsSpreadPrint.EasyPrint(spr, spr.ActiveSheetIndex, "명세서 참고사항 리스트", "", "", "", PrintOrientation.Auto, PrintHeader.Show, PrintHeader.Show, False, False)
    End Sub

    Private Sub btnExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click
        modComSpread.SaveExcel("명세서참고사항리스트", spr, True)
    End Sub
    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub frmBatchChamgo_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        ' The null-conditional call avoids creating the cell type just to dispose it when no list
        ' was ever shown.
        _emptyCellType?.Dispose()
        _emptyCellType = Nothing
    End Sub

    ''' <summary>
    ''' Tooltips show the full text of the two note columns, which may be too long for the cell; the
    ''' row-count check skips the cell read on an empty sheet.
    ''' </summary>
    Private Sub spr_TextTipFetch(sender As Object, e As TextTipFetchEventArgs) Handles spr.TextTipFetch
        With e
            Select Case .Column
                Case Sv.Columns("전월내용").Index, Sv.Columns("당월내용").Index
                    If Sv.RowCount = 0 Then Exit Sub

                    .TipText = CStr(Sv.Cells(.Row, .Column).Value)
                    .ShowTip = True
            End Select
        End With
    End Sub

    Private Sub spr_CellClick(sender As Object, e As CellClickEventArgs) Handles spr.CellClick
        With e
            ' A header click on the check column toggles all rows; other headers do nothing, and
            ' the early exit keeps the context menu from opening on a header.
            If .ColumnHeader Then '헤더 클릭 시
                Select Case .Column
                    Case Sv.Columns("C").Index
                        SetAutoCheckedByAllRows(Sv, .Column)
                End Select
                Exit Sub
            End If

            '우클릭 
            If .Button = System.Windows.Forms.MouseButtons.Right Then
                ' The menu opens at the cursor; its check and uncheck items are handled by the
                ' tsmi handlers below.
                ctms.Show(System.Windows.Forms.Cursor.Position)
                Exit Sub
            End If
        End With
    End Sub


    ''' <summary>
    ''' One handler serves both items, and the sender decides whether the selected rows are checked
    ''' or unchecked.
    ''' </summary>
    Private Sub tsmi체크_Click(sender As Object, e As EventArgs) Handles tsmi체크.Click, tsmi체크취소.Click
        Dim sheet = Me.Sv
        Dim bln As Boolean = (sender Is tsmi체크)
        SetCheckedBySelectionRows(sheet, sheet.Columns("C").Index, bln)
    End Sub
    Private Sub tsmi전체체크_Click(sender As Object, e As EventArgs) Handles tsmi전체체크.Click, tsmi전체체크취소.Click
        Dim sheet = Me.Sv
        Dim bln As Boolean = (sender Is tsmi전체체크)
        SetCheckedByAllRows(sheet, sheet.Columns("C").Index, bln)
    End Sub

    Private Sub Initialize()
        Sv.RowCount = 0
    End Sub

    Public Sub New()
        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()

        Initialize()

        SetChartSelected(False)
    End Sub

    Public Property SearchDate As Date Implements IBatchChamgo.SearchDate
        Get
            Return dteYm.DateTime
        End Get
        Set
            dteYm.EditValue = Value
        End Set
    End Property

    Public Property MyungseCode As String Implements IBatchChamgo.MyungseCode
        Get
            Return cmbMyungse.GetValue
        End Get
        Set
            cmbMyungse.SetValue(Value)
        End Set
    End Property

    ''' <summary>
    ''' Returns rows in grid order whose check cell is true; when isRepeat is set, rows with no
    ''' previous-month note are also dropped.
    ''' </summary>
    Public Function GetSelectedRowDatas(isRepeat As Boolean) As List(Of BatchChamgoRowData) Implements IBatchChamgo.GetSelectedRowDatas
        Dim list = New List(Of BatchChamgoRowData)

        With Sv
            For i = 0 To .RowCount - 1 Step 1
                If Not CellX(Sv, i, "C").Value Then Continue For

                Dim dat = GetRowData(i)

                If isRepeat Then
                    If dat?.PrevJc Is Nothing Then
                        '전월 명세참고사항 선택이 필요하지 않기 때문에, 전월 데이터가 없으면 건너뛴다.
                        Continue For
                    End If
                End If
                list.Add(dat)
            Next
        End With

        Return list
    End Function

    Private Function GetRowData(row As Integer) As BatchChamgoRowData
        ' Reads the object DisplayList stored in column 0; a row without a tag yields Nothing.
        Return CType(Sv.Cells(row, 0).Tag, BatchChamgoRowData)
    End Function

    Private Sub spr_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles spr.CellDoubleClick
        With e
            ' Header double-clicks and an empty sheet are ignored, as are rows with no stored
            ' data.
            If .ColumnHeader OrElse Sv.RowCount = 0 Then Exit Sub

            Dim bc = GetRowData(.Row)
            If bc Is Nothing Then Exit Sub

            SetChartSelected(True)
            RaiseEvent OnOneChartSelected(bc)
        End With
    End Sub

    Public ReadOnly Property ChamgoAddType As ChamgoAddType Implements IBatchChamgo.ChamgoAddType
        Get
            ' Converts the combo value through an integer, so it relies on the items being the
            ' enum values added in AddComboBoxAddType.
            Return CType(CInt(cmbAddType.EditValue), ComPublic.ChamgoAddType)
        End Get
    End Property

    Public ReadOnly Property ChamgoAdd As IChamgoAdd Implements IBatchChamgo.ChamgoAdd
        Get
            Return ChamgoAdd1
        End Get
    End Property

    Public Property SearchText As String Implements IBatchChamgo.SearchText
        Get
            ' The getter trims, while the setter stores the text unchanged.
            Return txtSearch.Text.Trim()
        End Get
        Set(value As String)
            txtSearch.Text = value
        End Set
    End Property

    Public Sub AddComboBoxMyungse() Implements IBatchChamgo.AddComboBoxMyungse
        cmbMyungse.AddItemsOfMyungse(True)
    End Sub

    Public Sub AddComboBoxAddType() Implements IBatchChamgo.AddComboBoxAddType
        ' Fills the combo with every ChamgoAddType member and selects the first, so ChamgoAddType
        ' has a value before the user chooses.
        Dim addTypes = [Enum].GetValues(GetType(ComPublic.ChamgoAddType)).Cast(Of ComPublic.ChamgoAddType)
        cmbAddType.Properties.Items.AddRange(addTypes.ToArray)
        cmbAddType.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' The first count is one row per model plus one per extra JcDict entry. For example, models
    ''' with 3 and 0 entries give 2 + 2 + 0 = 4 rows. Extra current-month notes inside an entry grow
    ''' the sheet as they are written.
    ''' </summary>
    Public Sub DisplayList(bcList As List(Of BatchChamgoModel)) Implements IBatchChamgo.DisplayList

        Sv.RowCount = 0

        Sv.RowCount = bcList.Count + bcList.Sum(Function(x) If(x.JcDict.Count = 0, 0, x.JcDict.Count - 1)) '전월/당월 명세서 참고사항 행 추가

        Dim row = 0
        Dim prevBc As BatchChamgoModel = Nothing
        Dim bc As BatchChamgoModel
        Dim nextBc As BatchChamgoModel

        For i = 0 To bcList.Count - 1

            bc = bcList(i)
            ' nextBc is tested for Nothing below to find the last row of a chart group.
            nextBc = bcList.get(i + 1)

            ' Patient columns are written only when they differ from the previous model, so
            ' repeats within a chart stay blank; a new chart resets prevBc so its first row
            ' compares against no previous model.
            If prevBc?.Chart <> bc.Chart Then
                CellX(Sv, row, "차트번호").Value = bc.Chart
                prevBc = Nothing
            End If

            If prevBc?.SuName <> bc.SuName Then
                CellX(Sv, row, "수진자명").Value = bc.SuName
            End If

            If prevBc?.Yuhyung <> bc.Yuhyung Then
                CellX(Sv, row, "유형").Value = CodeMyungSeek("유형", bc.Yuhyung, False, "", False)
            End If

            If prevBc?.Sex <> bc.Sex Then
                CellX(Sv, row, "성").Value = bc.Sex
            End If

            ' With no previous model the age compares against 0; a first row with age 45 gives 0
            ' <> 45 and is written.
            If If(prevBc?.Age, 0) <> bc.Age Then
                CellX(Sv, row, "나이").Value = bc.Age
            End If

            If prevBc?.IbYmd <> bc.IbYmd Then
                CellX(Sv, row, "입원일자").Value = bc.IbYmd.ToShortDateString
            End If
            CellX(Sv, row, "시작일자").Value = bc.StartYmd.ToShortDateString
            CellX(Sv, row, "종료일자").Value = bc.EndYmd.ToShortDateString
            CellX(Sv, row, "정액구분").Value = bc.정액구분명칭
            CellX(Sv, row, "정액구분").BackColor = ClickColor.정액구분(bc.정액구분)
            CellX(Sv, row, "진료실").Value = $"{bc.Jinchal} {bc.JinchalMyung}"

            ' Each entry pairs one previous-month note with a list of current-month notes; the
            ' previous note goes on the entry's first row.
            If bc.JcDict.Count > 0 Then

                For Each kvp In bc.JcDict

                    Dim prevJc = kvp.Value.Item1
                    Dim jcList = kvp.Value.Item2

                    CellX(Sv, row, "전월코드").Value = prevJc?.Spcode
                    CellX(Sv, row, "전월일자").Value = prevJc?.Ymd.ToShortDateString
                    CellX(Sv, row, "전월내용").Value = prevJc?.Chamgo

                    ' With no current-month list the entry takes a single row holding only the
                    ' previous-month note.
                    If jcList Is Nothing Then
                        CellX(Sv, row, 0).Tag = New BatchChamgoRowData With {
                            .Bc = bc,
                            .PrevJc = prevJc
                        }
                        row += 1
                        Continue For
                    End If

                    Dim bln = True

                    ' The first current note shares the row with the previous note. Each further
                    ' note adds a sheet row and gets the empty cell type in the check column, so
                    ' only an entry's first row can be checked. An entry with 3 notes uses 3 rows,
                    ' 2 of them added here.
                    For Each jc In jcList
                        If Not bln Then Sv.RowCount += 1 '데이터 이전행에 여백 추가
                        CellX(Sv, row, 0).Tag = New BatchChamgoRowData With {
                            .Bc = bc,
                            .PrevJc = prevJc,
                            .Jc = jc
                        }
                        CellX(Sv, row, "당월코드").Value = jc.Spcode
                        CellX(Sv, row, "당월일자").Value = jc.Ymd.ToShortDateString
                        CellX(Sv, row, "당월내용").Value = jc.Chamgo
                        If bln Then
                            bln = False
                        Else
                            CellX(Sv, row, "C").CellType = EmptyCellType
                        End If

                        row += 1

                    Next

                Next

            Else
                ' A model with no entries still gets one row and row data, without note columns.
                CellX(Sv, row, 0).Tag = New BatchChamgoRowData With {
                    .Bc = bc
                }
                row += 1
            End If

            ' A sky-blue bottom border closes each chart group, when the next model is another
            ' chart or there is none.
            If nextBc Is Nothing OrElse nextBc.Chart <> bc.Chart Then
                BorderSet(Sv, row - 1, 0, row - 1, Sv.ColumnCount - 1, New FarPoint.Win.ComplexBorderSide(Color.SkyBlue), False, False, False, True)
            End If

            ' Kept for the next model's comparisons, unless it belongs to a new chart and is reset
            ' above.
            prevBc = bc

        Next
    End Sub

    Public Sub Clear() Implements IBatchChamgo.Clear
        Sv.RowCount = 0
    End Sub

    ''' <summary>
    ''' Shows the bar on Begin, moves it when the percent changes, and hides it on Complete; Refresh
    ''' repaints it straight away.
    ''' </summary>
    Public Sub OnProgress(sender As Object, e As cspModCommon.ProgressManagementEventArgs) Implements IBatchChamgo.OnProgress
        With e
            If .State = cspModCommon.ProgressState.Begin Then
                prgbar.Visible = True
            End If
            If .IsPercentChanged Then
                prgbar.Position = .Percent
                prgbar.Refresh()
            End If
            If .State = cspModCommon.ProgressState.Complete Then
                prgbar.Visible = False
            End If
        End With
    End Sub
End Class
