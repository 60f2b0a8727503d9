Imports cspModCommon.modCommon

''' <summary>
''' 당직일지 리스트: 기간 안의 당직일지(당직의, 시간, 인수·특기·인계사항)를 최근 것부터 보이고, 고른 일지의 환자처치내용을 아래에 보인다.
''' 기간과 목록은 OndutyListSearchController가 채운다.
''' </summary>
Public Class Frm당직일지리스트
    Inherits DevComponents.DotNetBar.OfficeForm
    Implements IOndutyListSearch

    ''' <summary>
    ''' The search button calls into this controller, so SetController has to run before the user
    ''' can search.
    ''' </summary>
    Private controller As OndutyListSearchController
    ''' <summary>
    ''' Holds the duty logs last loaded, in the same order as grdList's rows; a row's index picks
    ''' its log here when filling grdDetail.
    ''' </summary>
    Private odMaps As New List(Of OnDutyMap)

    Friend WithEvents dtiStart As New DateTimePicker With {.Format = DateTimePickerFormat.Short, .Width = 110}
    Friend WithEvents dtiEnd As New DateTimePicker With {.Format = DateTimePickerFormat.Short, .Width = 110}
    Friend WithEvents btnSearch As New Button With {.Text = "조회", .Width = 70}
    ''' <summary>
    ''' Full-row single selection makes CurrentRow stand for exactly one duty log, whose treatment
    ''' lines then fill grdDetail.
    ''' </summary>
    Friend WithEvents grdList As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False,
        .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .MultiSelect = False, .RowHeadersVisible = False}
    Friend WithEvents grdDetail As New DataGridView With {.Dock = DockStyle.Bottom, .Height = 250, .ReadOnly = True, .AllowUserToAddRows = False,
        .RowHeadersVisible = False}

    Public Sub New()
        Text = "당직일지 리스트"
        Size = New Size(1100, 700)
        Dim top As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 34}
        top.Controls.AddRange({New Label With {.Text = "당직일자", .AutoSize = True, .Margin = New Padding(3, 8, 3, 0)}, dtiStart,
                               New Label With {.Text = "~", .AutoSize = True, .Margin = New Padding(3, 8, 3, 0)}, dtiEnd, btnSearch})
        ' Each column's name doubles as its header text, and the column order must match the order
        ' of values passed to Rows.Add in LoadList.
        For Each c In {"당직일자", "시작시간", "종료일자", "종료시간", "의사명", "인수사항", "특기사항", "인계사항"}
            grdList.Columns.Add(c, c)
        Next
        For Each c In {"작성일자", "시간", "차트번호", "수진자명", "구분", "처치내용"}
            grdDetail.Columns.Add(c, c)
        Next
        grdList.Columns("인수사항").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        grdList.Columns("특기사항").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        grdList.Columns("인계사항").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        grdDetail.Columns("처치내용").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        ' Docking is laid out from the last added control back, so the top panel and the bottom
        ' grid take their strips first and grdList fills what is left.
        Controls.Add(grdList)
        Controls.Add(grdDetail)
        Controls.Add(top)
    End Sub

    Public Property StartDate As Date Implements IOndutyListSearch.StartDate
        Get
            Return dtiStart.Value
        End Get
        Set(value As Date)
            dtiStart.Value = value
        End Set
    End Property

    Public Property EndDate As Date Implements IOndutyListSearch.EndDate
        Get
            Return dtiEnd.Value
        End Get
        Set(value As Date)
            dtiEnd.Value = value
        End Set
    End Property

    Public Sub SetController(controller As OndutyListSearchController) Implements IOndutyListSearch.SetController
        Me.controller = controller
    End Sub

    ''' <summary>
    ''' odMaps is replaced before any row is added, because adding rows can raise SelectionChanged,
    ''' which reads odMaps by row index; the detail grid is cleared since it showed the old
    ''' selection.
    ''' </summary>
    Public Sub LoadList(odMapList As List(Of OnDutyMap)) Implements IOndutyListSearch.LoadList
        odMaps = odMapList
        grdList.Rows.Clear()
        grdDetail.Rows.Clear()
        For Each od In odMaps
            ' Start and end dates take the mask "0000-00-00" and times "00:00"; the three note
            ' columns are shown as stored.
            grdList.Rows.Add(sFormat(od.Ymd, "0000-00-00"), sFormat(od.Time, "00:00"), sFormat(od.Eymd, "0000-00-00"), sFormat(od.Etime, "00:00"),
                             od.Name, od.Insu, od.Tki, od.Ingye)
        Next
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        controller.LoadList()
    End Sub

    Private Sub grdList_SelectionChanged(sender As Object, e As EventArgs) Handles grdList.SelectionChanged
        ' Cleared first, so when no row is current or the index falls outside odMaps the detail
        ' grid simply stays empty.
        grdDetail.Rows.Clear()
        ' Selection can change while rows are being cleared or added, when CurrentRow is missing
        ' or ahead of odMaps.
        If grdList.CurrentRow Is Nothing OrElse grdList.CurrentRow.Index >= odMaps.Count Then Exit Sub
        For Each odl In odMaps(grdList.CurrentRow.Index).OdLists
            grdDetail.Rows.Add(sFormat(odl.Ymd, "0000-00-00"), sFormat(odl.Time, "00:00"), odl.Chart, odl.Name, odl.Gubun, odl.Memo)
        Next
    End Sub
End Class
