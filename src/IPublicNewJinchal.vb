''' <summary>
''' Exposes one read-only Boolean, IsToosuk, with no other members.
''' </summary>
Public Interface IPublicNewJinchal

    ReadOnly Property IsToosuk As Boolean

End Interface
