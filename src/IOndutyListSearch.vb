' Holds a StartDate and EndDate pair, links to an OndutyListSearchController, and shows OnDutyMap
' lists through LoadList.
Imports System.Collections.Generic

Public Interface IOndutyListSearch
    Property StartDate As Date
    Property EndDate As Date

    Sub SetController(controller As OndutyListSearchController)
    Sub LoadList(odMapList As List(Of OnDutyMap))
End Interface
