''' <summary>
''' Lets an object hold a PublicMainSettings instance through a read-write PubSetting property.
''' </summary>
Public Interface IByEntrySettingsObserver
    Property PubSetting As PublicMainSettings

End Interface
