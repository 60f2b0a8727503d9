' Contract for a batch view that raises parameterless events for searching, search-text and
' MyungseCode changes, and repeat and input clicks, plus one event that hands over a single chosen
' row. It exposes an IChamgoAdd through ChamgoAdd, so one object reaches the per-chart editor as
' well. A caller fills the list with DisplayList and reads choices back through
' GetSelectedRowDatas.
Imports System.Collections.Generic
Imports cspModCommon

Public Interface IBatchChamgo
    Event OnSearched()
    Event OnSearchTextChanged()
    Event OnMyungseCodeChanged()
    Event OnRepeatClicked()
    Event OnInputClicked()
    ''' <summary>
    ''' Carries a BatchChamgoRowData, the same type IChamgoAdd.LoadData accepts.
    ''' </summary>
    Event OnOneChartSelected(rowData As BatchChamgoRowData)
    ReadOnly Property ChamgoAdd As IChamgoAdd
    ReadOnly Property ChamgoAddType As ChamgoAddType
    Property SearchText As String
    Property SearchDate As Date
    Property MyungseCode As String
    Sub DisplayList(bcList As List(Of BatchChamgoModel))
    Sub AddComboBoxMyungse()
    Sub Clear()
    Sub AddComboBoxAddType()
    ''' <summary>
    ''' Has the (sender, e) handler shape, so it can be attached to an event raising
    ''' ProgressManagementEventArgs.
    ''' </summary>
    Sub OnProgress(sender As Object, e As ProgressManagementEventArgs)
    Function GetSelectedRowDatas(isRepeat As Boolean) As List(Of BatchChamgoRowData)
End Interface
