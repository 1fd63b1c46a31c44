''' <summary>
''' Kinds of station change, given as the first argument of StationChangedDelegate.
''' </summary>
Public Enum StationEventType
    Added
    ConnectionStatusChanged
    Modified
    Removed
    StatusChanged
    ErrorStateChanged
End Enum
