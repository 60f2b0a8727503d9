' Contract for a per-chart editor. The caller pushes patient fields in through write-only
' properties, while SearchDate, MyungseCode and Chamgo can be both read and written. Initialize
' takes a userRecord. LoadData takes the BatchChamgoRowData that IBatchChamgo reports, and
' OnDataLoaded hands back a BatchChamgoModel. Save and Delete sit beside OnSave, which carries a
' list of dates, and OnDelete, which carries JcModel items.
Imports System.Collections.Generic
Imports cspModCommon
Imports cspVarSetup.clsVarSetup

Public Interface IChamgoAdd
    Event OnSearchDateChanged()
    Event OnDataLoaded(bc As BatchChamgoModel)
    Event OnSave(dates As List(Of Date))
    Event OnDelete(jcList As List(Of JcModel))

    ''' <summary>
    ''' These six are write-only, so the view cannot be queried for them; callers keep their own
    ''' copies.
    ''' </summary>
    WriteOnly Property Chart As String
    WriteOnly Property SuName As String
    WriteOnly Property Sex As String
    WriteOnly Property Birthday As String
    WriteOnly Property Yuhyung As String
    WriteOnly Property Jinchal As String

    ReadOnly Property BatchAddType As ChamgoAddType
    Property SearchDate As Date
    Property MyungseCode As String
    Property Chamgo As String

    Sub Save()
    Sub Delete()
    Sub Clear()
    Sub AddComboBoxBatchAdd()
    ''' <summary>
    ''' Entries arrive grouped by Date, each key mapping to its own sequence of JcModel.
    ''' </summary>
    Sub DisplayList(jcModelsDict As Dictionary(Of Date, IEnumerable(Of JcModel)))
    Sub Initialize(mUsrR As userRecord)
    Sub LoadData(rowData As BatchChamgoRowData)
End Interface
