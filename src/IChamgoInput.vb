''' <summary>
''' View contract that raises OnInputClicked and exposes the chosen code and text.
''' </summary>
Public Interface IChamgoInput
    Event OnInputClicked()
    ReadOnly Property Code As String
    ReadOnly Property Chamgo As String
End Interface
