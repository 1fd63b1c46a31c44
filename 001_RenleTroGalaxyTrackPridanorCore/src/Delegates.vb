''' <summary>
''' Callback signature that reports which kind of station change happened, with that station's
''' information.
''' </summary>
Public Delegate Sub StationChangedDelegate(EventType As StationEventType, StnInfo As StationInfo)
