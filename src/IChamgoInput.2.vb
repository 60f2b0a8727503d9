''' <summary>
''' Read-only Code and Chamgo plus a data-less OnInputClicked event, so handlers read both
''' properties themselves.
''' </summary>
Public Interface IChamgoInput
    Event OnInputClicked()
    ReadOnly Property Code As String
    ReadOnly Property Chamgo As String
End Interface
