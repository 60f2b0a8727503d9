' Contract for a view showing HCheopDataModel lists for the current user and for another user
' picked from a combo box of (key, username) tuples. SetController links it to a
' CheopGetCodeController.
Imports cspModCommon
Imports System.Collections.Generic
Public Interface ICheopGetCode
    Sub SetController(controller As CheopGetCodeController)
    Sub ViewMyData(cds As List(Of HCheopDataModel))
    Sub ViewAnotherUsersData(cds As List(Of HCheopDataModel))
    Sub SetComboboxAnotherUsers(users As IEnumerable(Of (key As String, username As String)))

    ReadOnly Property SelectedUserId As String
End Interface
