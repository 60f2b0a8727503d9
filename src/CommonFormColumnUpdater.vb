Imports cspModCommon
Imports FarPoint.Win.Spread

''' <summary>
''' Sets the common-form (낙상, 욕창, 통증, 폐렴, MMSE, GDS, CDR) and patient-state (pState1-10) columns of one
''' list sheet. Each sheet gets its own updater, made from the one of the sheet before.
''' </summary>
Public Class CommonFormColumnUpdater
    Private Shared ReadOnly FormColumns As String() = {"낙상", "욕창", "통증", "폐렴", "MMSE", "GDS", "CDR"}
    Private ReadOnly _previous As CommonFormColumnUpdater

    Public Property Owner As JdIbForm
    Public Property Sheet As SheetView

    Public Sub New(previous As CommonFormColumnUpdater)
        _previous = previous
    End Sub

    ''' <summary>The common-form columns are shown only where the site uses common forms.</summary>
    Public Sub CollapseUnusedFormColumns()
        For Each name In FormColumns
            If Sheet.Columns(name) IsNot Nothing Then Sheet.Columns(name).Visible = modCommon.WSREC.UseCommonForm
        Next
    End Sub

    ''' <summary>Each pState column's header shows the name of its patient state (BaseListR.PStateArr).</summary>
    Public Sub SetColumnHeaderTitles()
        For i = 1 To 10
            Dim col = Sheet.Columns($"pState{i}")
            If col Is Nothing Then Continue For
            Dim title = If(i < modCommon.BaseListR.PStateArr.Length, modCommon.BaseListR.PStateArr(i), Nothing)
            Sheet.ColumnHeader.Cells(0, col.Index).Value = If(String.IsNullOrEmpty(title), $"pState{i}", title)
        Next
    End Sub

    ''' <summary>A pState column without a state name is hidden.</summary>
    Public Sub ApplyPStateColumns()
        For i = 1 To 10
            Dim col = Sheet.Columns($"pState{i}")
            If col Is Nothing Then Continue For
            col.Visible = i < modCommon.BaseListR.PStateArr.Length AndAlso Not String.IsNullOrEmpty(modCommon.BaseListR.PStateArr(i))
        Next
    End Sub
End Class
