Imports cspModCommon

''' <summary>
''' The presenter subscribes to these four events. DisplayList receives one entry per day of the
''' month, and SearchDate is both read and set by the presenter.
''' </summary>
Public Interface IChamgoAdd
    Event OnSearchDateChanged()
    Event OnSave(dates As List(Of Date))
    Event OnDelete(jc As List(Of JcModel))
    Event OnDataLoaded(bc As BatchChamgoModel)

    Property SearchDate As Date
    Property SuName As String
    Property Chart As String
    Property Sex As String
    Property Birthday As String
    Property Jinchal As String
    Property Yuhyung As String
    Property MyungseCode As String
    Property Chamgo As String
    Property BatchAddType As ChamgoAddType

    Sub DisplayList(dic As Dictionary(Of Date, IEnumerable(Of JcModel)))
    Sub AddComboBoxBatchAdd()
End Interface
