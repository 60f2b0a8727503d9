''' <summary>
''' Read-only JinchalX, also declared separately on IPublicMain.
''' </summary>
Public Interface IPublicMainVar
    ReadOnly Property JinchalX As String
End Interface
