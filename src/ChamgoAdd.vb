' Shows a grid of dated entries with a code and content editor, and turns user actions into
' events. Save raises OnSave with the distinct dates of the checked rows, Delete raises OnDelete
' with the models on the checked rows, and a change of the month picker raises
' OnSearchDateChanged. Initialize builds a ChamgoAddPresenter with this view. Data comes back in
' through DisplayList and the property setters. DisplayList stores each JcModel in the Tag of
' column 0 of its row, and the selection helpers read that Tag back.
Imports cspModCommon
Imports cspModComSpread
Imports cspVarSetup

Public Class ChamgoAdd
    Implements IChamgoAdd


#Region "Grid 선언부"

    ''' <summary>
    '''  0: JcModel
    ''' </summary>
    Private ReadOnly Property Sv As FarPoint.Win.Spread.SheetView
        Get
            ' Every grid access goes through the first sheet only.
            Return spr.Sheets(0)
        End Get
    End Property

#End Region

#Region "Private Methods"

    Private Function GetJcModelByRow(row As Integer) As JcModel
        Return TryCast(Sv.Cells(row, 0).Tag, JcModel)
    End Function

    ''' <summary>
    ''' Checked rows whose Tag holds no JcModel add nothing, such as the row of a date that has no
    ''' entries.
    ''' </summary>
    Private Function GetSelectedJcList() As List(Of JcModel)

        Dim result As New List(Of JcModel)

        For i = 0 To Sv.RowCount - 1
            If CBool(CellX(Sv, i, "C").Value) Then
                Dim jcModel = GetJcModelByRow(i)
                If jcModel IsNot Nothing Then
                    result.Add(jcModel)
                End If
            End If
        Next

        Return result

    End Function

    ''' <summary>
    ''' A HashSet is used so that checking several rows of the same date group yields that date only
    ''' once.
    ''' </summary>
    Private Function GetSelectedDates() As List(Of Date)

        Dim result As New HashSet(Of Date)

        For i = 0 To Sv.RowCount - 1
            If CBool(CellX(Sv, i, "C").Value) Then
                ' DisplayList writes the date only on the first row of each group, so later rows
                ' of the group have an empty 일자 cell.
                If CellX(Sv, i, "일자").Value <> "" Then
                    result.Add(CDate(CellX(Sv, i, "일자").Value))
                Else
                    Dim jcModel = CType(CellX(Sv, i, "일자").Tag, JcModel)
                    ' Val turns the model's Ymd digits into a number, and the "0000-00-00" format
                    ' inserts hyphens, so yyyyMMdd becomes yyyy-MM-dd, which CDate then parses.
                    result.Add(CDate(Format(Val(jcModel.Ymd), "0000-00-00")))
                End If
            End If
        Next

        Return result.ToList

    End Function

#End Region

#Region "Spread Events"

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Save()
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Delete()
    End Sub

    Private Sub dteYm_EditValueChanged(sender As Object, e As EventArgs) Handles dteYm.EditValueChanged

        RaiseEvent OnSearchDateChanged()

    End Sub

    Private Sub FpSpread1_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles spr.CellDoubleClick

        ' Header double-clicks and an empty grid are ignored, and so are rows without a model.
        If Not e.ColumnHeader AndAlso Sv.RowCount <> 0 Then
            Dim jcModel = GetJcModelByRow(e.Row)
            If jcModel IsNot Nothing Then
                chamgoEdit.Code = jcModel?.Spcode
                chamgoEdit.Text = jcModel?.Chamgo
            End If
        End If

    End Sub

    Private Sub spr_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles spr.CellClick

        ' A header click changes the checks only when it is on the "C" column, while a right-click
        ' on a body cell opens the context menu at the cursor.
        If e.ColumnHeader Then
            If e.Column = Sv.Columns("C").Index Then
                SetAutoCheckedByAllRows(Sv, e.Column)
            End If
        Else
            If e.Button = MouseButtons.Right Then
                ctms.Show(Cursor.Position)
            End If
        End If

    End Sub

    Private Sub tsmi체크_Click(sender As Object, e As EventArgs) Handles tsmi체크.Click, tsmi체크취소.Click

        ' One handler serves both menu items, and which item sent the click decides whether rows
        ' are checked or unchecked.
        Dim bCheck As Boolean = sender Is tsmi체크

        SetCheckedBySelectionRows(Sv, Sv.Columns("C").Index, bCheck)

    End Sub

    Private Sub tsmi전체체크_Click(sender As Object, e As EventArgs) Handles tsmi전체체크.Click, tsmi전체체크취소.Click

        Dim bCheck As Boolean = sender Is tsmi전체체크

        SetCheckedByAllRows(Sv, Sv.Columns("C").Index, bCheck)

    End Sub

#End Region

#Region "Interface IChamgoAdd"

    Public Event OnSearchDateChanged() Implements IChamgoAdd.OnSearchDateChanged
    Public Event OnSave(dates As List(Of DateTime)) Implements IChamgoAdd.OnSave
    Public Event OnDelete(jcList As List(Of JcModel)) Implements IChamgoAdd.OnDelete
    Public Event OnDataLoaded(bc As BatchChamgoModel) Implements IChamgoAdd.OnDataLoaded

    Property SearchDate As Date Implements IChamgoAdd.SearchDate
        Get
            Return dteYm.DateTime
        End Get
        Set(value As Date)
            dteYm.DateTime = value
        End Set
    End Property

    WriteOnly Property Chart As String Implements IChamgoAdd.Chart
        Set(value As String)
            txtChart.Text = value
        End Set
    End Property

    WriteOnly Property SuName As String Implements IChamgoAdd.SuName
        Set(value As String)
            txtSuname.Text = value
        End Set
    End Property

    WriteOnly Property Sex As String Implements IChamgoAdd.Sex
        Set(value As String)
            txtSex.Text = value
        End Set
    End Property

    WriteOnly Property Birthday As String Implements IChamgoAdd.Birthday
        Set(value As String)
            txtBirthday.Text = CStr(value.ToShortDateString)
        End Set
    End Property

    WriteOnly Property Yuhyung As String Implements IChamgoAdd.Yuhyung
        Set(value As String)
            txtYuhyung.Text = CodeMyungSeek("유형", value, False, "", False)
        End Set
    End Property

    WriteOnly Property Jinchal As String Implements IChamgoAdd.Jinchal
        Set(value As String)
            txtJinchal.Text = value
        End Set
    End Property

    Property MyungseCode As String Implements IChamgoAdd.MyungseCode
        Get
            Return chamgoEdit.Code
        End Get
        Set(value As String)
            chamgoEdit.Code = value
        End Set
    End Property

    Property Chamgo As String Implements IChamgoAdd.Chamgo
        Get
            Return chamgoEdit.Text
        End Get
        Set(value As String)
            chamgoEdit.Text = value
        End Set
    End Property

    ReadOnly Property BatchAddType As ChamgoAddType Implements IChamgoAdd.BatchAddType
        Get
            Return CType(Me.cmbBatchAdd.EditValue, ChamgoAddType)
        End Get
    End Property

    Sub AddComboBoxBatchAdd() Implements IChamgoAdd.AddComboBoxBatchAdd

        ' Each value of ChamgoAddType becomes a combo item. Index 0 is selected so that
        ' BatchAddType has a value straight after this call.
        Dim addType As IEnumerable(Of ChamgoAddType) = [Enum].GetValues(GetType(ChamgoAddType)).Cast(Of ChamgoAddType)()

        Me.cmbBatchAdd.Properties.Items.AddRange(addType.ToArray)
        Me.cmbBatchAdd.SelectedIndex = 0

    End Sub

    Sub DisplayList(jcModelsDict As Dictionary(Of DateTime, IEnumerable(Of JcModel))) Implements IChamgoAdd.DisplayList

        Sv.RowCount = 0
        ' There is one row per date, plus one extra row for every model after the first. For
        ' example, a date with 3 models and a date with 0 models give 2 + 2 + 0 = 4 rows.
        Sv.RowCount = jcModelsDict.Count + jcModelsDict.Values.Sum(Function(x) If(x.Count = 0, 0, x.Count - 1))

        Dim rowIndex As Integer = -1

        ' In that example, the first date fills rows 0 to 2. The second date takes row 3 alone,
        ' with no Tag, code or content.
        For Each ymd In jcModelsDict.Keys

            Dim jcModels As List(Of JcModel) = jcModelsDict(ymd).ToList

            rowIndex += 1
            CellX(Sv, rowIndex, "일자").Value = String.Format("{0:yyyy-MM-dd}", ymd)

            If jcModels.Count > 0 Then
                Dim bFirst As Boolean = True
                For Each model In jcModels
                    ' The first model shares the row that holds the date, and each later model
                    ' moves down one row.
                    If Not bFirst Then rowIndex += 1
                    Sv.Cells(rowIndex, 0).Tag = model
                    CellX(Sv, rowIndex, "명세서코드").Value = model.Spcode
                    CellX(Sv, rowIndex, "명세서내용").Value = model.Chamgo
                    ' The preferred height fits multi-line content but is clamped to the range 20
                    ' to 150.
                    Sv.Rows(rowIndex).Height = Clamp(Sv.GetPreferredRowHeight(rowIndex), 20.0F, 150.0F)
                    If bFirst Then bFirst = False
                Next
            End If

        Next

    End Sub

    Sub Save() Implements IChamgoAdd.Save

        Dim selectedDates = GetSelectedDates()
        RaiseEvent OnSave(selectedDates)

    End Sub

    Sub Delete() Implements IChamgoAdd.Delete

        Dim selectedJcList = GetSelectedJcList()
        RaiseEvent OnDelete(selectedJcList)

    End Sub

    Sub Clear() Implements IChamgoAdd.Clear

        SearchDate = Date.Now
        Chart = ""
        SuName = ""
        Sex = ""
        Birthday = ""
        ' The text shown is whatever CodeMyungSeek returns for the "유형" group and this value, not
        ' the raw value.
        Yuhyung = ""
        Jinchal = ""

        ' 명세서 코드 및 내용
        chamgoEdit.Text = Nothing

    End Sub

    Sub Initialize(mUsrR As clsVarSetup.userRecord) Implements IChamgoAdd.Initialize

        Dim presenter As New ChamgoAddPresenter(Me, mUsrR)

    End Sub

    ''' <summary>
    ''' Only the Bc part of the row data is passed on through OnDataLoaded.
    ''' </summary>
    Sub LoadData(rowData As BatchChamgoRowData) Implements IChamgoAdd.LoadData
        RaiseEvent OnDataLoaded(rowData.Bc)
    End Sub

#End Region

End Class
