' Builds the on-duty search list for the view. On construction it registers itself with the view,
' sets the range to the last month and loads at once. Loading reads records whose dates fall in
' the view's range, formatted as yyyyMMdd. Each record becomes an OnDutyMap with Insu text and its
' sub-list, and the view receives them newest first.
Imports cspModCommon

Public Class OndutyListSearchController

    Private ReadOnly _view As IOndutyListSearch
    Private ReadOnly Property Symd As String
        Get
            Return String.Format("{0:yyyyMMdd}", _view.StartDate)
        End Get
    End Property

    Private ReadOnly Property Eymd As String
        Get
            Return String.Format("{0:yyyyMMdd}", _view.EndDate)
        End Get
    End Property

    Private Sub Init()
        _view.EndDate = Now
        _view.StartDate = Now.AddMonths(-1)
    End Sub

    Public Sub New(view As IOndutyListSearch)
        Me._view = view
        Me._view.SetController(Me)
        ' Init has to run before LoadList, because Symd and Eymd read the dates it sets.
        Me.Init()
        Me.LoadList()
    End Sub

    Private Function GetOdMaps(odList As List(Of cspModCommon.OnDutyModel)) As List(Of OnDutyMap)
        ' Caches Insu text per Ymd so that GetInsuText runs once per distinct date. For example,
        ' three records on one day cause one call.
        Dim insuMap As New Dictionary(Of String, String)
        ' After mapping, results are sorted by Ymd and then Time, both descending. Each sub-list
        ' is sorted ascending.
        Return odList.Select(Function(od)
                                 Dim odMap As New OnDutyMap(od)
                                 Dim insuText As String = Nothing
                                 If insuMap.TryGetValue(od.Ymd, insuText) = False Then
                                     insuText = OnDutyToRepository.GetInsuText(od.Ymd)
                                     insuMap(od.Ymd) = insuText
                                 End If
                                 odMap.Insu = insuText
                                 odMap.OdLists = OnDutyListRepository.GetListByOpAuto(od.Auto) _
                                     .OrderBy(Function(odl) odl.Ymd) _
                                     .ThenBy(Function(odl) odl.Time) _
                                     .ToList

                                 Return odMap
                             End Function).OrderByDescending(Function(od) od.Ymd).ThenByDescending(Function(od) od.Time).ToList
    End Function

    Friend Sub LoadList()
        Dim odList = OnDutyRepository.GetAllByYmdRange(Symd, Eymd)
        Dim odMaps = GetOdMaps(odList)
        _view.LoadList(odMaps)
    End Sub
End Class

Public Class OnDutyMap
    Public Property Auto As Long
    Public Property Ymd As String
    Public Property Time As String
    Public Property Eymd As String
    Public Property Etime As String
    Public Property Name As String
    Public Property Insu As String
    Public Property Ingye As String
    Public Property Tki As String
    Public Property OdLists As List(Of OnDutyListModel)
    Public Sub New(od As OnDutyModel)
        ' GetOdMaps sets Insu and OdLists after construction, replacing any value set here.
        AutoMapperUtils.Map(od, Me)

    End Sub
End Class
